' Defines typed ADO.NET tables for a fundraising database: Currency and Donors each get named
' column fields, typed row access, add, find and remove helpers, and row events of their own
' types. Each table builds or rebinds its columns in a fixed order, and helpers such as
' AddCurrencyRow fill a row's ItemArray by position, so the two must stay in step. Clone and the
' serialization constructor create new column objects, so both must call InitVars to point the
' cached fields at them. Each table's GetTypedTableSchema builds a new SQLServerDataSet to publish
' the whole dataset schema before describing the table as a diffgram payload for XML
' serialization.
Namespace fundraising
Partial Public Class SQLServerDataSet
    Inherits Global.System.Data.DataSet
    
    Public Partial Class CmpDataTable
        Inherits Global.System.Data.DataTable
        
        ''' <summary>
        ''' Builds the XML schema type that XmlSerializer uses for this table, through the
        ''' XmlSchemaProviderAttribute naming this method. It registers the full dataset schema in
        ''' xs and returns a complex type whose content is a sequence of optional schema elements
        ''' followed by one diffgram element, plus two fixed attributes that identify the dataset
        ''' namespace and the table class.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As SQLServerDataSet = New SQLServerDataSet
            ' A new dataset is built on every call just to obtain its serializable schema. The
            ' schema is added to the caller's set so that types it references resolve during
            ' validation.
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue is how XmlSchemaParticle expresses maxOccurs="unbounded", so any
            ' number of inline schema elements may precede the data.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MinOccurs 1 with the default MaxOccurs of 1 requires exactly one diffgram element.
            ' That element carries the row data and its change state.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            ' The fixed value comes from the fresh dataset, so it always matches the namespace
            ' that SQLServerDataSet itself declares.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "CmpDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class CurrencyDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' The cached column fields are set by InitClass on normal construction and by InitVars
        ''' after cloning or deserialization. The typed properties return them without looking the
        ''' columns up by name.
        ''' </summary>
        Private columnCurrencyID As Global.System.Data.DataColumn
        
        Private columnCurrencyName As Global.System.Data.DataColumn
        
        Private columnActive As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Currency"
            ' BeginInit and EndInit bracket InitClass so that columns and constraints are added as
            ' one initialization step, with constraint checks deferred until EndInit.
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies table-level settings from an existing untyped table, but no columns or rows. The
        ''' source table must belong to a DataSet, because each comparison reads table.DataSet, and
        ''' that is Nothing for a standalone table. CaseSensitive, Locale and Namespace are copied
        ''' only when they differ from the owning dataset's values, so otherwise this table keeps
        ''' inheriting them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by culture name, so a table in "fr-FR" inside a dataset in
            ' "en-US" gets its own Locale, while matching names leave the inherited setting alone.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied whether or not they differ from the dataset's
            ' values.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' Deserialization constructor: the base class restores columns, constraints and rows from
        ''' the serialized data. That restore creates new DataColumn objects that the cached fields
        ''' do not yet point to.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            ' Without this call the column properties would return Nothing after deserialization,
            ' because InitClass is not run on this path.
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CurrencyIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurrencyID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CurrencyNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurrencyName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ActiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActive
            End Get
        End Property
        
        ''' <summary>
        ''' Browsable(false) keeps this property out of designer property grids. The value always
        ''' equals Rows.Count.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Casts the indexed row to CurrencyRow. The cast cannot fail, because NewRowFromBuilder
        ''' only creates CurrencyRow instances. An index outside 0 to Count-1 throws from the Rows
        ''' indexer.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As CurrencyRow
            Get
                Return CType(Me.Rows(index),CurrencyRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The four typed events are raised from the OnRow overrides below, each after the matching
        ''' base DataTable event has fired.
        ''' </summary>
        Public Event CurrencyRowChanging As CurrencyRowChangeEventHandler
        
        Public Event CurrencyRowChanged As CurrencyRowChangeEventHandler
        
        Public Event CurrencyRowDeleting As CurrencyRowChangeEventHandler
        
        Public Event CurrencyRowDeleted As CurrencyRowChangeEventHandler
        
        ''' <summary>
        ''' The row must be a detached row made by this table, for example by NewCurrencyRow. Adding
        ''' a row that already belongs to a table raises an exception from Rows.Add.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddCurrencyRow(ByVal row As CurrencyRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddCurrencyRow(ByVal CurrencyName As String, ByVal Active As Short) As CurrencyRow
            Dim rowCurrencyRow As CurrencyRow = CType(Me.NewRow,CurrencyRow)
            ' Positions follow the column order set in InitClass: CurrencyID, CurrencyName,
            ' Active. The Nothing in the first slot is skipped by the ItemArray setter, so the
            ' auto-increment value assigned by NewRow stays in place.
            Dim columnValuesArray() As Object = New Object() {Nothing, CurrencyName, Active}
            rowCurrencyRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCurrencyRow)
            Return rowCurrencyRow
        End Function
        
        ''' <summary>
        ''' Rows.Find searches the primary key, which InitClass sets to CurrencyID. It returns
        ''' Nothing when no row has that ID, so callers must check the result before using it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByCurrencyID(ByVal CurrencyID As Integer) As CurrencyRow
            Return CType(Me.Rows.Find(New Object() {CurrencyID}),CurrencyRow)
        End Function
        
        ''' <summary>
        ''' Enumerates the same rows as Rows, typed as Object, so For Each callers must cast each
        ''' item to CurrencyRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' MyBase.Clone copies the schema only, with no rows, into a table made by CreateInstance,
        ''' which makes the cast to CurrencyDataTable valid. InitVars then binds the clone's fields
        ''' to its own new columns rather than to this table's columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CurrencyDataTable = CType(MyBase.Clone,CurrencyDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' The base class calls this whenever it needs a new empty table of the same type, as in
        ''' Clone, so copies keep the typed class.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CurrencyDataTable
        End Function
        
        ''' <summary>
        ''' Rebinds fields by column name, so it depends on the names matching those created in
        ''' InitClass. Renaming a column in one place but not the other leaves a field unbound.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCurrencyID = MyBase.Columns("CurrencyID")
            Me.columnCurrencyName = MyBase.Columns("CurrencyName")
            Me.columnActive = MyBase.Columns("Active")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' The order of these Columns.Add calls sets each column's position, which
            ' AddCurrencyRow's value array relies on.
            Me.columnCurrencyID = New Global.System.Data.DataColumn("CurrencyID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrencyID)
            Me.columnCurrencyName = New Global.System.Data.DataColumn("CurrencyName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrencyName)
            Me.columnActive = New Global.System.Data.DataColumn("Active", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActive)
            ' The final True makes this unique constraint the table's primary key, which
            ' FindByCurrencyID and Rows.Find require.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnCurrencyID}, true))
            ' With AutoIncrement left at its default seed of 0 and step of 1, new rows receive IDs
            ' 0, 1, 2 and so on locally. AllowDBNull false together with ReadOnly means the key is
            ' always present and cannot be edited once the row exists.
            Me.columnCurrencyID.AutoIncrement = true
            Me.columnCurrencyID.AllowDBNull = false
            Me.columnCurrencyID.ReadOnly = true
            Me.columnCurrencyID.Unique = true
            ' Assigning a CurrencyName longer than 100 characters, for example 101, throws when it
            ' is set, not later when changes are saved.
            Me.columnCurrencyName.MaxLength = 100
        End Sub
        
        ''' <summary>
        ''' Returns a detached row with defaults and the next auto-increment ID. It has no effect on
        ''' the table until it is passed to AddCurrencyRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCurrencyRow() As CurrencyRow
            Return CType(Me.NewRow,CurrencyRow)
        End Function
        
        ''' <summary>
        ''' The base NewRow calls this, which is why every row in this table is a CurrencyRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CurrencyRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base class the row type, used when it needs arrays of rows of this table's
        ''' type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CurrencyRow)
        End Function
        
        ''' <summary>
        ''' The base handler runs first, so handlers of the untyped RowChanged event see the change
        ''' before handlers of CurrencyRowChanged.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent CurrencyRowChanged(Me, New CurrencyRowChangeEvent(CType(e.Row,CurrencyRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Calling the base first means an exception thrown by a RowChanging handler stops the
        ''' typed event from firing and can cancel the change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent CurrencyRowChanging(Me, New CurrencyRowChangeEvent(CType(e.Row,CurrencyRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Raised after deletion, so the row passed in is already in the Deleted state and most of
        ''' its current values can no longer be read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent CurrencyRowDeleted(Me, New CurrencyRowChangeEvent(CType(e.Row,CurrencyRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Raised before deletion, while the row's values are still readable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent CurrencyRowDeleting(Me, New CurrencyRowChangeEvent(CType(e.Row,CurrencyRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Rows.Remove takes the row out of the table entirely instead of marking it Deleted, so no
        ''' deletion is left in the table's changes for a later database update. Use the row's
        ''' Delete method when the removal must reach the database.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveCurrencyRow(ByVal row As CurrencyRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Same schema description as the other tables' versions, differing only in the fixed
        ''' tableTypeName. It rebuilds the full dataset schema on each call.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As SQLServerDataSet = New SQLServerDataSet
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            ' The fixed table name lets the serializer tell which typed table class the diffgram
            ' payload belongs to.
            attribute2.FixedValue = "CurrencyDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class DonorsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' One cached column per Donors field, bound by name in InitVars after cloning or
        ''' deserialization. Each field backs the typed property of the same column below.
        ''' </summary>
        Private columnDonorID As Global.System.Data.DataColumn
        
        Private columnFirstName As Global.System.Data.DataColumn
        
        Private columnMiddleInitial As Global.System.Data.DataColumn
        
        Private columnLastName As Global.System.Data.DataColumn
        
        Private columndTitle As Global.System.Data.DataColumn
        
        Private columnSex As Global.System.Data.DataColumn
        
        Private columndType As Global.System.Data.DataColumn
        
        Private columnBirthDate As Global.System.Data.DataColumn
        
        Private columndMaritalStatus As Global.System.Data.DataColumn
        
        Private columnJobTitle As Global.System.Data.DataColumn
        
        Private columnCompany As Global.System.Data.DataColumn
        
        Private columnSSN As Global.System.Data.DataColumn
        
        Private columnPhoneHome As Global.System.Data.DataColumn
        
        Private columnPhoneWork As Global.System.Data.DataColumn
        
        Private columnPhoneMobile As Global.System.Data.DataColumn
        
        Private columnEmail As Global.System.Data.DataColumn
        
        Private columnAddress1 As Global.System.Data.DataColumn
        
        Private columnAddress2 As Global.System.Data.DataColumn
        
        Private columnBadAddress As Global.System.Data.DataColumn
        
        Private columnCity As Global.System.Data.DataColumn
        
        Private columnState As Global.System.Data.DataColumn
        
        Private columnZip As Global.System.Data.DataColumn
        
        Private columnCountry As Global.System.Data.DataColumn
        
        Private columnAddDate As Global.System.Data.DataColumn
        
        Private columnAddUser As Global.System.Data.DataColumn
        
        Private columnModifyDate As Global.System.Data.DataColumn
        
        Private columnModifyUser As Global.System.Data.DataColumn
        
        Private columnMisc As Global.System.Data.DataColumn
        
        Private columnActive As Global.System.Data.DataColumn
        
        Private columnupsize_ts As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Same construction sequence as Currency: set the table name, then build the columns
        ''' inside BeginInit and EndInit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Donors"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies table-level settings only, never columns or rows. As in the Currency version, the
        ''' source must belong to a DataSet for the comparisons to run.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' The base class restores schema and rows. InitVars then rebinds the column fields that
        ''' deserialization does not set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' The typed column properties from here to upsize_tsColumn return the cached fields
        ''' directly. They are Nothing until InitClass or InitVars has run.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DonorIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDonorID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirstName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MiddleInitialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMiddleInitial
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LastNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndTitle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SexColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSex
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BirthDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBirthDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dMaritalStatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndMaritalStatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JobTitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJobTitle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CompanyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCompany
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SSNColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSSN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PhoneHomeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhoneHome
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PhoneWorkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhoneWork
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PhoneMobileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhoneMobile
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEmail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Address1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Address2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddress2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BadAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBadAddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnState
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ZipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnZip
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CountryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCountry
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AddDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AddUserColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAddUser
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ModifyDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModifyDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ModifyUserColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModifyUser
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MiscColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMisc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ActiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActive
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property upsize_tsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnupsize_ts
            End Get
        End Property
        
        ''' <summary>
        ''' Hidden from designers. It mirrors Rows.Count.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' The cast to DonorsRow relies on every row in this table being created as a DonorsRow. An
        ''' index outside the row range throws from the Rows indexer.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As DonorsRow
            Get
                Return CType(Me.Rows(index),DonorsRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed counterparts of the base row events, passing the row as a DonorsRow.
        ''' </summary>
        Public Event DonorsRowChanging As DonorsRowChangeEventHandler
        
        Public Event DonorsRowChanged As DonorsRowChangeEventHandler
        
        Public Event DonorsRowDeleting As DonorsRowChangeEventHandler
        
        Public Event DonorsRowDeleted As DonorsRowChangeEventHandler
        
        ''' <summary>
        ''' The row must be detached and created by this table, for example from NewRow, or Rows.Add
        ''' rejects it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDonorsRow(ByVal row As DonorsRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Takes one argument per Donors column except DonorID, 29 in all, and returns the attached
        ''' row. Every parameter is a non-nullable value or a reference, so database nulls cannot be
        ''' passed for Short or Date columns through this overload.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDonorsRow(ByVal FirstName As String, ByVal MiddleInitial As String, ByVal LastName As String, ByVal dTitle As Short, ByVal Sex As Short, ByVal dType As Short, ByVal BirthDate As Date, ByVal dMaritalStatus As Short, ByVal JobTitle As String, ByVal Company As String, ByVal SSN As String, ByVal PhoneHome As String, ByVal PhoneWork As String, ByVal PhoneMobile As String, ByVal Email As String, ByVal Address1 As String, ByVal Address2 As String, ByVal BadAddress As Short, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Country As String, ByVal AddDate As Date, ByVal AddUser As Integer, ByVal ModifyDate As Date, ByVal ModifyUser As Integer, ByVal Misc As String, ByVal Active As Short, ByVal upsize_ts() As Byte) As DonorsRow
            Dim rowDonorsRow As DonorsRow = CType(Me.NewRow,DonorsRow)
            ' The array holds 30 entries matched to columns by position. A Nothing in any slot,
            ' such as the first one for DonorID, is skipped by the ItemArray setter, so that
            ' column keeps the default it received from NewRow. Reordering columns without
            ' updating this array would put values in the wrong columns or fail type conversion.
            Dim columnValuesArray() As Object = New Object() {Nothing, FirstName, MiddleInitial, LastName, dTitle, Sex, dType, BirthDate, dMaritalStatus, JobTitle, Company, SSN, PhoneHome, PhoneWork, PhoneMobile, Email, Address1, Address2, BadAddress, City, State, Zip, Country, AddDate, AddUser, ModifyDate, ModifyUser, Misc, Active, upsize_ts}
            rowDonorsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDonorsRow)
            Return rowDonorsRow
        End Function
        
        ''' <summary>
        ''' Rows.Find matches against the table's primary key and returns Nothing when no row has
        ''' the given DonorID. It throws MissingPrimaryKeyException if the table has no primary key.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByDonorID(ByVal DonorID As Integer) As DonorsRow
            Return CType(Me.Rows.Find(New Object() {DonorID}),DonorsRow)
        End Function
        
        ''' <summary>
        ''' Yields the rows as Object, in Rows order.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' The base clone copies the schema only, into a new DonorsDataTable built by
        ''' CreateInstance. InitVars then points the clone's fields at its own columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DonorsDataTable = CType(MyBase.Clone,DonorsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Called by the base class whenever it needs a new empty table, so that copies such as
        ''' clones keep this typed class.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DonorsDataTable
        End Function
        
    End Class
    
End Class
End Namespace
