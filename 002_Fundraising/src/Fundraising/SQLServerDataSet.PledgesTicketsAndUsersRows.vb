' Typed row wrappers for the Pledges, Tickets and Users tables of SQLServerDataSet. Each row class
' keeps a reference to its owning typed table and reads or writes the untyped DataRow indexer
' through that table's column objects. The table reference is set by a cast in the constructor,
' and every accessor depends on that cast having succeeded. Getters for columns that may hold
' DBNull turn a failed CType into a StrongTypingException. The paired IsXNull and SetXNull methods
' let callers test for and store DBNull without going through the typed property, so callers
' should test with IsXNull before reading such a property.
Option Strict Off
Option Explicit On

Namespace fundraising
Partial Public Class SQLServerDataSet
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Row type for Pledges. Properties look up cells by DataColumn object rather than by name, so
    ''' no string matching happens per access and each property stays tied to the column that
    ''' PledgesDataTable exposes. PledgeID is the one column read without a DBNull guard. Each other
    ''' column has a guarded getter and an Is...Null / Set...Null pair.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class PledgesRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Assigned once in the constructor and never reassigned. Every accessor below dereferences
        ''' it to find its DataColumn.
        ''' </summary>
        Private tablePledges As PledgesDataTable
        
        ''' <summary>
        ''' DebuggerNonUserCode makes the debugger step over this constructor, and over each member
        ''' marked the same way, when Just My Code is on. Inspect values from the calling code
        ''' instead.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            ' A DataRowBuilder is only supplied by DataTable when it creates a row, so instances
            ' come from the owning table (for example through NewRow), not from a direct New call.
            ' Friend access also keeps construction inside the assembly.
            MyBase.New(rb)
            ' The base constructor has already attached the row to its table, so Me.Table is
            ' available here. If that table were not a PledgesDataTable, CType would throw
            ' InvalidCastException and no row would be built.
            Me.tablePledges = CType(Me.Table,PledgesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PledgeID() As Integer
            Get
                ' Unlike the getters below, this one has no Try. A DBNull here reaches the caller
                ' as a plain InvalidCastException, not a StrongTypingException. On a deleted row,
                ' reading through the indexer throws DeletedRowInaccessibleException, and so do
                ' all the getters in this file.
                Return CType(Me(Me.tablePledges.PledgeIDColumn),Integer)
            End Get
            Set
                ' Assignment goes through the DataRow indexer. The indexer converts the value to
                ' the column's DataType and raises the table's ColumnChanging and ColumnChanged
                ' events. It can throw if the column is read-only or a constraint on the table
                ' fails.
                Me(Me.tablePledges.PledgeIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idCmp() As Integer
            Get
                ' For an empty cell the indexer returns DBNull.Value. CType(DBNull.Value, Integer)
                ' throws InvalidCastException, which the Catch below rewraps as
                ' StrongTypingException with the column and table named and the original kept as
                ' InnerException.
                Try 
                    Return CType(Me(Me.tablePledges.idCmpColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'idCmp' in table 'Pledges' is DBNull.", e)
                End Try
            End Get
            Set
                ' Storing a concrete value clears the null state. After idCmp = 5, IsidCmpNull
                ' returns False and the getter returns 5.
                Me(Me.tablePledges.idCmpColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idDonor() As Integer
            Get
                Try 
                    ' Example: if idDonor holds DBNull on a newly added row, IsidDonorNull() is
                    ' True and reading idDonor throws StrongTypingException. Code that can meet
                    ' such rows should test first.
                    Return CType(Me(Me.tablePledges.idDonorColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'idDonor' in table 'Pledges' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePledges.idDonorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _Date() As Date
            Get
                Try 
                    ' The property is _Date but the column object is DateColumn. Its null helpers,
                    ' Is_DateNull and Set_DateNull, follow the property name, while the exception
                    ' text uses the column name 'Date'. CType to Date unboxes a stored DateTime
                    ' and fails on DBNull like the numeric columns.
                    Return CType(Me(Me.tablePledges.DateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Date' in table 'Pledges' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePledges.DateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Value() As Double
            Get
                Try 
                    ' The property is read as Double. If the column's DataType is Double, an
                    ' Integer 250 assigned through the setter is stored after conversion by the
                    ' indexer and reads back as 250.0.
                    Return CType(Me(Me.tablePledges.ValueColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Value' in table 'Pledges' is DBNull.", e)
                End Try
            End Get
            Set
                ' Inside this Set, value is the implicit setter parameter, not the property Value.
                ' Visual Basic names are case-insensitive, and the parameter, being in the nearer
                ' scope, shadows the property.
                Me(Me.tablePledges.ValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idCurrency() As Integer
            Get
                Try 
                    ' The getter never substitutes a default such as 0 for DBNull. A stored 0 and
                    ' an empty cell can be told apart only through IsidCurrencyNull.
                    Return CType(Me(Me.tablePledges.idCurrencyColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'idCurrency' in table 'Pledges' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePledges.idCurrencyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Payments() As Integer
            Get
                Try 
                    ' CType from Object uses the Visual Basic conversion routines. A boxed Decimal
                    ' 2.5 would become 2 by banker's rounding, and the cast fails only for values
                    ' those routines reject, DBNull among them. An out-of-range value raises
                    ' OverflowException, which this Catch does not intercept.
                    Return CType(Me(Me.tablePledges.PaymentsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Payments' in table 'Pledges' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePledges.PaymentsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property idPayment() As Integer
            Get
                Try 
                    ' Same guarded Integer read as idCurrency. Each column's null state is
                    ' separate, so idPayment can be DBNull while Payments holds a number.
                    Return CType(Me(Me.tablePledges.idPaymentColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'idPayment' in table 'Pledges' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePledges.idPaymentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Status() As Short
            Get
                Try 
                    ' Status is read as Short. If the stored value lies outside -32768..32767, for
                    ' example 40000, the conversion throws OverflowException rather than
                    ' InvalidCastException, so it passes the Catch unchanged.
                    Return CType(Me(Me.tablePledges.StatusColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Status' in table 'Pledges' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePledges.StatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Frequency() As Short
            Get
                Try 
                    ' Frequency is read as Short and FrequencyCustom as Integer. Nothing here
                    ' links them: setting one leaves the other's value and null state as they
                    ' were.
                    Return CType(Me(Me.tablePledges.FrequencyColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Frequency' in table 'Pledges' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePledges.FrequencyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FrequencyCustom() As Integer
            Get
                Try 
                    ' A DBNull in FrequencyCustom surfaces as StrongTypingException naming
                    ' 'FrequencyCustom'. Callers that treat the column as optional should use
                    ' IsFrequencyCustomNull first.
                    Return CType(Me(Me.tablePledges.FrequencyCustomColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FrequencyCustom' in table 'Pledges' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePledges.FrequencyCustomColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReminderSend() As Short
            Get
                Try 
                    ' ReminderSend, ReminderID and ReminderDays are independent columns in this
                    ' class. Writing one never changes the others, so any consistency between them
                    ' has to be kept by the caller.
                    Return CType(Me(Me.tablePledges.ReminderSendColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReminderSend' in table 'Pledges' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePledges.ReminderSendColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReminderID() As Integer
            Get
                Try 
                    ' The getter only converts the stored value. Any link to other rows through
                    ' this ID is not enforced by this property.
                    Return CType(Me(Me.tablePledges.ReminderIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReminderID' in table 'Pledges' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePledges.ReminderIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReminderDays() As Integer
            Get
                Try 
                    ' Read as Integer with the same DBNull guard. Arithmetic on the result needs a
                    ' prior IsReminderDaysNull check, or the read itself throws before any
                    ' calculation runs.
                    Return CType(Me(Me.tablePledges.ReminderDaysColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReminderDays' in table 'Pledges' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePledges.ReminderDaysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OverdueSend() As Short
            Get
                Try 
                    ' The Overdue columns mirror the Reminder columns: a Short, an Integer ID and
                    ' an Integer day count, each with its own null helpers.
                    Return CType(Me(Me.tablePledges.OverdueSendColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OverdueSend' in table 'Pledges' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePledges.OverdueSendColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OverdueID() As Integer
            Get
                Try 
                    ' Same pattern as ReminderID: a guarded Integer read, with
                    ' StrongTypingException for an empty cell.
                    Return CType(Me(Me.tablePledges.OverdueIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OverdueID' in table 'Pledges' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePledges.OverdueIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OverdueDays() As Integer
            Get
                Try 
                    ' A value outside the Integer range in a wider column type would raise
                    ' OverflowException from CType, not the StrongTypingException below.
                    Return CType(Me(Me.tablePledges.OverdueDaysColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OverdueDays' in table 'Pledges' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePledges.OverdueDaysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property upsize_ts() As Byte()
            Get
                Try 
                    ' CType to Byte() performs no conversion. It succeeds only when the cell
                    ' already holds a byte array, so DBNull or any other stored type lands in the
                    ' Catch.
                    Return CType(Me(Me.tablePledges.upsize_tsColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'upsize_ts' in table 'Pledges' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePledges.upsize_tsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidCmpNull() As Boolean
            ' IsNull compares the row's current value with DBNull and involves no cast. It returns
            ' a Boolean for an empty cell instead of throwing, which makes it the way to probe
            ' before reading idCmp.
            Return Me.IsNull(Me.tablePledges.idCmpColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidCmpNull()
            ' Convert.DBNull is DBNull.Value. If the table marks this column AllowDBNull = False,
            ' the indexer or a later EndEdit raises NoNullAllowedException instead of keeping the
            ' null.
            Me(Me.tablePledges.idCmpColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidDonorNull() As Boolean
            ' Returns True for DBNull only. A stored 0 gives False.
            Return Me.IsNull(Me.tablePledges.idDonorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidDonorNull()
            Me(Me.tablePledges.idDonorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_DateNull() As Boolean
            ' Named after the _Date property, although it tests DateColumn.
            Return Me.IsNull(Me.tablePledges.DateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_DateNull()
            Me(Me.tablePledges.DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsValueNull() As Boolean
            ' Check before reading Value, whose getter throws on DBNull rather than returning 0.0.
            Return Me.IsNull(Me.tablePledges.ValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetValueNull()
            ' After this call IsValueNull returns True and the Value getter throws until a number
            ' is assigned again.
            Me(Me.tablePledges.ValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidCurrencyNull() As Boolean
            Return Me.IsNull(Me.tablePledges.idCurrencyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidCurrencyNull()
            Me(Me.tablePledges.idCurrencyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPaymentsNull() As Boolean
            Return Me.IsNull(Me.tablePledges.PaymentsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPaymentsNull()
            Me(Me.tablePledges.PaymentsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidPaymentNull() As Boolean
            ' The guard for idPayment. The idPayment getter and setter never call it themselves.
            Return Me.IsNull(Me.tablePledges.idPaymentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidPaymentNull()
            Me(Me.tablePledges.idPaymentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStatusNull() As Boolean
            ' Status and the other Short columns are tested the same way; the helper does not
            ' depend on the column's type.
            Return Me.IsNull(Me.tablePledges.StatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStatusNull()
            Me(Me.tablePledges.StatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFrequencyNull() As Boolean
            Return Me.IsNull(Me.tablePledges.FrequencyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFrequencyNull()
            ' Clears only Frequency. FrequencyCustom keeps its current value.
            Me(Me.tablePledges.FrequencyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFrequencyCustomNull() As Boolean
            Return Me.IsNull(Me.tablePledges.FrequencyCustomColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFrequencyCustomNull()
            Me(Me.tablePledges.FrequencyCustomColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReminderSendNull() As Boolean
            Return Me.IsNull(Me.tablePledges.ReminderSendColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReminderSendNull()
            Me(Me.tablePledges.ReminderSendColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReminderIDNull() As Boolean
            Return Me.IsNull(Me.tablePledges.ReminderIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReminderIDNull()
            Me(Me.tablePledges.ReminderIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReminderDaysNull() As Boolean
            Return Me.IsNull(Me.tablePledges.ReminderDaysColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReminderDaysNull()
            ' Setting ReminderDays to DBNull leaves ReminderSend and ReminderID as they were.
            Me(Me.tablePledges.ReminderDaysColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOverdueSendNull() As Boolean
            Return Me.IsNull(Me.tablePledges.OverdueSendColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOverdueSendNull()
            Me(Me.tablePledges.OverdueSendColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOverdueIDNull() As Boolean
            Return Me.IsNull(Me.tablePledges.OverdueIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOverdueIDNull()
            Me(Me.tablePledges.OverdueIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOverdueDaysNull() As Boolean
            Return Me.IsNull(Me.tablePledges.OverdueDaysColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOverdueDaysNull()
            Me(Me.tablePledges.OverdueDaysColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isupsize_tsNull() As Boolean
            ' Lets callers check upsize_ts before the Byte() getter, which throws on an empty
            ' cell.
            Return Me.IsNull(Me.tablePledges.upsize_tsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setupsize_tsNull()
            ' Stores DBNull in the Byte() column. Assigning Nothing through the upsize_ts setter
            ' instead would be handled by the DataRow indexer's own rules, not by this method.
            Me(Me.tablePledges.upsize_tsColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TicketsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Row type for Tickets, built and used like PledgesRow: a typed table reference set in the
        ''' constructor, an unguarded TicketID, and guarded getters with null helpers for every
        ''' other column.
        ''' </summary>
        Private tableTickets As TicketsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' If the row's table is not a TicketsDataTable, the cast throws and the row is not
            ' created.
            Me.tableTickets = CType(Me.Table,TicketsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TicketID() As Integer
            Get
                ' No DBNull guard: an empty TicketID cell reaches callers as InvalidCastException.
                Return CType(Me(Me.tableTickets.TicketIDColumn),Integer)
            End Get
            Set
                Me(Me.tableTickets.TicketIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Type() As Short
            Get
                Try 
                    ' Type is read as Short, so a stored value outside the Short range raises
                    ' OverflowException, which passes the Catch.
                    Return CType(Me(Me.tableTickets.TypeColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Type' in table 'Tickets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTickets.TypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property aDate() As Date
            Get
                Try 
                    ' The property is aDate and reads aDateColumn. An empty cell gives
                    ' StrongTypingException naming 'aDate'.
                    Return CType(Me(Me.tableTickets.aDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'aDate' in table 'Tickets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTickets.aDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _To() As Integer
            Get
                Try 
                    ' The property is _To while the column object is ToColumn and the message says
                    ' 'To'. Its helpers are Is_ToNull and Set_ToNull.
                    Return CType(Me(Me.tableTickets.ToColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'To' in table 'Tickets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTickets.ToColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property From() As Integer
            Get
                Try 
                    ' From and _To are separate Integer columns, each with its own null state and
                    ' helper pair.
                    Return CType(Me(Me.tableTickets.FromColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'From' in table 'Tickets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTickets.FromColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Subject() As String
            Get
                Try 
                    ' CType to String uses the Visual Basic string conversion. It turns a stored
                    ' number into its text but rejects DBNull with InvalidCastException, which is
                    ' rewrapped below.
                    Return CType(Me(Me.tableTickets.SubjectColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Subject' in table 'Tickets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTickets.SubjectColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Body() As String
            Get
                Try 
                    ' Body follows the same String rule as Subject. An empty string is a real
                    ' value, and IsBodyNull returns False for it.
                    Return CType(Me(Me.tableTickets.BodyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Body' in table 'Tickets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTickets.BodyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property upsize_ts() As Byte()
            Get
                Try 
                    ' As in PledgesRow, this succeeds only when the cell already holds a byte
                    ' array.
                    Return CType(Me(Me.tableTickets.upsize_tsColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'upsize_ts' in table 'Tickets' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTickets.upsize_tsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTypeNull() As Boolean
            ' The way to test Type without triggering the getter's exception.
            Return Me.IsNull(Me.tableTickets.TypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTypeNull()
            Me(Me.tableTickets.TypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsaDateNull() As Boolean
            Return Me.IsNull(Me.tableTickets.aDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetaDateNull()
            ' Stores DBNull in aDateColumn. If the column disallows nulls, the DataRow machinery
            ' raises NoNullAllowedException.
            Me(Me.tableTickets.aDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_ToNull() As Boolean
            ' Named after the _To property, but tests ToColumn.
            Return Me.IsNull(Me.tableTickets.ToColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_ToNull()
            Me(Me.tableTickets.ToColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFromNull() As Boolean
            Return Me.IsNull(Me.tableTickets.FromColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFromNull()
            Me(Me.tableTickets.FromColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSubjectNull() As Boolean
            ' Distinguishes a missing Subject (True) from an empty string (False).
            Return Me.IsNull(Me.tableTickets.SubjectColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSubjectNull()
            Me(Me.tableTickets.SubjectColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBodyNull() As Boolean
            Return Me.IsNull(Me.tableTickets.BodyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBodyNull()
            ' After this call, reading Body throws until a new string is assigned.
            Me(Me.tableTickets.BodyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isupsize_tsNull() As Boolean
            ' Tests the Tickets upsize_ts column. It shares only its name with the Pledges helper.
            Return Me.IsNull(Me.tableTickets.upsize_tsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setupsize_tsNull()
            Me(Me.tableTickets.upsize_tsColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class UsersRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Row type for Users. Every column except UserID has a getter that rewraps a DBNull cast
        ''' failure as StrongTypingException. The class declares no Is...Null or Set...Null pairs,
        ''' so callers test these columns with the inherited DataRow.IsNull before reading.
        ''' </summary>
        Private tableUsers As UsersDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' If the row's table is not a UsersDataTable, CType throws here and the row is not
            ' created.
            Me.tableUsers = CType(Me.Table,UsersDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserID() As Integer
            Get
                ' Unguarded like PledgeID and TicketID: a DBNull UserID surfaces as
                ' InvalidCastException.
                Return CType(Me(Me.tableUsers.UserIDColumn),Integer)
            End Get
            Set
                Me(Me.tableUsers.UserIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Username() As String
            Get
                Try 
                    ' An empty Username cell throws StrongTypingException. Test with the inherited
                    ' IsNull before reading.
                    Return CType(Me(Me.tableUsers.UsernameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Username' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.UsernameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Password() As String
            Get
                Try 
                    ' Password is read back exactly as stored, through the same String conversion
                    ' as the other text columns.
                    Return CType(Me(Me.tableUsers.PasswordColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Password' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.PasswordColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Details() As String
            Get
                Try 
                    ' Same String handling as Username: DBNull throws, an empty string is returned
                    ' as is.
                    Return CType(Me(Me.tableUsers.DetailsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Details' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.DetailsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserType() As Integer
            Get
                Try 
                    ' UserType is read as Integer. A stored value the Visual Basic conversion
                    ' rejects, DBNull included, becomes StrongTypingException.
                    Return CType(Me(Me.tableUsers.UserTypeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserType' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.UserTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserRights() As String
            Get
                Try 
                    ' UserRights is returned as raw text. This property does no parsing or
                    ' validation of its content.
                    Return CType(Me(Me.tableUsers.UserRightsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserRights' in table 'Users' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableUsers.UserRightsColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
End Namespace
