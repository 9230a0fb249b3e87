Namespace fundraising
Partial Public Class frmDonorDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every control here is declared WithEvents so that procedures can attach to it with a Handles
    ''' clause. Assigning a different control to one of these fields moves those handlers to the new
    ''' control, and assigning Nothing detaches them. The fields are Friend, so any code in the same
    ''' assembly can reach them. Renaming or removing one breaks those references and every Handles
    ''' clause that names it.
    ''' </summary>
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdDeleteCreditCard As System.Windows.Forms.Button
    Friend WithEvents cmdNewCreditCard As System.Windows.Forms.Button
    ''' <summary>
    ''' A ListView shows ColumnHeader captions only when its View property is Details, so the
    ''' headers declared for a list stay hidden in the icon, list and tile views.
    ''' </summary>
    Friend WithEvents lvChecks As System.Windows.Forms.ListView
    ''' <summary>
    ''' Each header is its own field, so code can change a column by name: setting Width to -1 sizes
    ''' the column to its longest item, and -2 sizes it to its header text.
    ''' </summary>
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    ''' <summary>
    ''' Like lvChecks, this list shows the headers declared after it only in Details view.
    ''' </summary>
    Friend WithEvents lvCreditCards As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' The order of these declarations does not decide the order of the columns. A ListView draws
    ''' its columns in the order they sit in its Columns collection, so declaring ColumnHeader22
    ''' before ColumnHeader21 says nothing about which one appears first.
    ''' </summary>
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader25 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' A Button raises Click both when the user presses it and when code calls PerformClick, so a
    ''' handler bound through Handles runs in both cases.
    ''' </summary>
    Friend WithEvents cmdDeleteCheck As System.Windows.Forms.Button
    Friend WithEvents cmdNewCheck As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader26 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader27 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader28 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader29 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents ListView3 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader30 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader31 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader32 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader33 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader34 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' CheckedChanged fires whenever Checked changes, including when code assigns it. A handler
    ''' bound here therefore also runs when the form sets the box while loading.
    ''' </summary>
    Friend WithEvents chkShowActiveChecks As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowActiveCC As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Being declared out of numeric sequence does not change its position, for the same reason as
    ''' the headers above.
    ''' </summary>
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdAddPledge As System.Windows.Forms.Button
    Friend WithEvents cmdAddDonation As System.Windows.Forms.Button
    Friend WithEvents Label34 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextChanged fires on every keystroke and on every assignment to Text, so a handler bound
    ''' here must allow for partly typed values.
    ''' </summary>
    Friend WithEvents txtNickname As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A TabPage shows only while it is in a TabControl's TabPages collection. Its tab header is
    ''' not hidden by Visible, so the way to hide a tab is to remove the page from that collection.
    ''' </summary>
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents cmdDeleteCommunication As System.Windows.Forms.Button
    Friend WithEvents cmdNewCommunication As System.Windows.Forms.Button
    ''' <summary>
    ''' The list paired with cmdNewCommunication and cmdDeleteCommunication. Its four headers show
    ''' only in Details view.
    ''' </summary>
    Friend WithEvents lvCommunications As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader35 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader36 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader37 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader38 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents cmdDeleteOccasion As System.Windows.Forms.Button
    Friend WithEvents cmdNewOccasion As System.Windows.Forms.Button
    Friend WithEvents lvOccasions As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader39 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader40 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader41 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader42 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Like the other buttons here, a Click handler for it can bind through a Handles clause on
    ''' this field.
    ''' </summary>
    Friend WithEvents cmdSetOccasions As System.Windows.Forms.Button
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents cmdSetRelations As System.Windows.Forms.Button
    ''' <summary>
    ''' This is the last control field in this part of the class. Other parts of frmDonorDetails may
    ''' declare more.
    ''' </summary>
    Friend WithEvents cmdDeleteRelation As System.Windows.Forms.Button
End Class
End Namespace
