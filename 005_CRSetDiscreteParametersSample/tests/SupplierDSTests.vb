Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Xml.Serialization
Imports Xunit

''' <summary>
''' The same checks as for the Suppliers dataset, run against SupplierDS, whose generated add method
''' takes its columns in a different order.
''' </summary>
Public Class SupplierDSTests

    ''' <summary>
    ''' Returns a new dataset holding two rows. The arguments go in the order address1, address2,
    ''' city, country, phone, postal code, region, name, as the field checks in AssertSecondSupplier
    ''' show.
    ''' </summary>
    Private Shared Function Filled() As SupplierDS
        Dim ds As New SupplierDS
        ds.Supplier.AddSupplierRow("49 Gilbert St.", "Unit 2", "London", "UK", "(171) 555-2222", "EC1 4SD", "Greater London", "Exotic Liquids")
        ' The name comes last in this argument order. Address2 is "", not DBNull, so
        ' IsAddress2Null stays False.
        ds.Supplier.AddSupplierRow("9-8 Sekimai", "", "Tokyo", "Japan", "(03) 3555-5011", "100", "Kanto", "Tokyo Traders")
        Return ds
    End Function

    ''' <summary>
    ''' Checks each column of the Tokyo Traders row by name. A swap in the argument order above
    ''' would show up as a mismatch here.
    ''' </summary>
    Private Shared Sub AssertSecondSupplier(ByVal row As SupplierDS.SupplierRow)
        ' The id is 1 because ids are expected in adding order from 0; the first row from Filled
        ' has 0.
        Assert.Equal(1, row.Supplier_ID)
        Assert.Equal("Tokyo Traders", row.Supplier_Name)
        Assert.Equal("9-8 Sekimai", row.Address1)
        Assert.Equal("", row.Address2)
        Assert.Equal("Tokyo", row.City)
        Assert.Equal("Kanto", row._Region)
        Assert.Equal("Japan", row.Country)
        Assert.Equal("100", row.Postal_Code)
        Assert.Equal("(03) 3555-5011", row.Phone)
    End Sub

    <Fact>
    Public Sub AddedSuppliersGetIdsInTurnAndAreFoundWithEveryField()
        Dim ds As SupplierDS = Filled()

        Assert.Equal(0, ds.Supplier(0).Supplier_ID)
        AssertSecondSupplier(ds.Supplier.FindBySupplier_ID(1))
    End Sub

    <Fact>
    Public Sub TypedRowEventsCarryTheRowAndActionAndRemovedRowsAreNotFound()
        Dim ds As SupplierDS = Filled()
        ' NewSupplierRow gives a row that is not yet in the table; the add and remove below raise
        ' the events for it.
        Dim row As SupplierDS.SupplierRow = ds.Supplier.NewSupplierRow()
        Dim seen As New List(Of String)
        ' The logged flag is True only when the event row is this exact row and the sender is this
        ' exact table.
        Dim record = Function(name As String) New SupplierDS.SupplierRowChangeEventHandler(
            Sub(sender, e) seen.Add(name & " " & e.Action.ToString() & " " & (e.Row Is row AndAlso sender Is ds.Supplier).ToString()))
        ' Hooks all four typed events. The expected log is Changing then Changed with Add, then
        ' Deleting then Deleted with Delete.
        AddHandler ds.Supplier.SupplierRowChanging, record("Changing")
        AddHandler ds.Supplier.SupplierRowChanged, record("Changed")
        AddHandler ds.Supplier.SupplierRowDeleting, record("Deleting")
        AddHandler ds.Supplier.SupplierRowDeleted, record("Deleted")

        ds.Supplier.AddSupplierRow(row)
        ds.Supplier.RemoveSupplierRow(row)

        Assert.Equal(New String() {"Changing Add True", "Changed Add True", "Deleting Delete True", "Deleted Delete True"}, seen)
        ' Two rows remain, the ones from Filled, so the removed row is gone from the collection.
        Assert.Equal(2, ds.Supplier.Count)
        Assert.Null(ds.Supplier.FindBySupplier_ID(2))
        ' Missing keys, the removed next id 2 and the never-used 99, give Nothing rather than
        ' throwing.
        Assert.Null(ds.Supplier.FindBySupplier_ID(99))
    End Sub

    ''' <summary>
    ''' The order is part of the check: not null first, then SetXNull, then IsXNull True, then the
    ''' typed getter throws StrongTypingException.
    ''' </summary>
    Private Shared Sub AssertNullable(ByVal setNull As Action, ByVal isNull As Func(Of Boolean), ByVal read As Func(Of String))
        Assert.False(isNull())
        setNull()
        Assert.True(isNull())
        Assert.Throws(Of StrongTypingException)(Function() read())
    End Sub

    <Fact>
    Public Sub FieldsSetToDBNullReportNullAndThrowOnRead()
        ' Row 0 has a non-empty value in every column, so each column starts not null.
        Dim row As SupplierDS.SupplierRow = Filled().Supplier(0)

        ' One column per line; each is nulled and checked on its own, and the test expects later
        ' columns still to start not null.
        AssertNullable(AddressOf row.SetSupplier_NameNull, AddressOf row.IsSupplier_NameNull, Function() row.Supplier_Name)
        AssertNullable(AddressOf row.SetAddress1Null, AddressOf row.IsAddress1Null, Function() row.Address1)
        AssertNullable(AddressOf row.SetAddress2Null, AddressOf row.IsAddress2Null, Function() row.Address2)
        AssertNullable(AddressOf row.SetCityNull, AddressOf row.IsCityNull, Function() row.City)
        AssertNullable(AddressOf row.Set_RegionNull, AddressOf row.Is_RegionNull, Function() row._Region)
        AssertNullable(AddressOf row.SetCountryNull, AddressOf row.IsCountryNull, Function() row.Country)
        AssertNullable(AddressOf row.SetPostal_CodeNull, AddressOf row.IsPostal_CodeNull, Function() row.Postal_Code)
        AssertNullable(AddressOf row.SetPhoneNull, AddressOf row.IsPhoneNull, Function() row.Phone)
    End Sub

    <Fact>
    Public Sub ClonesAreTypedAndBoundToTheirOwnColumns()
        Dim ds As SupplierDS = Filled()

        ' Clone copies the schema only; the casts check that the copies are still the typed
        ' classes.
        Dim cln As SupplierDS = CType(ds.Clone(), SupplierDS)
        Dim table As SupplierDS.SupplierDataTable = CType(ds.Supplier.Clone(), SupplierDS.SupplierDataTable)

        ' The clone's Supplier property must be the table in its own Tables collection.
        Assert.Same(cln.Tables("Supplier"), cln.Supplier)
        ' Adding a row and finding it again by its own id in each copy shows the typed accessors
        ' are bound to that copy's columns.
        For Each copy In {cln.Supplier, table}
            Dim added = copy.AddSupplierRow("9-8 Sekimai", "", "Tokyo", "Japan", "(03) 3555-5011", "100", "Kanto", "Tokyo Traders")
            Assert.Equal("Tokyo", copy.FindBySupplier_ID(added.Supplier_ID).City)
        Next
        ' The original keeps its two rows; what was added to the copies stays there.
        Assert.Equal(2, ds.Supplier.Count)
    End Sub

    <Fact>
    Public Sub BinaryAndXmlRoundTripsKeepTheRowsInATypedTable()
        ' Each serializer gets its own filled dataset, so the two round trips stay separate.
        Dim binary As New MemoryStream
        Dim formatter As New BinaryFormatter
        formatter.Serialize(binary, Filled())
        ' Rewinds the stream before Deserialize reads it.
        binary.Position = 0
        Dim xml As New StringWriter
        Dim serializer As New XmlSerializer(GetType(SupplierDS))
        serializer.Serialize(xml, Filled())

        ' Both copies must come back as SupplierDS with a bound typed table, two rows, and the
        ' second row fully intact.
        For Each copy As SupplierDS In {formatter.Deserialize(binary), serializer.Deserialize(New StringReader(xml.ToString()))}
            Assert.Same(copy.Tables("Supplier"), copy.Supplier)
            Assert.Equal(2, copy.Supplier.Count)
            AssertSecondSupplier(copy.Supplier.FindBySupplier_ID(1))
        Next
    End Sub

    <Fact>
    Public Sub RemovingTheTableLeavesSupplierNothing()
        Dim ds As New SupplierDS

        ' After the table is removed by name, the typed property must give Nothing.
        ds.Tables.Remove("Supplier")

        Assert.Null(ds.Supplier)
    End Sub
End Class
