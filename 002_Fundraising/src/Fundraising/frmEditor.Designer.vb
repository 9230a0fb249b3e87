Namespace fundraising
Partial Class frmEditor
    Inherits System.Windows.Forms.Form

    'Form cleans up the component list on dispose.
    Protected Overloads Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.Container

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblDetails As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lvVarValues As System.Windows.Forms.ListView
    Friend WithEvents lvVarTypes As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvLetters As System.Windows.Forms.ListView
    Friend WithEvents cmbFilterType As System.Windows.Forms.ComboBox
    Friend WithEvents txtFilterName As System.Windows.Forms.TextBox
    Private WithEvents bBackground As System.Windows.Forms.Button
    Private WithEvents bForeground As System.Windows.Forms.Button
    Private WithEvents bEditHTML As System.Windows.Forms.Button
    Private WithEvents bViewHtml As System.Windows.Forms.Button
    Private WithEvents bStyle As System.Windows.Forms.Button
    Private WithEvents listHeadings As System.Windows.Forms.ComboBox
    Private WithEvents bHeading As System.Windows.Forms.Button
    Private WithEvents bInsertHtml As System.Windows.Forms.Button
    Private WithEvents bPaste As System.Windows.Forms.Button
    Private WithEvents bFormatted As System.Windows.Forms.Button
    Private WithEvents bNormal As System.Windows.Forms.Button
    Private WithEvents bScript As System.Windows.Forms.Button
    Private WithEvents htmlEditorControl As Microsoft.ConsultingServices.HtmlEditor.HtmlEditorControl

    Private Sub InitializeComponent()
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Donor")
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Campaign")
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Donation")
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Pledge")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditor))
        Me.bEditHTML = New System.Windows.Forms.Button
        Me.bBackground = New System.Windows.Forms.Button
        Me.bForeground = New System.Windows.Forms.Button
        Me.bViewHtml = New System.Windows.Forms.Button
        Me.bStyle = New System.Windows.Forms.Button
        Me.listHeadings = New System.Windows.Forms.ComboBox
        Me.bHeading = New System.Windows.Forms.Button
        Me.bInsertHtml = New System.Windows.Forms.Button
        Me.bPaste = New System.Windows.Forms.Button
        Me.bFormatted = New System.Windows.Forms.Button
        Me.bNormal = New System.Windows.Forms.Button
        Me.bScript = New System.Windows.Forms.Button
        Me.htmlEditorControl = New Microsoft.ConsultingServices.HtmlEditor.HtmlEditorControl
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.cmbType = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lvLetters = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbFilterType = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtFilterName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.lvVarTypes = New System.Windows.Forms.ListView
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.lvVarValues = New System.Windows.Forms.ListView
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblDetails = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'bEditHTML
        '
        Me.bEditHTML.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bEditHTML.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bEditHTML.Location = New System.Drawing.Point(88, 32)
        Me.bEditHTML.Name = "bEditHTML"
        Me.bEditHTML.Size = New System.Drawing.Size(72, 23)
        Me.bEditHTML.TabIndex = 3
        Me.bEditHTML.Text = "Edit HTML"
        '
        'bBackground
        '
        Me.bBackground.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bBackground.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bBackground.Location = New System.Drawing.Point(168, 8)
        Me.bBackground.Name = "bBackground"
        Me.bBackground.Size = New System.Drawing.Size(72, 23)
        Me.bBackground.TabIndex = 4
        Me.bBackground.Text = "Background"
        '
        'bForeground
        '
        Me.bForeground.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bForeground.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bForeground.Location = New System.Drawing.Point(168, 32)
        Me.bForeground.Name = "bForeground"
        Me.bForeground.Size = New System.Drawing.Size(72, 23)
        Me.bForeground.TabIndex = 5
        Me.bForeground.Text = "Foreground"
        '
        'bViewHtml
        '
        Me.bViewHtml.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bViewHtml.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bViewHtml.Location = New System.Drawing.Point(88, 56)
        Me.bViewHtml.Name = "bViewHtml"
        Me.bViewHtml.Size = New System.Drawing.Size(72, 23)
        Me.bViewHtml.TabIndex = 7
        Me.bViewHtml.Text = "View Html"
        '
        'bStyle
        '
        Me.bStyle.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bStyle.Location = New System.Drawing.Point(8, 8)
        Me.bStyle.Name = "bStyle"
        Me.bStyle.Size = New System.Drawing.Size(72, 23)
        Me.bStyle.TabIndex = 8
        Me.bStyle.Text = "StyleSheet"
        '
        'listHeadings
        '
        Me.listHeadings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.listHeadings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listHeadings.Items.AddRange(New Object() {"H1", "H2", "H3", "H4", "H5"})
        Me.listHeadings.Location = New System.Drawing.Point(248, 8)
        Me.listHeadings.MaxDropDownItems = 5
        Me.listHeadings.Name = "listHeadings"
        Me.listHeadings.Size = New System.Drawing.Size(72, 21)
        Me.listHeadings.TabIndex = 14
        '
        'bHeading
        '
        Me.bHeading.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bHeading.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bHeading.Location = New System.Drawing.Point(248, 32)
        Me.bHeading.Name = "bHeading"
        Me.bHeading.Size = New System.Drawing.Size(72, 23)
        Me.bHeading.TabIndex = 15
        Me.bHeading.Text = "Set Heading"
        '
        'bInsertHtml
        '
        Me.bInsertHtml.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bInsertHtml.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bInsertHtml.Location = New System.Drawing.Point(88, 8)
        Me.bInsertHtml.Name = "bInsertHtml"
        Me.bInsertHtml.Size = New System.Drawing.Size(72, 23)
        Me.bInsertHtml.TabIndex = 16
        Me.bInsertHtml.Text = "Insert Html"
        '
        'bPaste
        '
        Me.bPaste.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bPaste.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bPaste.Location = New System.Drawing.Point(8, 56)
        Me.bPaste.Name = "bPaste"
        Me.bPaste.Size = New System.Drawing.Size(72, 23)
        Me.bPaste.TabIndex = 19
        Me.bPaste.Text = "Insert Text"
        '
        'bFormatted
        '
        Me.bFormatted.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bFormatted.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bFormatted.Location = New System.Drawing.Point(248, 56)
        Me.bFormatted.Name = "bFormatted"
        Me.bFormatted.Size = New System.Drawing.Size(72, 23)
        Me.bFormatted.TabIndex = 20
        Me.bFormatted.Text = "Formatted"
        '
        'bNormal
        '
        Me.bNormal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bNormal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bNormal.Location = New System.Drawing.Point(168, 56)
        Me.bNormal.Name = "bNormal"
        Me.bNormal.Size = New System.Drawing.Size(72, 23)
        Me.bNormal.TabIndex = 21
        Me.bNormal.Text = "Normal"
        '
        'bScript
        '
        Me.bScript.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.bScript.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bScript.Location = New System.Drawing.Point(8, 32)
        Me.bScript.Name = "bScript"
        Me.bScript.Size = New System.Drawing.Size(72, 23)
        Me.bScript.TabIndex = 22
        Me.bScript.Text = "ScriptBlock"
        '
        'htmlEditorControl
        '
        Me.htmlEditorControl.InnerText = Nothing
        Me.htmlEditorControl.Location = New System.Drawing.Point(8, 168)
        Me.htmlEditorControl.Name = "htmlEditorControl"
        Me.htmlEditorControl.NavigateAction = Microsoft.ConsultingServices.HtmlEditor.NavigateActionOption.AllowNavigation
        Me.htmlEditorControl.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.htmlEditorControl.ScrollBars = Microsoft.ConsultingServices.HtmlEditor.DisplayScrollBarOption.Autoscroll
        Me.htmlEditorControl.Size = New System.Drawing.Size(680, 224)
        Me.htmlEditorControl.TabIndex = 26
        Me.htmlEditorControl.ToolbarDock = System.Windows.Forms.DockStyle.Top
        Me.htmlEditorControl.ToolbarVisible = True
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(376, 400)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(56, 23)
        Me.Button5.TabIndex = 346
        Me.Button5.Text = "Cancel"
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(440, 400)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(56, 23)
        Me.Button4.TabIndex = 345
        Me.Button4.Text = "Delete"
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(504, 400)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(56, 23)
        Me.Button3.TabIndex = 344
        Me.Button3.Text = "Update"
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(568, 400)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(56, 23)
        Me.Button2.TabIndex = 342
        Me.Button2.Text = "Add"
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(632, 400)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(56, 23)
        Me.Button1.TabIndex = 343
        Me.Button1.Text = "Close"
        '
        'cmbType
        '
        Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbType.Items.AddRange(New Object() {"Thank You", "Advertise", "Pledge Reminder", "Pledge Overdue", "Receipt", "Other"})
        Me.cmbType.Location = New System.Drawing.Point(200, 8)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(112, 21)
        Me.cmbType.TabIndex = 536
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(167, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 16)
        Me.Label8.TabIndex = 535
        Me.Label8.Text = "Type"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtName.Location = New System.Drawing.Point(48, 8)
        Me.txtName.MaxLength = 100
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(112, 21)
        Me.txtName.TabIndex = 534
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 16)
        Me.Label1.TabIndex = 533
        Me.Label1.Text = "Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lvLetters
        '
        Me.lvLetters.AllowColumnReorder = True
        Me.lvLetters.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lvLetters.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvLetters.FullRowSelect = True
        Me.lvLetters.GridLines = True
        Me.lvLetters.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvLetters.Location = New System.Drawing.Point(8, 72)
        Me.lvLetters.MultiSelect = False
        Me.lvLetters.Name = "lvLetters"
        Me.lvLetters.Size = New System.Drawing.Size(344, 88)
        Me.lvLetters.TabIndex = 537
        Me.lvLetters.UseCompatibleStateImageBehavior = False
        Me.lvLetters.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 110
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Type"
        Me.ColumnHeader2.Width = 95
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Description"
        Me.ColumnHeader3.Width = 112
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbFilterType)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtFilterName)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(344, 32)
        Me.GroupBox1.TabIndex = 538
        Me.GroupBox1.TabStop = False
        '
        'cmbFilterType
        '
        Me.cmbFilterType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFilterType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFilterType.Items.AddRange(New Object() {"All", "Thank You", "Advertise", "Pledge Reminder", "Pledge Overdue", "Receipt", "Other"})
        Me.cmbFilterType.Location = New System.Drawing.Point(240, 8)
        Me.cmbFilterType.Name = "cmbFilterType"
        Me.cmbFilterType.Size = New System.Drawing.Size(96, 21)
        Me.cmbFilterType.TabIndex = 538
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(208, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 16)
        Me.Label2.TabIndex = 537
        Me.Label2.Text = "Type"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 16)
        Me.Label4.TabIndex = 508
        Me.Label4.Text = "Filter:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtFilterName
        '
        Me.txtFilterName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFilterName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFilterName.Location = New System.Drawing.Point(80, 8)
        Me.txtFilterName.MaxLength = 25
        Me.txtFilterName.Name = "txtFilterName"
        Me.txtFilterName.Size = New System.Drawing.Size(120, 21)
        Me.txtFilterName.TabIndex = 506
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(48, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 16)
        Me.Label3.TabIndex = 467
        Me.Label3.Text = "Name"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(360, 48)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(336, 112)
        Me.TabControl1.TabIndex = 539
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.txtDescription)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.txtName)
        Me.TabPage1.Controls.Add(Me.cmbType)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(328, 86)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 16)
        Me.Label5.TabIndex = 537
        Me.Label5.Text = "Description"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'txtDescription
        '
        Me.txtDescription.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDescription.Location = New System.Drawing.Point(80, 40)
        Me.txtDescription.MaxLength = 250
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(232, 40)
        Me.txtDescription.TabIndex = 538
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.bStyle)
        Me.TabPage2.Controls.Add(Me.bScript)
        Me.TabPage2.Controls.Add(Me.bInsertHtml)
        Me.TabPage2.Controls.Add(Me.bPaste)
        Me.TabPage2.Controls.Add(Me.bEditHTML)
        Me.TabPage2.Controls.Add(Me.bViewHtml)
        Me.TabPage2.Controls.Add(Me.bBackground)
        Me.TabPage2.Controls.Add(Me.bForeground)
        Me.TabPage2.Controls.Add(Me.bHeading)
        Me.TabPage2.Controls.Add(Me.listHeadings)
        Me.TabPage2.Controls.Add(Me.bFormatted)
        Me.TabPage2.Controls.Add(Me.bNormal)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(328, 86)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Functions"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.lvVarTypes)
        Me.TabPage3.Controls.Add(Me.lvVarValues)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(328, 86)
        Me.TabPage3.TabIndex = 3
        Me.TabPage3.Text = "Variables"
        '
        'lvVarTypes
        '
        Me.lvVarTypes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4})
        Me.lvVarTypes.FullRowSelect = True
        Me.lvVarTypes.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvVarTypes.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4})
        Me.lvVarTypes.Location = New System.Drawing.Point(8, 8)
        Me.lvVarTypes.MultiSelect = False
        Me.lvVarTypes.Name = "lvVarTypes"
        Me.lvVarTypes.Size = New System.Drawing.Size(94, 72)
        Me.lvVarTypes.TabIndex = 1
        Me.lvVarTypes.UseCompatibleStateImageBehavior = False
        Me.lvVarTypes.View = System.Windows.Forms.View.Details
        '
        'lvVarValues
        '
        Me.lvVarValues.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5})
        Me.lvVarValues.FullRowSelect = True
        Me.lvVarValues.GridLines = True
        Me.lvVarValues.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvVarValues.Location = New System.Drawing.Point(108, 8)
        Me.lvVarValues.MultiSelect = False
        Me.lvVarValues.Name = "lvVarValues"
        Me.lvVarValues.Size = New System.Drawing.Size(212, 72)
        Me.lvVarValues.TabIndex = 2
        Me.lvVarValues.UseCompatibleStateImageBehavior = False
        Me.lvVarValues.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Width = 188
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.lblDetails)
        Me.Panel1.Controls.Add(Me.lblTitle)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(704, 40)
        Me.Panel1.TabIndex = 540
        '
        'lblDetails
        '
        Me.lblDetails.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetails.Location = New System.Drawing.Point(168, 8)
        Me.lblDetails.Name = "lblDetails"
        Me.lblDetails.Size = New System.Drawing.Size(376, 25)
        Me.lblDetails.TabIndex = 237
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(144, 24)
        Me.lblTitle.TabIndex = 99
        Me.lblTitle.Text = "Letter Editor"
        '
        'frmEditor
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(704, 427)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lvLetters)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.htmlEditorControl)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmEditor"
        Me.Text = "Letter Editor"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
