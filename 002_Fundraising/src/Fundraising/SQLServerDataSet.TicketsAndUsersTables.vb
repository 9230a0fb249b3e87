' Strongly typed ADO.NET tables and rows for the Tickets, Users, Cmp and Currency data inside
' SQLServerDataSet. Each table builds its columns and key constraint in InitClass, and InitVars
' finds those columns again by name after cloning or deserialization. NewRowFromBuilder makes
' every row the table creates, whether through NewRow or a load, an instance of the matching typed
' row class, so the casts in the typed accessors and events hold. Rows keep a reference to their
' typed table and read or write values through its column properties. Getters for nullable columns
' turn the InvalidCastException that DBNull causes into a StrongTypingException, so callers test
' IsXNull first.
Option Strict Off
Option Explicit On

Namespace fundraising
Partial Public Class SQLServerDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TicketsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Rows.Find searches by the primary key, which the Constraint1 unique constraint in
        ''' InitClass sets to TicketID. If no row has that ID, Find returns Nothing and so does this
        ''' method, so callers must test the result before using it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByTicketID(ByVal TicketID As Integer) As TicketsRow
            Return CType(Me.Rows.Find(New Object() {TicketID}),TicketsRow)
        End Function
        
        ''' <summary>
        ''' Returns the live row enumerator of the Rows collection, so a For Each over the table
        ''' visits the same TicketsRow objects the table holds, in collection order, with no copy
        ''' taken.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' The base Clone copies the schema into an instance obtained from CreateInstance, so the
        ''' cast succeeds. InitVars then looks up the clone's own columns by name; without it the
        ''' typed column properties of the clone would not point at the columns the clone actually
        ''' holds.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TicketsDataTable = CType(MyBase.Clone,TicketsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' The base DataTable calls this whenever it needs an empty table of the same kind, as
        ''' Clone does. Returning the typed class is what keeps the cast in Clone valid.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TicketsDataTable
        End Function
        
        ''' <summary>
        ''' Looks up each column by name and stores it in its field. A name that is missing from
        ''' Columns gives Nothing, so any column renamed in InitClass must be renamed here too, or
        ''' its accessor will return Nothing after a clone.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnTicketID = MyBase.Columns("TicketID")
            Me.columnType = MyBase.Columns("Type")
            Me.columnaDate = MyBase.Columns("aDate")
            Me.columnTo = MyBase.Columns("To")
            Me.columnFrom = MyBase.Columns("From")
            Me.columnSubject = MyBase.Columns("Subject")
            Me.columnBody = MyBase.Columns("Body")
            Me.columnupsize_ts = MyBase.Columns("upsize_ts")
        End Sub
        
        ''' <summary>
        ''' Builds the schema for a new table. The order in which columns are added fixes their
        ''' positions, which any positional access such as ItemArray depends on.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnTicketID = New Global.System.Data.DataColumn("TicketID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTicketID)
            Me.columnType = New Global.System.Data.DataColumn("Type", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType)
            Me.columnaDate = New Global.System.Data.DataColumn("aDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnaDate)
            Me.columnTo = New Global.System.Data.DataColumn("To", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            ' These extended properties record that the row property for this column is named _To
            ' while the column itself keeps the name To. They travel with the column's metadata
            ' and do not change what the column stores.
            Me.columnTo.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "_To")
            Me.columnTo.ExtendedProperties.Add("Generator_UserColumnName", "To")
            MyBase.Columns.Add(Me.columnTo)
            Me.columnFrom = New Global.System.Data.DataColumn("From", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFrom)
            Me.columnSubject = New Global.System.Data.DataColumn("Subject", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSubject)
            Me.columnBody = New Global.System.Data.DataColumn("Body", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBody)
            Me.columnupsize_ts = New Global.System.Data.DataColumn("upsize_ts", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnupsize_ts)
            ' Passing True as the last argument makes this constraint the table's primary key, and
            ' FindByTicketID depends on that key.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnTicketID}, true))
            ' With AutoIncrement, the DataTable hands each new row the next counter value. The
            ' defaults are seed 0 and step 1, so the first row added to a table that has never
            ' held rows gets TicketID 0 and the next gets 1. ReadOnly then stops code from
            ' changing the ID once the row is in the table.
            Me.columnTicketID.AutoIncrement = true
            Me.columnTicketID.AllowDBNull = false
            Me.columnTicketID.ReadOnly = true
            Me.columnTicketID.Unique = true
            ' Assigning a string longer than MaxLength raises an exception, and the value is not
            ' stored. Subject allows 150 characters, and Body allows 1073741823 characters, which
            ' is 2^30 minus 1.
            Me.columnSubject.MaxLength = 150
            Me.columnBody.MaxLength = 1073741823
            ' Code can read this byte array from a row, but editing it on a row that is already in
            ' the table raises ReadOnlyException.
            Me.columnupsize_ts.ReadOnly = true
        End Sub
        
        ''' <summary>
        ''' NewRow goes through NewRowFromBuilder, so the cast cannot fail. The row it returns has
        ''' its default values and its next auto-increment ID, but it stays detached until it is
        ''' added to Rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTicketsRow() As TicketsRow
            Return CType(Me.NewRow,TicketsRow)
        End Function
        
        ''' <summary>
        ''' Every row the table creates comes through here, including rows filled from a data
        ''' source. That is why the casts to TicketsRow in this class and in the row events are
        ''' safe.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TicketsRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base class the row type to use when it builds row arrays, so arrays it returns
        ''' hold TicketsRow elements.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TicketsRow)
        End Function
        
        ''' <summary>
        ''' The base handler runs first, so untyped RowChanged subscribers see the change before the
        ''' typed TicketsRowChanged event is raised with the same row and action.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent TicketsRowChanged(Me, New TicketsRowChangeEvent(CType(e.Row,TicketsRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Raised before the change is committed. As with the base RowChanging event, an exception
        ''' thrown by a handler stops the change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent TicketsRowChanging(Me, New TicketsRowChangeEvent(CType(e.Row,TicketsRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Raised after a row is marked deleted. Reading that row's current column values at this
        ''' point fails, because a deleted row has no current version.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent TicketsRowDeleted(Me, New TicketsRowChangeEvent(CType(e.Row,TicketsRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Raised before deletion, after the base handlers run. A handler can still read the row's
        ''' values here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent TicketsRowDeleting(Me, New TicketsRowChangeEvent(CType(e.Row,TicketsRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Rows.Remove takes the row out of the collection at once instead of marking it Deleted. A
        ''' data adapter therefore has nothing to send back for it; row.Delete is the call that
        ''' records a deletion.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTicketsRow(ByVal row As TicketsRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Supplies the XML schema type that XmlSerializer asks for through
        ''' XmlSchemaProviderAttribute. The xs argument receives the whole dataset schema, and the
        ''' returned anonymous complex type describes this table as a wrapper around that content.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            ' A throwaway dataset is built on each call only to get its serializable schema and
            ' its Namespace for the fixed attribute below.
            Dim ds As SQLServerDataSet = New SQLServerDataSet
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue as MaxOccurs means unbounded. Together with MinOccurs 0, this
            ' allows any number of elements from the XML Schema namespace, including none.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MinOccurs 1, with MaxOccurs left at its default of 1, requires exactly one diffgram
            ' element after the schema elements. Lax processing validates it only where a matching
            ' declaration is known.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' Both attributes carry fixed values, the dataset namespace and the table class name,
            ' so a document is valid only if it names this dataset's namespace and this table
            ' type.
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "TicketsDataTable"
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
    Partial Public Class UsersDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' The column fields are filled by InitClass for a new table and by InitVars after a clone
        ''' or deserialization. The read-only column properties below return them unchanged.
        ''' </summary>
        Private columnUserID As Global.System.Data.DataColumn
        
        Private columnUsername As Global.System.Data.DataColumn
        
        Private columnPassword As Global.System.Data.DataColumn
        
        Private columnDetails As Global.System.Data.DataColumn
        
        Private columnUserType As Global.System.Data.DataColumn
        
        Private columnUserRights As Global.System.Data.DataColumn
        
        Private columnActive As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' The table name is set before InitClass. BeginInit and EndInit bracket the column and
        ''' constraint setup so the table finishes initializing as one step.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Users"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies settings from an existing table but adds no columns, so the caller must supply
        ''' the columns. Each setting is copied only when it differs from the owning dataset's
        ''' value, and matching settings keep following the dataset. The table passed in must belong
        ''' to a DataSet, or reading table.DataSet fails.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Cultures are compared by name. For example, "en-US" against "en-US" counts as equal,
            ' and no Locale is copied.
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
        ''' The base constructor restores columns and rows from the serialized data. InitVars then
        ''' rebinds the column fields; without it, every column property would return Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UserIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UsernameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUsername
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PasswordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPassword
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DetailsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDetails
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UserTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UserRightsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserRights
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ActiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActive
            End Get
        End Property
        
        ''' <summary>
        ''' Same value as Rows.Count. Browsable(False) keeps the property out of designer property
        ''' grids.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Index is zero-based in Rows order. An index outside 0 to Count minus 1 makes the Rows
        ''' indexer throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As UsersRow
            Get
                Return CType(Me.Rows(index),UsersRow)
            End Get
        End Property
        
        ''' <summary>
        ''' These typed events are raised by the OnRow overrides below, always after the matching
        ''' base DataTable event handlers.
        ''' </summary>
        Public Event UsersRowChanging As UsersRowChangeEventHandler
        
        Public Event UsersRowChanged As UsersRowChangeEventHandler
        
        Public Event UsersRowDeleting As UsersRowChangeEventHandler
        
        Public Event UsersRowDeleted As UsersRowChangeEventHandler
        
        ''' <summary>
        ''' The row must be a detached row made by this table, normally through NewUsersRow. A row
        ''' that already belongs to a table is rejected by Rows.Add.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddUsersRow(ByVal row As UsersRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' The ItemArray values follow the column order set in InitClass. Passing Nothing in the
        ''' first slot leaves UserID alone, so the auto-increment counter supplies it. On a table
        ''' that has never held rows, the first call gets UserID 0 and the second gets 1. A Username
        ''' over 50 characters, or any other string over its MaxLength, makes the assignment throw,
        ''' and no row is added.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddUsersRow(ByVal Username As String, ByVal Password As String, ByVal Details As String, ByVal UserType As Integer, ByVal UserRights As String, ByVal Active As Short) As UsersRow
            Dim rowUsersRow As UsersRow = CType(Me.NewRow,UsersRow)
            rowUsersRow.ItemArray = New Object() {Nothing, Username, Password, Details, UserType, UserRights, Active}
            Me.Rows.Add(rowUsersRow)
            Return rowUsersRow
        End Function
        
        ''' <summary>
        ''' Works like FindByTicketID, through the UserID primary key set by the Constraint1
        ''' constraint. It returns Nothing when no row has that ID.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByUserID(ByVal UserID As Integer) As UsersRow
            Return CType(Me.Rows.Find(New Object() {UserID}),UsersRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' The cast relies on CreateInstance returning a UsersDataTable. InitVars ties the clone's
        ''' fields to the clone's own columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As UsersDataTable = CType(MyBase.Clone,UsersDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New UsersDataTable
        End Function
        
        ''' <summary>
        ''' Looks columns up by name, so the names here must match those in InitClass exactly, or
        ''' the matching property returns Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnUserID = MyBase.Columns("UserID")
            Me.columnUsername = MyBase.Columns("Username")
            Me.columnPassword = MyBase.Columns("Password")
            Me.columnDetails = MyBase.Columns("Details")
            Me.columnUserType = MyBase.Columns("UserType")
            Me.columnUserRights = MyBase.Columns("UserRights")
            Me.columnActive = MyBase.Columns("Active")
        End Sub
        
        ''' <summary>
        ''' Builds the seven Users columns in the order that AddUsersRow's ItemArray assumes. Only
        ''' UserID has AllowDBNull set to False, so the other columns accept DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnUserID = New Global.System.Data.DataColumn("UserID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserID)
            Me.columnUsername = New Global.System.Data.DataColumn("Username", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUsername)
            Me.columnPassword = New Global.System.Data.DataColumn("Password", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassword)
            Me.columnDetails = New Global.System.Data.DataColumn("Details", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDetails)
            Me.columnUserType = New Global.System.Data.DataColumn("UserType", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserType)
            Me.columnUserRights = New Global.System.Data.DataColumn("UserRights", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserRights)
            Me.columnActive = New Global.System.Data.DataColumn("Active", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActive)
            ' True as the last argument makes UserID the primary key, which Rows.Find in
            ' FindByUserID needs.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnUserID}, true))
            Me.columnUserID.AutoIncrement = true
            Me.columnUserID.AllowDBNull = false
            Me.columnUserID.ReadOnly = true
            Me.columnUserID.Unique = true
            ' String lengths are checked on assignment: Username up to 50 characters, Password and
            ' Details up to 200, and UserRights up to 250.
            Me.columnUsername.MaxLength = 50
            Me.columnPassword.MaxLength = 200
            Me.columnDetails.MaxLength = 200
            Me.columnUserRights.MaxLength = 250
        End Sub
        
        ''' <summary>
        ''' The cast holds because NewRow creates rows through NewRowFromBuilder. The row stays
        ''' detached until AddUsersRow adds it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewUsersRow() As UsersRow
            Return CType(Me.NewRow,UsersRow)
        End Function
        
        ''' <summary>
        ''' This single construction point makes every row in the table, loaded or created, a
        ''' UsersRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New UsersRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(UsersRow)
        End Function
        
        ''' <summary>
        ''' The base handlers run before the typed event, in the same order as in the Tickets table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent UsersRowChanged(Me, New UsersRowChangeEvent(CType(e.Row,UsersRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' A handler that throws stops the pending change, because the base RowChanging
            ' contract applies to the typed event too.
            MyBase.OnRowChanging(e)
            RaiseEvent UsersRowChanging(Me, New UsersRowChangeEvent(CType(e.Row,UsersRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent UsersRowDeleted(Me, New UsersRowChangeEvent(CType(e.Row,UsersRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent UsersRowDeleting(Me, New UsersRowChangeEvent(CType(e.Row,UsersRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Removes the row from the collection outright, with no Deleted state recorded for later
        ''' update.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveUsersRow(ByVal row As UsersRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Same schema shape as the Tickets version. Only the fixed tableTypeName value differs,
        ''' and that value must match this class's name.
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
            attribute2.FixedValue = "UsersDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class CmpRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Holds the typed table so the properties reach its column objects directly. It is set
        ''' once, in the constructor.
        ''' </summary>
        Private tableCmp As CmpDataTable
        
        ''' <summary>
        ''' The base constructor attaches the row to its table, so Me.Table is ready for the cast to
        ''' CmpDataTable. Friend access leaves creation to table code such as NewRowFromBuilder.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCmp = CType(Me.Table,CmpDataTable)
        End Sub
        
        ''' <summary>
        ''' The getter has no DBNull handling and no IsCmpIDNull helper exists. A DBNull here
        ''' reaches the caller as the InvalidCastException from the cast.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CmpID() As Integer
            Get
                Return CType(Me(Me.tableCmp.CmpIDColumn),Integer)
            End Get
            Set
                Me(Me.tableCmp.CmpIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A DBNull stored in CmpName fails the cast to String. The catch turns that into a
        ''' StrongTypingException that names the column and keeps the original exception as its
        ''' inner exception. For example, a row loaded with a null CmpName has IsCmpNameNull True,
        ''' and reading this property throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CmpName() As String
            Get
                Try 
                    Return CType(Me(Me.tableCmp.CmpNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CmpName' in table 'Cmp' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCmp.CmpNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Text1() As String
            Get
                Try 
                    Return CType(Me(Me.tableCmp.Text1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Text1' in table 'Cmp' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCmp.Text1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Text2() As String
            Get
                Try 
                    Return CType(Me(Me.tableCmp.Text2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Text2' in table 'Cmp' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCmp.Text2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Active holds a Short. DBNull is handled in the same way as the string columns, so check
        ''' IsActiveNull before reading.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Active() As Short
            Get
                Try 
                    Return CType(Me(Me.tableCmp.ActiveColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Active' in table 'Cmp' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCmp.ActiveColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Call this before reading CmpName to avoid the StrongTypingException that the getter
        ''' throws for DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCmpNameNull() As Boolean
            Return Me.IsNull(Me.tableCmp.CmpNameColumn)
        End Function
        
        ''' <summary>
        ''' Convert.DBNull is DBNull.Value. After this call, IsCmpNameNull returns True and the
        ''' CmpName getter throws until a new value is set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCmpNameNull()
            Me(Me.tableCmp.CmpNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsText1Null() As Boolean
            Return Me.IsNull(Me.tableCmp.Text1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetText1Null()
            Me(Me.tableCmp.Text1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsText2Null() As Boolean
            Return Me.IsNull(Me.tableCmp.Text2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetText2Null()
            Me(Me.tableCmp.Text2Column) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' IsNull looks at the current value of the Active column, so a value set earlier with
        ''' SetActiveNull reads as null here.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsActiveNull() As Boolean
            Return Me.IsNull(Me.tableCmp.ActiveColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetActiveNull()
            Me(Me.tableCmp.ActiveColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class CurrencyRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Like CmpRow, the row keeps its typed table for column access. The cast requires that the
        ''' row was created by a CurrencyDataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCurrency = CType(Me.Table,CurrencyDataTable)
        End Sub
        
        ''' <summary>
        ''' The getter has no DBNull handling, so a DBNull CurrencyID raises the cast's
        ''' InvalidCastException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurrencyID() As Integer
            Get
                Return CType(Me(Me.tableCurrency.CurrencyIDColumn),Integer)
            End Get
            Set
                Me(Me.tableCurrency.CurrencyIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A DBNull CurrencyName is reported as a StrongTypingException that wraps the cast
        ''' failure.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurrencyName() As String
            Get
                Try 
                    Return CType(Me(Me.tableCurrency.CurrencyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CurrencyName' in table 'Currency' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCurrency.CurrencyNameColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
End Namespace
