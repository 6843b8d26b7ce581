' A typed DataSet that holds one "Supplier" table with nine columns, together with its typed row,
' event-argument and delegate types. SupplierDS either builds its schema in InitClass or rebuilds
' it from a serialized schema or XML stream, then calls InitVars to point its cached table field
' at the live table. That call in turn makes the table point its cached column fields at the live
' columns. SupplierDataTable creates every row through NewRowFromBuilder, so the casts to
' SupplierRow throughout the file hold, and it re-raises each base row event as a typed Supplier
' event. SupplierRow reads and writes cells through the table's column properties, and a read of a
' DBNull string cell throws StrongTypingException.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Runtime.Serialization
Imports System.Xml
Imports System.Xml.Schema
Imports System.IO

''' <summary>
''' Serializable works together with the protected constructor taking SerializationInfo, which
''' rebuilds the schema before the row data is loaded.
''' </summary>
<Serializable(), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.ComponentModel.DesignerCategory("code"), _
 System.ComponentModel.ToolboxItem(True)> _
Public Class SupplierDS
    Inherits DataSet

    ''' <summary>
    ''' Cached reference to the "Supplier" table. InitVars refreshes it and sets it to Nothing when
    ''' no table of that name exists.
    ''' </summary>
    Private tableSupplier As SupplierDataTable

    ''' <summary>
    ''' InitClass runs before the handlers are attached, so the Tables.Add inside it raises no
    ''' SchemaChanged call; only later collection changes reach the handler.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitClass()
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf SchemaChanged
        AddHandler Tables.CollectionChanged, schemaChangedHandler
        AddHandler Relations.CollectionChanged, schemaChangedHandler
    End Sub

    ''' <summary>
    ''' Deserialization path: the schema travels as an XML string under "XmlSchema" and the row data
    ''' is stored separately in info.
    ''' </summary>
    Protected Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        MyBase.New()
        Dim schema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If (Not (schema) Is Nothing) Then
            Dim ds As DataSet = New DataSet
            ds.ReadXmlSchema(New XmlTextReader(New StringReader(schema)))
            ' The SupplierDataTable(DataTable) constructor copies only table-level properties, so
            ' at this point the typed table has no columns yet.
            If (Not (ds.Tables("Supplier")) Is Nothing) Then Tables.Add(New SupplierDataTable(ds.Tables("Supplier")))
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge with MissingSchemaAction.Add copies the columns and constraints of the
            ' temporary set into the typed table, which matches by the name "Supplier", and adds
            ' any other tables as plain tables.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' InitVars must follow Merge, because before it the column fields have no columns to
            ' find and would stay Nothing.
            Me.InitVars()
        Else
            InitClass()
        End If
        ' Loads the serialized row data into whichever schema was just built.
        GetSerializationData(info, context)
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf SchemaChanged
        AddHandler Tables.CollectionChanged, schemaChangedHandler
        AddHandler Relations.CollectionChanged, schemaChangedHandler
    End Sub

    ''' <summary>
    ''' Returns the cached field rather than looking up by name, so it is Nothing after the table is
    ''' removed.
    ''' </summary>
    <System.ComponentModel.BrowsableAttribute(False), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Supplier() As SupplierDataTable
        Get
            Return Me.tableSupplier
        End Get
    End Property

    ''' <summary>
    ''' The base Clone copies the schema into a new SupplierDS. InitVars then points the clone's
    ''' cached fields at its own table and columns instead of leaving them as set by its
    ''' constructor.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim cln As SupplierDS = CType(MyBase.Clone, SupplierDS)
        cln.InitVars()
        Return cln
    End Function

    ''' <summary>
    ''' Returning False here and in ShouldSerializeRelations keeps the designer serializer from
    ''' writing out the collections, which the constructors rebuild themselves.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Same rebuild steps as the deserialization constructor, but the schema and data come from one
    ''' XML stream read into a temporary DataSet.
    ''' </summary>
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As XmlReader)
        ' Reset removes the current tables. Each removal reaches SchemaChanged, so tableSupplier
        ' is cleared before the reload.
        Me.Reset()
        Dim ds As DataSet = New DataSet
        ds.ReadXml(reader)
        ' If the XML contains no "Supplier" table, nothing typed is added, and InitVars later
        ' leaves tableSupplier as Nothing.
        If (Not (ds.Tables("Supplier")) Is Nothing) Then Tables.Add(New SupplierDataTable(ds.Tables("Supplier")))
        Me.DataSetName = ds.DataSetName
        Me.Prefix = ds.Prefix
        Me.Namespace = ds.Namespace
        Me.Locale = ds.Locale
        Me.CaseSensitive = ds.CaseSensitive
        Me.EnforceConstraints = ds.EnforceConstraints
        Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
        Me.InitVars()
    End Sub

    ''' <summary>
    ''' Writes the schema to memory and parses it back as an XmlSchema object.
    ''' </summary>
    Protected Overrides Function GetSchemaSerializable() As XmlSchema
        Dim stream As MemoryStream = New MemoryStream
        WriteXmlSchema(New XmlTextWriter(stream, Nothing))
        ' The write leaves the stream at its end, so it is rewound before reading, or the reader
        ' would see no content.
        stream.Position = 0
        Return XmlSchema.Read(New XmlTextReader(stream), Nothing)
    End Function

    ''' <summary>
    ''' Looks the table up by the exact name "Supplier". A table of that name that is not a
    ''' SupplierDataTable makes the CType throw.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableSupplier = CType(MyBase.Tables("Supplier"), SupplierDataTable)
        If (Not (Me.tableSupplier) Is Nothing) Then Me.tableSupplier.InitVars()
    End Sub

    ''' <summary>
    ''' Default schema: a fixed en-US locale rather than the current culture, case-insensitive
    ''' comparisons, and enforced constraints.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "SupplierDS"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/SupplierDS.xsd"
        Me.Locale = New System.Globalization.CultureInfo("en-US")
        Me.CaseSensitive = False
        Me.EnforceConstraints = True
        Me.tableSupplier = New SupplierDataTable
        Tables.Add(Me.tableSupplier)
    End Sub

    Private Function ShouldSerializeSupplier() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Only Remove refreshes the cache, so a removed table is never left referenced; Add and
    ''' Refresh leave the cached field as it is.
    ''' </summary>
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then Me.InitVars()
    End Sub


    ''' <summary>
    ''' Typed table whose column order, fixed in InitClass, defines the ItemArray positions used by
    ''' AddSupplierRow.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class SupplierDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Column fields are filled either by InitClass for a fresh table or by InitVars after
        ''' clone or merge; a name that is not found leaves its field as Nothing.
        ''' </summary>
        Private columnAddress1 As DataColumn
        Private columnAddress2 As DataColumn
        Private columnCity As DataColumn
        Private columnCountry As DataColumn
        Private columnPhone As DataColumn
        Private columnPostal_Code As DataColumn
        Private column_Region As DataColumn
        Private columnSupplier_ID As DataColumn
        Private columnSupplier_Name As DataColumn

        Friend Sub New()
            MyBase.New("Supplier")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' CaseSensitive, Locale and Namespace are copied only where the source table differs from
        ''' its DataSet, so values that were inherited from the set keep following the set. The
        ''' source table must belong to a DataSet, because its DataSet properties are read without a
        ''' check.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then Me.CaseSensitive = table.CaseSensitive
            ' Locales are compared by their culture names rather than as objects.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then Me.Locale = table.Locale
            If (table.Namespace <> table.DataSet.Namespace) Then Me.Namespace = table.Namespace
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        ''' <summary>
        ''' Rows.Count also counts rows marked Deleted whose deletion has not yet been accepted.
        ''' </summary>
        <System.ComponentModel.BrowsableAttribute(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' These Friend column accessors are what SupplierRow uses to address its cells.
        ''' </summary>
        Friend ReadOnly Property Address1Column() As DataColumn
            Get
                Return Me.columnAddress1
            End Get
        End Property

        Friend ReadOnly Property Address2Column() As DataColumn
            Get
                Return Me.columnAddress2
            End Get
        End Property

        Friend ReadOnly Property CityColumn() As DataColumn
            Get
                Return Me.columnCity
            End Get
        End Property

        Friend ReadOnly Property CountryColumn() As DataColumn
            Get
                Return Me.columnCountry
            End Get
        End Property

        Friend ReadOnly Property PhoneColumn() As DataColumn
            Get
                Return Me.columnPhone
            End Get
        End Property

        Friend ReadOnly Property Postal_CodeColumn() As DataColumn
            Get
                Return Me.columnPostal_Code
            End Get
        End Property

        Friend ReadOnly Property _RegionColumn() As DataColumn
            Get
                Return Me.column_Region
            End Get
        End Property

        Friend ReadOnly Property Supplier_IDColumn() As DataColumn
            Get
                Return Me.columnSupplier_ID
            End Get
        End Property

        Friend ReadOnly Property Supplier_NameColumn() As DataColumn
            Get
                Return Me.columnSupplier_Name
            End Get
        End Property

        ''' <summary>
        ''' Indexes by position in Rows. The cast holds because NewRowFromBuilder creates every row.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As SupplierRow
            Get
                Return CType(Me.Rows(index), SupplierRow)
            End Get
        End Property

        ''' <summary>
        ''' The four typed events are raised by the OnRow overrides after the base events.
        ''' </summary>
        Public Event SupplierRowChanging As SupplierRowChangeEventHandler

        Public Event SupplierRowDeleted As SupplierRowChangeEventHandler

        Public Event SupplierRowDeleting As SupplierRowChangeEventHandler

        Public Event SupplierRowChanged As SupplierRowChangeEventHandler

        Public Overloads Sub AddSupplierRow(ByVal row As SupplierRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Values must follow the column order of InitClass. The Nothing at position 7 lets the
        ''' auto-increment Supplier ID supply its own value; with the default seed 0 and step 1, the
        ''' first row gets 0 and the next gets 1.
        ''' </summary>
        Public Overloads Function AddSupplierRow(ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal Country As String, ByVal Phone As String, ByVal Postal_Code As String, ByVal _Region As String, ByVal Supplier_Name As String) As SupplierRow
            Dim rowSupplierRow As SupplierRow = CType(Me.NewRow, SupplierRow)
            rowSupplierRow.ItemArray = New Object() {Address1, Address2, City, Country, Phone, Postal_Code, _Region, Nothing, Supplier_Name}
            Me.Rows.Add(rowSupplierRow)
            Return rowSupplierRow
        End Function

        ''' <summary>
        ''' Rows.Find needs a primary key, which the UniqueConstraint in InitClass sets on Supplier
        ''' ID. It returns Nothing when no row matches.
        ''' </summary>
        Public Function FindBySupplier_ID(ByVal Supplier_ID As Integer) As SupplierRow
            Return CType(Me.Rows.Find(New Object() {Supplier_ID}), SupplierRow)
        End Function

        ''' <summary>
        ''' Enumerates the raw Rows collection; each item can be cast to SupplierRow.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' Same pattern as the DataSet Clone: the cached column fields are refreshed to the copy's
        ''' own columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As SupplierDataTable = CType(MyBase.Clone, SupplierDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' The base Clone and Copy call this, so copies keep the typed class and its row factory.
        ''' </summary>
        Protected Overrides Function CreateInstance() As DataTable
            Return New SupplierDataTable
        End Function

        ''' <summary>
        ''' The lookups use the column names exactly as InitClass creates them, spaces included. A
        ''' renamed column leaves its field as Nothing, and its row accessors then fail.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnAddress1 = MyBase.Columns("Address1")
            Me.columnAddress2 = MyBase.Columns("Address2")
            Me.columnCity = MyBase.Columns("City")
            Me.columnCountry = MyBase.Columns("Country")
            Me.columnPhone = MyBase.Columns("Phone")
            Me.columnPostal_Code = MyBase.Columns("Postal Code")
            Me.column_Region = MyBase.Columns("Region")
            Me.columnSupplier_ID = MyBase.Columns("Supplier ID")
            Me.columnSupplier_Name = MyBase.Columns("Supplier Name")
        End Sub

        ''' <summary>
        ''' Creates the nine columns, all written as XML elements. Supplier ID is the only Int32
        ''' column; the others are String.
        ''' </summary>
        Private Sub InitClass()
            Me.columnAddress1 = New DataColumn("Address1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress1)

            Me.columnAddress2 = New DataColumn("Address2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress2)

            Me.columnCity = New DataColumn("City", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCity)

            Me.columnCountry = New DataColumn("Country", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCountry)

            Me.columnPhone = New DataColumn("Phone", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhone)

            Me.columnPostal_Code = New DataColumn("Postal Code", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPostal_Code)

            Me.column_Region = New DataColumn("Region", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.column_Region)

            Me.columnSupplier_ID = New DataColumn("Supplier ID", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSupplier_ID)

            Me.columnSupplier_Name = New DataColumn("Supplier Name", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSupplier_Name)

            ' The final True argument makes Supplier ID the table's primary key, which
            ' FindBySupplier_ID depends on.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnSupplier_ID}, True))
            ' Auto-increment supplies the key when a row is added with no ID. AllowDBNull False
            ' rejects a row whose ID is explicitly DBNull.
            Me.columnSupplier_ID.AutoIncrement = True
            Me.columnSupplier_ID.AllowDBNull = False
            Me.columnSupplier_ID.Unique = True
        End Sub

        Public Function NewSupplierRow() As SupplierRow
            Return CType(Me.NewRow, SupplierRow)
        End Function

        ''' <summary>
        ''' The base NewRow routes through here, which is why every cast of a row to SupplierRow in
        ''' this file succeeds.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New SupplierRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(SupplierRow)
        End Function

        ''' <summary>
        ''' The base handler runs first, so plain RowChanged subscribers see the change before
        ''' SupplierRowChanged subscribers. The same order holds in the three overrides below.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SupplierRowChanged(Me, New SupplierRowChangeEvent(CType(e.Row, SupplierRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SupplierRowChanging(Me, New SupplierRowChangeEvent(CType(e.Row, SupplierRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SupplierRowDeleted(Me, New SupplierRowChangeEvent(CType(e.Row, SupplierRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SupplierRowDeleting(Me, New SupplierRowChangeEvent(CType(e.Row, SupplierRow), e.Action))
        End Sub

        ''' <summary>
        ''' Removes the row from the collection outright, unlike Delete, which only marks it as
        ''' Deleted.
        ''' </summary>
        Public Sub RemoveSupplierRow(ByVal row As SupplierRow)
            Me.Rows.Remove(row)
        End Sub
    End Class


    ''' <summary>
    ''' Typed row whose properties go through the owning table's cached column fields, so the
    ''' table's InitVars must have run before they are used.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class SupplierRow
        Inherits DataRow

        ''' <summary>
        ''' Captured once at construction. A row built by the table's builder always belongs to a
        ''' SupplierDataTable.
        ''' </summary>
        Private tableSupplier As SupplierDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableSupplier = CType(Me.Table, SupplierDataTable)
        End Sub

        ''' <summary>
        ''' A DBNull cell cannot be cast to String, so the getter throws StrongTypingException.
        ''' Callers check IsAddress1Null first; the other string properties follow the same pattern.
        ''' </summary>
        Public Property Address1() As String
            Get
                Try
                    Return CType(Me(Me.tableSupplier.Address1Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableSupplier.Address1Column) = Value
            End Set
        End Property

        Public Property Address2() As String
            Get
                Try
                    Return CType(Me(Me.tableSupplier.Address2Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableSupplier.Address2Column) = Value
            End Set
        End Property

        Public Property City() As String
            Get
                Try
                    Return CType(Me(Me.tableSupplier.CityColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableSupplier.CityColumn) = Value
            End Set
        End Property

        Public Property Country() As String
            Get
                Try
                    Return CType(Me(Me.tableSupplier.CountryColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableSupplier.CountryColumn) = Value
            End Set
        End Property

        Public Property Phone() As String
            Get
                Try
                    Return CType(Me(Me.tableSupplier.PhoneColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableSupplier.PhoneColumn) = Value
            End Set
        End Property

        Public Property Postal_Code() As String
            Get
                Try
                    Return CType(Me(Me.tableSupplier.Postal_CodeColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableSupplier.Postal_CodeColumn) = Value
            End Set
        End Property

        Public Property _Region() As String
            Get
                Try
                    Return CType(Me(Me.tableSupplier._RegionColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableSupplier._RegionColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' No DBNull handling here and no Is/Set null pair, because the column disallows DBNull and
        ''' auto-increments.
        ''' </summary>
        Public Property Supplier_ID() As Integer
            Get
                Return CType(Me(Me.tableSupplier.Supplier_IDColumn), Integer)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableSupplier.Supplier_IDColumn) = Value
            End Set
        End Property

        Public Property Supplier_Name() As String
            Get
                Try
                    Return CType(Me(Me.tableSupplier.Supplier_NameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableSupplier.Supplier_NameColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Each Is…Null and Set…Null pair reads or writes DBNull directly. Setting DBNull is
        ''' allowed because these string columns keep the default AllowDBNull of True.
        ''' </summary>
        Public Function IsAddress1Null() As Boolean
            Return Me.IsNull(Me.tableSupplier.Address1Column)
        End Function

        Public Sub SetAddress1Null()
            Me(Me.tableSupplier.Address1Column) = System.Convert.DBNull
        End Sub

        Public Function IsAddress2Null() As Boolean
            Return Me.IsNull(Me.tableSupplier.Address2Column)
        End Function

        Public Sub SetAddress2Null()
            Me(Me.tableSupplier.Address2Column) = System.Convert.DBNull
        End Sub

        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tableSupplier.CityColumn)
        End Function

        Public Sub SetCityNull()
            Me(Me.tableSupplier.CityColumn) = System.Convert.DBNull
        End Sub

        Public Function IsCountryNull() As Boolean
            Return Me.IsNull(Me.tableSupplier.CountryColumn)
        End Function

        Public Sub SetCountryNull()
            Me(Me.tableSupplier.CountryColumn) = System.Convert.DBNull
        End Sub

        Public Function IsPhoneNull() As Boolean
            Return Me.IsNull(Me.tableSupplier.PhoneColumn)
        End Function

        Public Sub SetPhoneNull()
            Me(Me.tableSupplier.PhoneColumn) = System.Convert.DBNull
        End Sub

        Public Function IsPostal_CodeNull() As Boolean
            Return Me.IsNull(Me.tableSupplier.Postal_CodeColumn)
        End Function

        Public Sub SetPostal_CodeNull()
            Me(Me.tableSupplier.Postal_CodeColumn) = System.Convert.DBNull
        End Sub

        Public Function Is_RegionNull() As Boolean
            Return Me.IsNull(Me.tableSupplier._RegionColumn)
        End Function

        Public Sub Set_RegionNull()
            Me(Me.tableSupplier._RegionColumn) = System.Convert.DBNull
        End Sub

        Public Function IsSupplier_NameNull() As Boolean
            Return Me.IsNull(Me.tableSupplier.Supplier_NameColumn)
        End Function

        Public Sub SetSupplier_NameNull()
            Me(Me.tableSupplier.Supplier_NameColumn) = System.Convert.DBNull
        End Sub
    End Class


    ''' <summary>
    ''' Carries the typed row and the DataRowAction from the base event into the typed Supplier
    ''' events.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class SupplierRowChangeEvent
        Inherits EventArgs

        Private eventRow As SupplierRow
        Private eventAction As DataRowAction

        Public Sub New(ByVal row As SupplierRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As SupplierRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Signature shared by all four typed row events of SupplierDataTable.
    ''' </summary>
    Public Delegate Sub SupplierRowChangeEventHandler(ByVal sender As Object, ByVal e As SupplierRowChangeEvent)
End Class
