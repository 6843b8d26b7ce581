' Customer is a DataSet with no tables of its own. It fixes its name, namespace, locale and
' constraint settings, and restores them when rebuilt from binary or XML serialization. Both
' constructors attach SchemaChanged to the table and relation collections, so removing either one
' calls InitVars. Each deserialization path copies settings from a temporary DataSet, merges its
' schema in, then calls InitVars, whose body is empty.
Imports System
Imports System.Data
Imports System.Runtime.Serialization
Imports System.Xml
Imports System.Xml.Schema

<Serializable(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.ComponentModel.ToolboxItem(True)> _
Public Class Customer
    Inherits DataSet

    Public Sub New()
        MyBase.New()
        InitClass()
        AddHandler Tables.CollectionChanged, AddressOf SchemaChanged
        AddHandler Relations.CollectionChanged, AddressOf SchemaChanged
    End Sub

    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        MyBase.New()
        ' When an "XmlSchema" entry is present it supplies the settings and structure; otherwise
        ' the defaults from InitClass apply.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If (Not (strSchema) Is Nothing) Then
            Dim ds As New DataSet()
            ds.ReadXmlSchema(New XmlTextReader(New System.IO.StringReader(strSchema)))
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' MissingSchemaAction.Add brings in tables and relations that are not here yet, and
            ' False turns preserveChanges off.
            MyBase.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            InitVars()
        Else
            InitClass()
        End If
        ' Data is read only after the schema is in place, so restored rows have tables to land in.
        MyBase.GetSerializationData(info, context)

        AddHandler Tables.CollectionChanged, AddressOf SchemaChanged
        AddHandler Relations.CollectionChanged, AddressOf SchemaChanged
    End Sub

    Public Overrides Function Clone() As DataSet
        ' The base Clone copies the structure, and InitVars runs again on the copy so its state
        ' follows its own tables.
        Dim cln As Customer = CType(MyBase.Clone, Customer)
        cln.InitVars()
        Return cln
    End Function

    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    Protected Overrides Sub ReadXmlSerializable(ByVal reader As XmlReader)
        ' Reset clears the existing tables and relations first, so nothing left over mixes with
        ' the incoming document.
        Me.Reset()
        Dim ds As New DataSet
        ds.ReadXml(reader)
        Me.DataSetName = ds.DataSetName
        Me.Prefix = ds.Prefix
        Me.Namespace = ds.Namespace
        Me.Locale = ds.Locale
        Me.CaseSensitive = ds.CaseSensitive
        Me.EnforceConstraints = ds.EnforceConstraints
        Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
        Me.InitVars()
    End Sub

    Protected Overrides Function GetSchemaSerializable() As XmlSchema
        Dim ms As New System.IO.MemoryStream()
        WriteXmlSchema(New XmlTextWriter(ms, Nothing))
        ' The stream is rewound so XmlSchema.Read starts at the beginning of the schema just
        ' written.
        ms.Position = 0
        Return XmlSchema.Read(New XmlTextReader(ms), Nothing)
    End Function

    Friend Sub InitVars()
    End Sub

    Private Sub InitClass()
        Me.DataSetName = "Customer"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Customer.xsd"
        Me.Locale = New System.Globalization.CultureInfo("en-US")
        Me.CaseSensitive = False
        Me.EnforceConstraints = True
    End Sub

    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        ' Only removals call InitVars; additions and refreshes are ignored.
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

End Class
