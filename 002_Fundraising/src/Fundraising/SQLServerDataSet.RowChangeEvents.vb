Namespace fundraising
Partial Public Class SQLServerDataSet
    
    ''' <summary>
    ''' Handlers of this shape receive the object raising the change as sender and a
    ''' CmpRowChangeEvent that carries both the changed row and the kind of change.
    ''' </summary>
    Public Delegate Sub CmpRowChangeEventHandler(ByVal sender As Object, ByVal e As CmpRowChangeEvent)
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class CmpRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Only the constructor sets this field, so Row returns exactly what was passed in. No null
        ''' check is made, so a Nothing row stays Nothing.
        ''' </summary>
        Private eventRow As CmpRow
        
        ''' <summary>
        ''' Holds a System.Data.DataRowAction value such as Add, Change or Delete. It is stored as
        ''' given, so a combined flag value passes through unchanged.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' MyBase.New sets up the EventArgs base first. Both arguments are then stored without any
        ''' validation.
        ''' </summary>
        Public Sub New(ByVal row As CmpRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        ''' <summary>
        ''' The property is read-only, so every handler of one raise sees the same row and none can
        ''' swap it for the others.
        ''' </summary>
        Public ReadOnly Property Row() As CmpRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Handlers branch on this value to tell an added row from a changed or deleted one.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Follows the same shape as the Cmp handler but is typed for CurrencyRow, so handlers need no
    ''' cast.
    ''' </summary>
    Public Delegate Sub CurrencyRowChangeEventHandler(ByVal sender As Object, ByVal e As CurrencyRowChangeEvent)
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class CurrencyRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Written once in the constructor and read back unchanged by Row.
        ''' </summary>
        Private eventRow As CurrencyRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Stores both arguments as given, with no null or range check.
        ''' </summary>
        Public Sub New(ByVal row As CurrencyRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As CurrencyRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Reports the DataRowAction that was passed to the constructor.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for DonorsRow changes. The args class below fixes the row and the action when it is
    ''' built.
    ''' </summary>
    Public Delegate Sub DonorsRowChangeEventHandler(ByVal sender As Object, ByVal e As DonorsRowChangeEvent)
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class DonorsRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Set only by the constructor, so handlers cannot redirect it to another donor row.
        ''' </summary>
        Private eventRow As DonorsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Uses the same two-field capture as the other row event classes, and keeps a Nothing row
        ''' as Nothing.
        ''' </summary>
        Public Sub New(ByVal row As DonorsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As DonorsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Read-only copy of the action given at construction.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for LettersRow changes, typed so handlers receive a LettersRowChangeEvent directly.
    ''' </summary>
    Public Delegate Sub LettersRowChangeEventHandler(ByVal sender As Object, ByVal e As LettersRowChangeEvent)
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class LettersRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As LettersRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Stores the row and action untouched. Nothing here checks that the action fits the row's
        ''' state.
        ''' </summary>
        Public Sub New(ByVal row As LettersRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As LettersRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the stored DataRowAction unchanged.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for MailRow changes, with the same sender-plus-args shape as the other row events.
    ''' </summary>
    Public Delegate Sub MailRowChangeEventHandler(ByVal sender As Object, ByVal e As MailRowChangeEvent)
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class MailRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As MailRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Keeps the MailRow and action exactly as received.
        ''' </summary>
        Public Sub New(ByVal row As MailRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As MailRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for PaymentsRow changes.
    ''' </summary>
    Public Delegate Sub PaymentsRowChangeEventHandler(ByVal sender As Object, ByVal e As PaymentsRowChangeEvent)
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class PaymentsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As PaymentsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Captures the PaymentsRow and action once. No member changes them afterwards.
        ''' </summary>
        Public Sub New(ByVal row As PaymentsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As PaymentsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for PledgesRow changes.
    ''' </summary>
    Public Delegate Sub PledgesRowChangeEventHandler(ByVal sender As Object, ByVal e As PledgesRowChangeEvent)
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class PledgesRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As PledgesRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Captures the PledgesRow and action as given, with no validation.
        ''' </summary>
        Public Sub New(ByVal row As PledgesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As PledgesRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for TicketsRow changes.
    ''' </summary>
    Public Delegate Sub TicketsRowChangeEventHandler(ByVal sender As Object, ByVal e As TicketsRowChangeEvent)
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class TicketsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As TicketsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Captures the TicketsRow and action once, for read-only access through Row and Action.
        ''' </summary>
        Public Sub New(ByVal row As TicketsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As TicketsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delegate for UsersRow changes.
    ''' </summary>
    Public Delegate Sub UsersRowChangeEventHandler(ByVal sender As Object, ByVal e As UsersRowChangeEvent)
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Public Class UsersRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As UsersRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Captures the UsersRow and action as given. A Nothing row is stored unchanged.
        ''' </summary>
        Public Sub New(ByVal row As UsersRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        Public ReadOnly Property Row() As UsersRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the action stored by the constructor.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
End Namespace
