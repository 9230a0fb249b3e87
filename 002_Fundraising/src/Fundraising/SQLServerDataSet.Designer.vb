Namespace fundraising
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("SQLServerDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class SQLServerDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableCmp As CmpDataTable

    Private tableCurrency As CurrencyDataTable

    Private tableDonors As DonorsDataTable

    Private tableLetters As LettersDataTable

    Private tableMail As MailDataTable

    Private tablePayments As PaymentsDataTable

    Private tablePledges As PledgesDataTable

    Private tableTickets As TicketsDataTable

    Private tableUsers As UsersDataTable

    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()

        MyBase.New()

        Me.BeginInit()
        Me.InitClass()
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)

        MyBase.New(info, context, False)

        If (Me.IsBinarySerialized(info, context) = True) Then

            Me.InitVars(False)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return

        End If

        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)

        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then

            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Cmp")) Is Nothing) Then
                MyBase.Tables.Add(New CmpDataTable(ds.Tables("Cmp")))
            End If
            If (Not (ds.Tables("Currency")) Is Nothing) Then
                MyBase.Tables.Add(New CurrencyDataTable(ds.Tables("Currency")))
            End If
            If (Not (ds.Tables("Donors")) Is Nothing) Then
                MyBase.Tables.Add(New DonorsDataTable(ds.Tables("Donors")))
            End If
            If (Not (ds.Tables("Letters")) Is Nothing) Then
                MyBase.Tables.Add(New LettersDataTable(ds.Tables("Letters")))
            End If
            If (Not (ds.Tables("Mail")) Is Nothing) Then
                MyBase.Tables.Add(New MailDataTable(ds.Tables("Mail")))
            End If
            If (Not (ds.Tables("Payments")) Is Nothing) Then
                MyBase.Tables.Add(New PaymentsDataTable(ds.Tables("Payments")))
            End If
            If (Not (ds.Tables("Pledges")) Is Nothing) Then
                MyBase.Tables.Add(New PledgesDataTable(ds.Tables("Pledges")))
            End If
            If (Not (ds.Tables("Tickets")) Is Nothing) Then
                MyBase.Tables.Add(New TicketsDataTable(ds.Tables("Tickets")))
            End If
            If (Not (ds.Tables("Users")) Is Nothing) Then
                MyBase.Tables.Add(New UsersDataTable(ds.Tables("Users")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()

        Else

            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))

        End If

        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler

        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Cmp() As CmpDataTable
        Get
            Return Me.tableCmp
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Currency() As CurrencyDataTable
        Get
            Return Me.tableCurrency
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Donors() As DonorsDataTable
        Get
            Return Me.tableDonors
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Letters() As LettersDataTable
        Get
            Return Me.tableLetters
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Mail() As MailDataTable
        Get
            Return Me.tableMail
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Payments() As PaymentsDataTable
        Get
            Return Me.tablePayments
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Pledges() As PledgesDataTable
        Get
            Return Me.tablePledges
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Tickets() As TicketsDataTable
        Get
            Return Me.tableTickets
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Users() As UsersDataTable
        Get
            Return Me.tableUsers
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.BrowsableAttribute(True), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As Global.System.Data.SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()

        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As Global.System.Data.DataSet

        Dim cln As SQLServerDataSet = CType(MyBase.Clone, SQLServerDataSet)
        cln.InitVars()
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeTables() As Boolean

        Return False

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean

        Return False

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)

        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then

            Me.Reset()
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Cmp")) Is Nothing) Then
                MyBase.Tables.Add(New CmpDataTable(ds.Tables("Cmp")))
            End If
            If (Not (ds.Tables("Currency")) Is Nothing) Then
                MyBase.Tables.Add(New CurrencyDataTable(ds.Tables("Currency")))
            End If
            If (Not (ds.Tables("Donors")) Is Nothing) Then
                MyBase.Tables.Add(New DonorsDataTable(ds.Tables("Donors")))
            End If
            If (Not (ds.Tables("Letters")) Is Nothing) Then
                MyBase.Tables.Add(New LettersDataTable(ds.Tables("Letters")))
            End If
            If (Not (ds.Tables("Mail")) Is Nothing) Then
                MyBase.Tables.Add(New MailDataTable(ds.Tables("Mail")))
            End If
            If (Not (ds.Tables("Payments")) Is Nothing) Then
                MyBase.Tables.Add(New PaymentsDataTable(ds.Tables("Payments")))
            End If
            If (Not (ds.Tables("Pledges")) Is Nothing) Then
                MyBase.Tables.Add(New PledgesDataTable(ds.Tables("Pledges")))
            End If
            If (Not (ds.Tables("Tickets")) Is Nothing) Then
                MyBase.Tables.Add(New TicketsDataTable(ds.Tables("Tickets")))
            End If
            If (Not (ds.Tables("Users")) Is Nothing) Then
                MyBase.Tables.Add(New UsersDataTable(ds.Tables("Users")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()

        Else

            Me.ReadXml(reader)
            Me.InitVars()

        End If

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema

        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars()
        Me.InitVars(True)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)

        Me.tableCmp = CType(MyBase.Tables("Cmp"), CmpDataTable)
        If (initTable = True) Then

            If (Not (Me.tableCmp) Is Nothing) Then

                Me.tableCmp.InitVars()

            End If

        End If
        Me.tableCurrency = CType(MyBase.Tables("Currency"), CurrencyDataTable)
        If (initTable = True) Then

            If (Not (Me.tableCurrency) Is Nothing) Then

                Me.tableCurrency.InitVars()

            End If

        End If
        Me.tableDonors = CType(MyBase.Tables("Donors"), DonorsDataTable)
        If (initTable = True) Then

            If (Not (Me.tableDonors) Is Nothing) Then

                Me.tableDonors.InitVars()

            End If

        End If
        Me.tableLetters = CType(MyBase.Tables("Letters"), LettersDataTable)
        If (initTable = True) Then

            If (Not (Me.tableLetters) Is Nothing) Then

                Me.tableLetters.InitVars()

            End If

        End If
        Me.tableMail = CType(MyBase.Tables("Mail"), MailDataTable)
        If (initTable = True) Then

            If (Not (Me.tableMail) Is Nothing) Then

                Me.tableMail.InitVars()

            End If

        End If
        Me.tablePayments = CType(MyBase.Tables("Payments"), PaymentsDataTable)
        If (initTable = True) Then

            If (Not (Me.tablePayments) Is Nothing) Then

                Me.tablePayments.InitVars()

            End If

        End If
        Me.tablePledges = CType(MyBase.Tables("Pledges"), PledgesDataTable)
        If (initTable = True) Then

            If (Not (Me.tablePledges) Is Nothing) Then

                Me.tablePledges.InitVars()

            End If

        End If
        Me.tableTickets = CType(MyBase.Tables("Tickets"), TicketsDataTable)
        If (initTable = True) Then

            If (Not (Me.tableTickets) Is Nothing) Then

                Me.tableTickets.InitVars()

            End If

        End If
        Me.tableUsers = CType(MyBase.Tables("Users"), UsersDataTable)
        If (initTable = True) Then

            If (Not (Me.tableUsers) Is Nothing) Then

                Me.tableUsers.InitVars()

            End If

        End If

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()

        Me.DataSetName = "SQLServerDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/SQLServerDataSet.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

        Me.tableCmp = New CmpDataTable()
        MyBase.Tables.Add(Me.tableCmp)
        Me.tableCurrency = New CurrencyDataTable()
        MyBase.Tables.Add(Me.tableCurrency)
        Me.tableDonors = New DonorsDataTable()
        MyBase.Tables.Add(Me.tableDonors)
        Me.tableLetters = New LettersDataTable()
        MyBase.Tables.Add(Me.tableLetters)
        Me.tableMail = New MailDataTable()
        MyBase.Tables.Add(Me.tableMail)
        Me.tablePayments = New PaymentsDataTable()
        MyBase.Tables.Add(Me.tablePayments)
        Me.tablePledges = New PledgesDataTable()
        MyBase.Tables.Add(Me.tablePledges)
        Me.tableTickets = New TicketsDataTable()
        MyBase.Tables.Add(Me.tableTickets)
        Me.tableUsers = New UsersDataTable()
        MyBase.Tables.Add(Me.tableUsers)

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeCmp() As Boolean

        Return False

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeCurrency() As Boolean

        Return False

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeDonors() As Boolean

        Return False

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeLetters() As Boolean

        Return False

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeMail() As Boolean

        Return False

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializePayments() As Boolean

        Return False

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializePledges() As Boolean

        Return False

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeTickets() As Boolean

        Return False

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeUsers() As Boolean

        Return False

    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then

            Me.InitVars()

        End If

    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType

        Dim ds As SQLServerDataSet = New SQLServerDataSet()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type

    End Function

    <Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class CmpDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnCmpID As Global.System.Data.DataColumn

        Private columnCmpName As Global.System.Data.DataColumn

        Private columnText1 As Global.System.Data.DataColumn

        Private columnText2 As Global.System.Data.DataColumn

        Private columnActive As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()

            MyBase.New()
            Me.TableName = "Cmp"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)

            MyBase.New()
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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)

            MyBase.New(info, context)
            Me.InitVars()

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property CmpIDColumn() As Global.System.Data.DataColumn

            Get

                Return Me.columnCmpID

            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property CmpNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCmpName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Text1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnText1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Text2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnText2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property ActiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnActive
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As CmpRow
            Get
                Return CType(Me.Rows(index), CmpRow)
            End Get
        End Property

        Public Event CmpRowChanging As CmpRowChangeEventHandler

        Public Event CmpRowChanged As CmpRowChangeEventHandler

        Public Event CmpRowDeleting As CmpRowChangeEventHandler

        Public Event CmpRowDeleted As CmpRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddCmpRow(ByVal row As CmpRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddCmpRow(ByVal CmpName As String, ByVal Text1 As String, ByVal Text2 As String, ByVal Active As Short) As CmpRow

            Dim rowCmpRow As CmpRow = CType(Me.NewRow, CmpRow)
            rowCmpRow.ItemArray = New Object() {Nothing, CmpName, Text1, Text2, Active}
            Me.Rows.Add(rowCmpRow)
            Return rowCmpRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function FindByCmpID(ByVal CmpID As Integer) As CmpRow

            Return CType(Me.Rows.Find(New Object() {CmpID}), CmpRow)

        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator

            Return Me.Rows.GetEnumerator

        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable

            Dim cln As CmpDataTable = CType(MyBase.Clone, CmpDataTable)
            cln.InitVars()
            Return cln

        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable

            Return New CmpDataTable()

        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()

            Me.columnCmpID = MyBase.Columns("CmpID")
            Me.columnCmpName = MyBase.Columns("CmpName")
            Me.columnText1 = MyBase.Columns("Text1")
            Me.columnText2 = MyBase.Columns("Text2")
            Me.columnActive = MyBase.Columns("Active")

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()

            Me.columnCmpID = New Global.System.Data.DataColumn("CmpID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCmpID)
            Me.columnCmpName = New Global.System.Data.DataColumn("CmpName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCmpName)
            Me.columnText1 = New Global.System.Data.DataColumn("Text1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnText1)
            Me.columnText2 = New Global.System.Data.DataColumn("Text2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnText2)
            Me.columnActive = New Global.System.Data.DataColumn("Active", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActive)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnCmpID}, True))
            Me.columnCmpID.AutoIncrement = True
            Me.columnCmpID.AllowDBNull = False
            Me.columnCmpID.ReadOnly = True
            Me.columnCmpID.Unique = True
            Me.columnCmpName.MaxLength = 100
            Me.columnText1.MaxLength = 200
            Me.columnText2.MaxLength = 200

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewCmpRow() As CmpRow

            Return CType(Me.NewRow, CmpRow)

        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CmpRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type

            Return GetType(CmpRow)

        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)

            If (Not (Me.CmpRowChangedEvent) Is Nothing) Then

                RaiseEvent CmpRowChanged(Me, New CmpRowChangeEvent(CType(e.Row, CmpRow), e.Action))

            End If

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)

            If (Not (Me.CmpRowChangingEvent) Is Nothing) Then

                RaiseEvent CmpRowChanging(Me, New CmpRowChangeEvent(CType(e.Row, CmpRow), e.Action))

            End If

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)

            MyBase.OnRowDeleted(e)
            If (Not (Me.CmpRowDeletedEvent) Is Nothing) Then

                RaiseEvent CmpRowDeleted(Me, New CmpRowChangeEvent(CType(e.Row, CmpRow), e.Action))

            End If

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)

            If (Not (Me.CmpRowDeletingEvent) Is Nothing) Then

                RaiseEvent CmpRowDeleting(Me, New CmpRowChangeEvent(CType(e.Row, CmpRow), e.Action))

            End If

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveCmpRow(ByVal row As CmpRow)
            Me.Rows.Remove(row)
        End Sub

    End Class

End Class
End Namespace
