Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Xml.Serialization
Imports Xunit

Public Class CustomerTests

    <Fact>
    Public Sub CloneAndRoundTripsKeepTheSettingsAndXmlAddsTheGivenTable()
        ' The Contact table is added at run time, on top of whatever schema Customer already has.
        Dim customer As New Customer
        customer.Tables.Add("Contact").Columns.Add("Name")
        customer.Tables("Contact").Rows.Add("Ann Devon")
        Dim binary As New MemoryStream
        Dim formatter As New BinaryFormatter
        ' Both serializations run after the row is added, so the binary and XML copies carry it.
        formatter.Serialize(binary, customer)
        binary.Position = 0
        Dim xml As New StringWriter
        Dim serializer As New XmlSerializer(GetType(Customer))
        serializer.Serialize(xml, customer)

        ' Clone copies the schema without rows, so Contact exists in the clone but is empty.
        Dim clone As Customer = CType(customer.Clone(), Customer)
        Dim fromBinary As Customer = CType(formatter.Deserialize(binary), Customer)
        Dim fromXml As Customer = CType(serializer.Deserialize(New StringReader(xml.ToString())), Customer)

        ' Every copy must keep the dataset name, namespace, locale, case-insensitivity, and
        ' constraint enforcement.
        For Each copy As Customer In {clone, fromBinary, fromXml}
            Assert.Equal("Customer", copy.DataSetName)
            Assert.Equal("http://tempuri.org/Customer.xsd", copy.Namespace)
            Assert.Equal("en-US", copy.Locale.Name)
            Assert.False(copy.CaseSensitive)
            Assert.True(copy.EnforceConstraints)
        Next
        ' Zero rows confirms that Clone copied only the schema.
        Assert.Equal(0, clone.Tables("Contact").Rows.Count)
        Assert.Equal("Ann Devon", fromBinary.Tables("Contact").Rows(0)("Name"))
        ' The XML copy holds the runtime-added table and its row as well as the binary copy does.
        Assert.Equal("Ann Devon", fromXml.Tables("Contact").Rows(0)("Name"))
    End Sub
End Class
