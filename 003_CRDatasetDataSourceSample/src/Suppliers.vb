' Defines a typed ADO.NET DataSet that holds one table named "Supplier" with nine columns: an
' auto-numbered integer key and eight string fields. The outer class builds or rebuilds its
' schema, either from defaults in InitClass or from an XSD or XML payload that is merged into a
' typed table. InitVars then points the cached fields at the live table and columns. Columns are
' always looked up by their literal names, so those names must stay in step across InitClass,
' InitVars and any incoming schema. SupplierRow reads and writes cells through its table's column
' fields, and the table turns the base row events into typed SupplierRowChangeEvent notifications.
Option Strict Off
Option Explicit On

Imports System

<Serializable(), _
 System.Diagnostics.DebuggerStepThrough(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.ComponentModel.ToolboxItem(True)> _
Public Class Suppliers
    Inherits DataSet
    ''' <summary>
    ''' Cached reference to the typed table behind the Supplier property. It is rebound by InitVars
    ''' after cloning, deserializing or removing a table, and becomes Nothing when no "Supplier"
    ''' table is present.
    ''' </summary>
    Private tableSupplier As SupplierDataTable

#Region " Ctors "
    ''' <summary>
    ''' Builds the default schema first, then subscribes to table and relation changes, so the
    ''' tables added by InitClass do not themselves trigger SchemaChanged.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitClass()
        AddHandler Tables.CollectionChanged, New System.ComponentModel.CollectionChangeEventHandler(AddressOf SchemaChanged)
        AddHandler Relations.CollectionChanged, New System.ComponentModel.CollectionChangeEventHandler(AddressOf SchemaChanged)
    End Sub

    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        ' The schema travels as an XSD string under "XmlSchema". A missing entry throws; when it
        ' holds Nothing, the default schema from InitClass is built instead.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        ' A schema string is present: load it into a scratch DataSet, wrap its Supplier table in
        ' the typed class, copy the set-level settings, and merge to bring in the columns.
        If strSchema Is Nothing = False Then
            Dim ds As New DataSet
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If ds.Tables("Supplier") Is Nothing = False Then
                ' The typed table built from an existing table copies only table-level settings,
                ' not columns. The Merge below adds the columns into this instance, matching the
                ' table by name.
                Me.Tables.Add(New SupplierDataTable(ds.Tables("Supplier")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' MissingSchemaAction.Add creates any columns or tables missing here. preserveChanges
            ' False lets the incoming data overwrite.
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' Merge filled in the columns after the typed table was created, so the column fields
            ' can only be bound now, by name.
            Me.InitVars()
        Else
            Me.InitClass()
        End If
        ' Restores any row data carried in the serialization payload once the schema is in place.
        Me.GetSerializationData(info, context)
        AddHandler Tables.CollectionChanged, New System.ComponentModel.CollectionChangeEventHandler(AddressOf SchemaChanged)
        AddHandler Relations.CollectionChanged, New System.ComponentModel.CollectionChangeEventHandler(AddressOf SchemaChanged)
    End Sub
#End Region

#Region " Supplier accessor "
    <System.ComponentModel.Browsable(False)> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Supplier() As SupplierDataTable
        Get
            Return Me.tableSupplier
        End Get
    End Property
#End Region

#Region " Clone "
    ''' <summary>
    ''' The base Clone copies the schema into a new Suppliers instance. InitVars then rebinds that
    ''' instance's cached table and column fields to its own copied table, so the Supplier property
    ''' returns the clone's table.
    ''' </summary>
    Public Overrides Function Clone() As DataSet
        Dim cln As Suppliers = CType(MyBase.Clone, Suppliers)
        cln.InitVars()
        Return cln
    End Function
#End Region

#Region " Schema serialization code "
    ''' <summary>
    ''' Returning False stops the tables from being serialized as their own content. The schema
    ''' travels instead through GetSchemaSerializable and the serialization constructor.
    ''' </summary>
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Rebuilds the whole set from XML. Reset drops the current tables first, so the typed wrapper
    ''' added below does not collide with an existing table of the same name.
    ''' </summary>
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As System.Xml.XmlReader)
        Me.Reset()
        Dim ds As New DataSet
        ds.ReadXml(reader)
        If ds.Tables("Supplier") Is Nothing = False Then
            ' As in the serialization constructor, only an empty typed shell is added here. The
            ' Merge fills in its columns and rows.
            Me.Tables.Add(New SupplierDataTable(ds.Tables("Supplier")))
        End If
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
    ''' Writes this set's schema to memory and parses it back as an XmlSchema object.
    ''' </summary>
    Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
        Dim stream As New System.IO.MemoryStream
        Me.WriteXmlSchema(New System.Xml.XmlTextWriter(stream, Nothing))
        ' Rewinding is required: after writing, the stream sits at its end, and a reader started
        ' there would see no schema.
        stream.Position = 0
        Return System.Xml.Schema.XmlSchema.Read(New System.Xml.XmlTextReader(stream), Nothing)
    End Function
#End Region

#Region " InitVars Code"
    ''' <summary>
    ''' Looks the table up by name. When no table is named "Supplier", the field becomes Nothing and
    ''' the column rebind is skipped. A table of that name that is not a SupplierDataTable makes the
    ''' CType throw InvalidCastException.
    ''' </summary>
    Friend Sub InitVars()
        Me.tableSupplier = CType(Me.Tables("Supplier"), SupplierDataTable)
        If Me.tableSupplier Is Nothing = False Then
            Me.tableSupplier.InitVars()
        End If
    End Sub

    ''' <summary>
    ''' Default schema used by the parameterless constructor and by deserialization when no schema
    ''' string is supplied. These settings are what the typed table's copy constructor compares its
    ''' source against.
    ''' </summary>
    Private Sub InitClass()
        Me.DataSetName = "Suppliers"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Suppliers.xsd"
        Me.Locale = New System.Globalization.CultureInfo("en-US")
        Me.CaseSensitive = False
        Me.EnforceConstraints = True
        Me.tableSupplier = New SupplierDataTable
        Me.Tables.Add(Me.tableSupplier)
    End Sub
#End Region

#Region " ShouldSerialize Procedures "
    ''' <summary>
    ''' Keeps the Supplier property out of designer code serialization, in line with
    ''' ShouldSerializeTables.
    ''' </summary>
    Private Function ShouldSerializeSupplier() As Boolean
        Return False
    End Function
#End Region

#Region " Schema Changes "
    ''' <summary>
    ''' Reacts only to removals. After a table is removed, InitVars sets the cached field to
    ''' Nothing, or to whichever table now carries the name, so the Supplier property never returns
    ''' a detached table. Additions are not rebound here.
    ''' </summary>
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If e.Action = System.ComponentModel.CollectionChangeAction.Remove Then
            InitVars()
        End If
    End Sub
#End Region

#Region " Nested Types: SupplierDataTable and SupplierRow "
    ''' <summary>
    ''' Typed DataTable for supplier rows. It creates its own row type, exposes typed add, find and
    ''' remove operations, and raises typed change events on top of the base DataTable events.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class SupplierDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        Public Event SupplierRowChanging As SupplierRowChangeEventHandler
        Public Event SupplierRowDeleted As SupplierRowChangeEventHandler
        Public Event SupplierRowChanged As SupplierRowChangeEventHandler
        Public Event SupplierRowDeleting As SupplierRowChangeEventHandler

        ''' <summary>
        ''' The column fields are set either by InitClass, which creates the columns, or by
        ''' InitVars, which finds existing columns by name. Nothing else assigns them.
        ''' </summary>
        Private columnSupplier_ID As DataColumn
        Private columnSupplier_Name As DataColumn
        Private columnAddress1 As DataColumn
        Private columnAddress2 As DataColumn
        Private columnCity As DataColumn
        Private column_Region As DataColumn
        Private columnCountry As DataColumn
        Private columnPostal_Code As DataColumn
        Private columnPhone As DataColumn

#Region " Ctors "
        Friend Sub New()
            MyBase.New("Supplier")
            InitClass()
        End Sub

        ''' <summary>
        ''' Copies table-level settings from a table loaded elsewhere. CaseSensitive, Locale and
        ''' Namespace are copied only when they differ from the source DataSet's values, so
        ''' otherwise they follow this table's own DataSet. The source table must belong to a
        ''' DataSet, because its DataSet is read directly.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Cultures are compared by name, so two CultureInfo objects for the same culture count
            ' as equal.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub
#End Region

#Region " Collection "
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                ' This count includes rows in the Deleted state until AcceptChanges removes them.
                Return Me.Rows.Count
            End Get
        End Property
#End Region

#Region " Columns "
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

        Friend ReadOnly Property _RegionColumn() As DataColumn
            Get
                Return Me.column_Region
            End Get
        End Property

        Friend ReadOnly Property CountryColumn() As DataColumn
            Get
                Return Me.columnCountry
            End Get
        End Property

        Friend ReadOnly Property Postal_CodeColumn() As DataColumn
            Get
                Return Me.columnPostal_Code
            End Get
        End Property

        Friend ReadOnly Property PhoneColumn() As DataColumn
            Get
                Return Me.columnPhone
            End Get
        End Property
#End Region

#Region " Item "
        Public Default ReadOnly Property Item(ByVal index As Integer) As SupplierRow
            Get
                ' Index by position in Rows. The cast succeeds because NewRowFromBuilder makes
                ' every row a SupplierRow.
                Return CType(Me.Rows(index), SupplierRow)
            End Get
        End Property
#End Region

#Region " Add "
        ''' <summary>
        ''' Adds a row made by NewSupplierRow. The row must not already belong to a table.
        ''' </summary>
        Public Overloads Sub AddSupplierRow(ByVal row As SupplierRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Creates, fills and attaches a row in one call. The caller never supplies the ID, because
        ''' that column is auto-incremented.
        ''' </summary>
        Public Overloads Function AddSupplierRow(ByVal Supplier_Name As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal _Region As String, ByVal Country As String, ByVal Postal_Code As String, ByVal Phone As String) As SupplierRow
            Dim rowSupplierRow As SupplierRow = CType(Me.NewRow, SupplierRow)
            ' The order of the array must match the column order in InitClass. Nothing in the
            ' first slot leaves Supplier ID to AutoIncrement: with the default seed 0 and step 1,
            ' the first row added to an empty table gets ID 0 and the next gets 1.
            rowSupplierRow.ItemArray = New Object() {Nothing, Supplier_Name, Address1, Address2, City, _Region, Country, Postal_Code, Phone}
            Me.Rows.Add(rowSupplierRow)
            Return rowSupplierRow
        End Function
#End Region

#Region " FindBy "
        Public Function FindBySupplier_ID(ByVal Supplier_ID As Integer) As SupplierRow
            ' Rows.Find searches the primary key, which the UniqueConstraint in InitClass sets to
            ' Supplier ID. It returns Nothing when no row matches.
            Return CType(Me.Rows.Find(New Object() {Supplier_ID}), SupplierRow)
        End Function
#End Region

#Region " GetEnumerator "
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            ' Yields every row in Rows, including Deleted ones, whose field values can no longer
            ' be read as current.
            Return Me.Rows.GetEnumerator()
        End Function
#End Region

#Region " Clone "
        ''' <summary>
        ''' The base Clone copies the schema into the instance made by CreateInstance. InitVars then
        ''' points the clone's column fields at its own columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As SupplierDataTable = CType(MyBase.Clone, SupplierDataTable)
            cln.InitVars()
            Return cln
        End Function
#End Region

        ''' <summary>
        ''' Returns the typed table so that the base Clone, Copy and similar operations produce a
        ''' SupplierDataTable rather than a plain DataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As DataTable
            Return New SupplierDataTable()
        End Function

        ''' <summary>
        ''' The names used here must match the names in InitClass exactly, including their spaces. A
        ''' name that is not found leaves its field as Nothing, and SupplierRow accessors using that
        ''' field then fail.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnSupplier_ID = Me.Columns("Supplier ID")
            Me.columnSupplier_Name = Me.Columns("Supplier Name")
            Me.columnAddress1 = Me.Columns("Address1")
            Me.columnAddress2 = Me.Columns("Address2")
            Me.columnCity = Me.Columns("City")
            Me.column_Region = Me.Columns("Region")
            Me.columnCountry = Me.Columns("Country")
            Me.columnPostal_Code = Me.Columns("Postal Code")
            Me.columnPhone = Me.Columns("Phone")
        End Sub

        Private Sub InitClass()
            ' The column order set here is the order that ItemArray in AddSupplierRow relies on.
            Me.columnSupplier_ID = New DataColumn("Supplier ID", GetType(Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnSupplier_ID)
            Me.columnSupplier_Name = New DataColumn("Supplier Name", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnSupplier_Name)
            Me.columnAddress1 = New DataColumn("Address1", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnAddress1)
            Me.columnAddress2 = New DataColumn("Address2", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnAddress2)
            Me.columnCity = New DataColumn("City", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCity)
            Me.column_Region = New DataColumn("Region", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.column_Region)
            Me.columnCountry = New DataColumn("Country", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCountry)
            Me.columnPostal_Code = New DataColumn("Postal Code", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnPostal_Code)
            Me.columnPhone = New DataColumn("Phone", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnPhone)
            ' The True argument makes Supplier ID the table's primary key, which FindBySupplier_ID
            ' needs.
            Me.Constraints.Add(New UniqueConstraint("SuppliersKey1", New DataColumn() {Me.columnSupplier_ID}, True))
            ' AutoIncrement assigns an ID to each new row, AllowDBNull False rejects a null key,
            ' and Unique repeats the rule the constraint above already enforces.
            Me.columnSupplier_ID.AutoIncrement = True
            Me.columnSupplier_ID.AllowDBNull = False
            Me.columnSupplier_ID.Unique = True
        End Sub

#Region "NewSupplierRow"
        ''' <summary>
        ''' Returns a detached SupplierRow with its auto-increment ID already assigned. It joins the
        ''' table only after AddSupplierRow.
        ''' </summary>
        Public Function NewSupplierRow() As SupplierRow
            Return CType(Me.NewRow, SupplierRow)
        End Function
#End Region

#Region " Row Create, Changed, Changing, Deleted, Deleting Events "
        ''' <summary>
        ''' Hook the base table uses whenever it creates a row, so every row in this table is a
        ''' SupplierRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New SupplierRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(SupplierRow)
        End Function

        ''' <summary>
        ''' Each of these four overrides runs the base handler first, so the standard DataTable
        ''' event fires, then raises the typed event. SupplierRowChangedEvent is the hidden backing
        ''' field of the event, and checking it first avoids building the arguments when nobody has
        ''' subscribed.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.SupplierRowChangedEvent) Is Nothing) Then
                RaiseEvent SupplierRowChanged(Me, New SupplierRowChangeEvent(CType(e.Row, SupplierRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Raised before the change is committed, so a handler that throws here stops the change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.SupplierRowChangingEvent) Is Nothing) Then
                RaiseEvent SupplierRowChanging(Me, New SupplierRowChangeEvent(CType(e.Row, SupplierRow), e.Action))
            End If
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.SupplierRowDeletedEvent) Is Nothing) Then
                RaiseEvent SupplierRowDeleted(Me, New SupplierRowChangeEvent(CType(e.Row, SupplierRow), e.Action))
            End If
        End Sub

        ''' <summary>
        ''' Like OnRowChanging, this fires before the row is marked deleted.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.SupplierRowDeletingEvent) Is Nothing) Then
                RaiseEvent SupplierRowDeleting(Me, New SupplierRowChangeEvent(CType(e.Row, SupplierRow), e.Action))
            End If
        End Sub
#End Region

#Region " Remove "
        ''' <summary>
        ''' Rows.Remove takes the row out of the collection outright rather than marking it Deleted,
        ''' so no pending delete is left for an update.
        ''' </summary>
        Public Sub RemoveSupplierRow(ByVal row As SupplierRow)
            Me.Rows.Remove(row)
        End Sub
#End Region
    End Class
#End Region

#Region " SupplierRow "
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class SupplierRow
        Inherits DataRow

        ''' <summary>
        ''' The owning table is cached at construction so that each accessor can reach its column
        ''' without a name lookup.
        ''' </summary>
        Private tableSupplier As SupplierDataTable

#Region " Ctor "
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableSupplier = CType(Me.Table, SupplierDataTable)
        End Sub
#End Region

        Public Property Supplier_ID() As Integer
            Get
                ' No null check here because the column disallows null and is auto-filled. Casting
                ' a DBNull would throw InvalidCastException unwrapped.
                Return CType(Me(Me.tableSupplier.Supplier_IDColumn), Int32)
            End Get
            Set(ByVal Value As Integer)
                Me(Me.tableSupplier.Supplier_IDColumn) = Value
            End Set
        End Property

        Public Property Supplier_Name() As String
            Get
                ' A cell holding DBNull cannot be cast to String. The InvalidCastException is
                ' rethrown as StrongTypingException, so callers should check IsSupplier_NameNull
                ' first. The string getters below follow the same pattern.
                Try
                    Return CType(Me(Me.tableSupplier.Supplier_NameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                ' Setting a value goes through the DataRow indexer, so column type checks and row
                ' change events apply.
                Me(Me.tableSupplier.Supplier_NameColumn) = Value
            End Set
        End Property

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

        Public Property _Region() As String
            Get
                Try
                    ' The leading underscore follows the column field's name, but the underlying
                    ' column is named "Region".
                    Return CType(Me(Me.tableSupplier._RegionColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableSupplier._RegionColumn) = Value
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

#Region " IsNull "
        ''' <summary>
        ''' The IsXNull and SetXNull pairs let callers test for and store DBNull without reaching
        ''' the throwing string getters above.
        ''' </summary>
        Public Function IsSupplier_NameNull() As Boolean
            Return Me.IsNull(Me.tableSupplier.Supplier_NameColumn)
        End Function

        Public Sub SetSupplier_NameNull()
            ' DBNull is stored explicitly; this is the only way to clear a string column through
            ' the typed API.
            Me(Me.tableSupplier.Supplier_NameColumn) = System.Convert.DBNull
        End Sub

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

        Public Function Is_RegionNull() As Boolean
            Return Me.IsNull(Me.tableSupplier._RegionColumn)
        End Function

        Public Sub Set_RegionNull()
            Me(Me.tableSupplier._RegionColumn) = System.Convert.DBNull
        End Sub

        Public Function IsCountryNull() As Boolean
            Return Me.IsNull(Me.tableSupplier.CountryColumn)
        End Function

        Public Sub SetCountryNull()
            Me(Me.tableSupplier.CountryColumn) = System.Convert.DBNull
        End Sub

        Public Function IsPostal_CodeNull() As Boolean
            Return Me.IsNull(Me.tableSupplier.Postal_CodeColumn)
        End Function

        Public Sub SetPostal_CodeNull()
            Me(Me.tableSupplier.Postal_CodeColumn) = System.Convert.DBNull
        End Sub

        Public Function IsPhoneNull() As Boolean
            Return Me.IsNull(Me.tableSupplier.PhoneColumn)
        End Function

        Public Sub SetPhoneNull()
            Me(Me.tableSupplier.PhoneColumn) = System.Convert.DBNull
        End Sub
#End Region
    End Class
#End Region

#Region " SupplierRowChangeEvent "
    ''' <summary>
    ''' Event arguments pairing the affected row with the DataRowAction reported by the base row
    ''' event that triggered it.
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
                Return eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
#End Region

    ''' <summary>
    ''' Signature shared by all four typed row events of SupplierDataTable.
    ''' </summary>
    Public Delegate Sub SupplierRowChangeEventHandler(ByVal sender As Object, ByVal e As SupplierRowChangeEvent)
End Class
