Namespace fundraising
Partial Public Class frmDatabaseBackup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents grpDetails As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents opt4 As System.Windows.Forms.RadioButton
    Friend WithEvents opt3 As System.Windows.Forms.RadioButton
    Friend WithEvents opt2 As System.Windows.Forms.RadioButton
    Friend WithEvents opt1 As System.Windows.Forms.RadioButton
    Friend WithEvents opt5 As System.Windows.Forms.RadioButton
    Friend WithEvents txtDays As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblLastBackupDate As System.Windows.Forms.Label
    Friend WithEvents lblBackupInterval As System.Windows.Forms.Label
    Friend WithEvents lblDetails As System.Windows.Forms.Label
    Friend WithEvents sFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdBackup As System.Windows.Forms.Button
    Friend WithEvents cmdRestore As System.Windows.Forms.Button
    Friend WithEvents oFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblDetailsDays As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDatabaseBackup))
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblDetails = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.cmdBackup = New System.Windows.Forms.Button
        Me.grpDetails = New System.Windows.Forms.GroupBox
        Me.lblDetailsDays = New System.Windows.Forms.Label
        Me.lblBackupInterval = New System.Windows.Forms.Label
        Me.lblLastBackupDate = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtDays = New System.Windows.Forms.TextBox
        Me.opt5 = New System.Windows.Forms.RadioButton
        Me.opt4 = New System.Windows.Forms.RadioButton
        Me.opt3 = New System.Windows.Forms.RadioButton
        Me.opt2 = New System.Windows.Forms.RadioButton
        Me.opt1 = New System.Windows.Forms.RadioButton
        Me.sFile = New System.Windows.Forms.SaveFileDialog
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmdRestore = New System.Windows.Forms.Button
        Me.oFile = New System.Windows.Forms.OpenFileDialog
        Me.Panel1.SuspendLayout()
        Me.grpDetails.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(240, 200)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(64, 24)
        Me.cmdCancel.TabIndex = 147
        Me.cmdCancel.Text = "Close"
        '
        'cmdOK
        '
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.Location = New System.Drawing.Point(312, 200)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(64, 24)
        Me.cmdOK.TabIndex = 146
        Me.cmdOK.Text = "OK"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.lblDetails)
        Me.Panel1.Controls.Add(Me.lblTitle)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(386, 40)
        Me.Panel1.TabIndex = 143
        '
        'lblDetails
        '
        Me.lblDetails.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetails.Location = New System.Drawing.Point(248, 8)
        Me.lblDetails.Name = "lblDetails"
        Me.lblDetails.Size = New System.Drawing.Size(136, 24)
        Me.lblDetails.TabIndex = 104
        Me.lblDetails.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(16, 8)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(224, 32)
        Me.lblTitle.TabIndex = 99
        Me.lblTitle.Text = "Backup Management"
        '
        'cmdBackup
        '
        Me.cmdBackup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdBackup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBackup.Location = New System.Drawing.Point(104, 200)
        Me.cmdBackup.Name = "cmdBackup"
        Me.cmdBackup.Size = New System.Drawing.Size(80, 24)
        Me.cmdBackup.TabIndex = 149
        Me.cmdBackup.Text = "Backup"
        '
        'grpDetails
        '
        Me.grpDetails.Controls.Add(Me.lblDetailsDays)
        Me.grpDetails.Controls.Add(Me.lblBackupInterval)
        Me.grpDetails.Controls.Add(Me.lblLastBackupDate)
        Me.grpDetails.Controls.Add(Me.Label1)
        Me.grpDetails.Controls.Add(Me.Label9)
        Me.grpDetails.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpDetails.Location = New System.Drawing.Point(192, 48)
        Me.grpDetails.Name = "grpDetails"
        Me.grpDetails.Size = New System.Drawing.Size(184, 80)
        Me.grpDetails.TabIndex = 150
        Me.grpDetails.TabStop = False
        Me.grpDetails.Text = "Details"
        '
        'lblDetailsDays
        '
        Me.lblDetailsDays.BackColor = System.Drawing.SystemColors.Control
        Me.lblDetailsDays.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetailsDays.Location = New System.Drawing.Point(144, 48)
        Me.lblDetailsDays.Name = "lblDetailsDays"
        Me.lblDetailsDays.Size = New System.Drawing.Size(32, 16)
        Me.lblDetailsDays.TabIndex = 137
        Me.lblDetailsDays.Text = "days!"
        Me.lblDetailsDays.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBackupInterval
        '
        Me.lblBackupInterval.BackColor = System.Drawing.SystemColors.Control
        Me.lblBackupInterval.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBackupInterval.Location = New System.Drawing.Point(112, 48)
        Me.lblBackupInterval.Name = "lblBackupInterval"
        Me.lblBackupInterval.Size = New System.Drawing.Size(56, 16)
        Me.lblBackupInterval.TabIndex = 136
        Me.lblBackupInterval.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLastBackupDate
        '
        Me.lblLastBackupDate.BackColor = System.Drawing.SystemColors.Control
        Me.lblLastBackupDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastBackupDate.Location = New System.Drawing.Point(112, 20)
        Me.lblLastBackupDate.Name = "lblLastBackupDate"
        Me.lblLastBackupDate.Size = New System.Drawing.Size(64, 16)
        Me.lblLastBackupDate.TabIndex = 135
        Me.lblLastBackupDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 134
        Me.Label1.Text = "Backup Interval:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(16, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 16)
        Me.Label9.TabIndex = 132
        Me.Label9.Text = "Last Backup Date:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtDays)
        Me.GroupBox1.Controls.Add(Me.opt5)
        Me.GroupBox1.Controls.Add(Me.opt4)
        Me.GroupBox1.Controls.Add(Me.opt3)
        Me.GroupBox1.Controls.Add(Me.opt2)
        Me.GroupBox1.Controls.Add(Me.opt1)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(16, 48)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(168, 144)
        Me.GroupBox1.TabIndex = 153
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Frequency"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(128, 116)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 16)
        Me.Label4.TabIndex = 159
        Me.Label4.Text = "days"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDays
        '
        Me.txtDays.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDays.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDays.Location = New System.Drawing.Point(80, 114)
        Me.txtDays.MaxLength = 3
        Me.txtDays.Name = "txtDays"
        Me.txtDays.Size = New System.Drawing.Size(40, 21)
        Me.txtDays.TabIndex = 158
        Me.txtDays.Text = ""
        '
        'opt5
        '
        Me.opt5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.opt5.Location = New System.Drawing.Point(16, 116)
        Me.opt5.Name = "opt5"
        Me.opt5.Size = New System.Drawing.Size(72, 16)
        Me.opt5.TabIndex = 157
        Me.opt5.Text = "Custom"
        '
        'opt4
        '
        Me.opt4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.opt4.Location = New System.Drawing.Point(16, 92)
        Me.opt4.Name = "opt4"
        Me.opt4.Size = New System.Drawing.Size(120, 16)
        Me.opt4.TabIndex = 156
        Me.opt4.Text = "Monthly"
        '
        'opt3
        '
        Me.opt3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.opt3.Location = New System.Drawing.Point(16, 68)
        Me.opt3.Name = "opt3"
        Me.opt3.Size = New System.Drawing.Size(120, 16)
        Me.opt3.TabIndex = 155
        Me.opt3.Text = "Every other week"
        '
        'opt2
        '
        Me.opt2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.opt2.Location = New System.Drawing.Point(16, 44)
        Me.opt2.Name = "opt2"
        Me.opt2.Size = New System.Drawing.Size(120, 16)
        Me.opt2.TabIndex = 154
        Me.opt2.Text = "Weekly"
        '
        'opt1
        '
        Me.opt1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.opt1.Location = New System.Drawing.Point(16, 20)
        Me.opt1.Name = "opt1"
        Me.opt1.Size = New System.Drawing.Size(120, 16)
        Me.opt1.TabIndex = 153
        Me.opt1.Text = "Daily"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(192, 136)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(184, 56)
        Me.GroupBox2.TabIndex = 154
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Warning - Not Recommened"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(168, 32)
        Me.Label5.TabIndex = 161
        Me.Label5.Text = "Setting custom value to 0 days will disable database backup"
        '
        'cmdRestore
        '
        Me.cmdRestore.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmdRestore.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRestore.Location = New System.Drawing.Point(16, 200)
        Me.cmdRestore.Name = "cmdRestore"
        Me.cmdRestore.Size = New System.Drawing.Size(80, 24)
        Me.cmdRestore.TabIndex = 155
        Me.cmdRestore.Text = "Restore"
        '
        'frmDatabaseBackup
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(386, 237)
        Me.Controls.Add(Me.cmdRestore)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpDetails)
        Me.Controls.Add(Me.cmdBackup)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmDatabaseBackup"
        Me.Text = "Backup Management"
        Me.Panel1.ResumeLayout(False)
        Me.grpDetails.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
