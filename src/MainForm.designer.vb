Partial Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MainForm))
        Me.gbConnection = New System.Windows.Forms.GroupBox
        Me.tbConnString = New System.Windows.Forms.TextBox
        Me.btConnect = New System.Windows.Forms.Button
        Me.cbRecent = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lbDSN = New System.Windows.Forms.Label
        Me.lbUsername = New System.Windows.Forms.Label
        Me.tbUsername = New System.Windows.Forms.TextBox
        Me.lbPassword = New System.Windows.Forms.Label
        Me.tbPassword = New System.Windows.Forms.TextBox
        Me.pnConnection = New System.Windows.Forms.Panel
        Me.btDisconnect = New System.Windows.Forms.Button
        Me.gbRecentOpt = New System.Windows.Forms.GroupBox
        Me.tbNumSaved = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.ckSavePassword = New System.Windows.Forms.CheckBox
        Me.lbConnInfo = New System.Windows.Forms.Label
        Me.pnControl = New System.Windows.Forms.Panel
        Me.pnLine = New System.Windows.Forms.Panel
        Me.tbWhere = New System.Windows.Forms.TextBox
        Me.lbWhere = New System.Windows.Forms.Label
        Me.btRefresh = New System.Windows.Forms.Button
        Me.btHelp = New System.Windows.Forms.Button
        Me.btLicense = New System.Windows.Forms.Button
        Me.pnSeparator2 = New System.Windows.Forms.Panel
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnInfo = New System.Windows.Forms.Panel
        Me.btWizard = New System.Windows.Forms.Button
        Me.gbConnection.SuspendLayout()
        Me.pnConnection.SuspendLayout()
        Me.gbRecentOpt.SuspendLayout()
        Me.pnControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbConnection
        '
        Me.gbConnection.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbConnection.BackColor = System.Drawing.SystemColors.Control
        Me.gbConnection.Controls.Add(Me.tbConnString)
        Me.gbConnection.Controls.Add(Me.btConnect)
        Me.gbConnection.Controls.Add(Me.cbRecent)
        Me.gbConnection.Controls.Add(Me.Label2)
        Me.gbConnection.Controls.Add(Me.lbDSN)
        Me.gbConnection.Controls.Add(Me.lbUsername)
        Me.gbConnection.Controls.Add(Me.tbUsername)
        Me.gbConnection.Controls.Add(Me.lbPassword)
        Me.gbConnection.Controls.Add(Me.tbPassword)
        Me.gbConnection.Location = New System.Drawing.Point(8, 8)
        Me.gbConnection.Name = "gbConnection"
        Me.gbConnection.Size = New System.Drawing.Size(920, 88)
        Me.gbConnection.TabIndex = 4
        Me.gbConnection.TabStop = False
        Me.gbConnection.Text = "Oracle Connection"
        '
        'tbConnString
        '
        Me.tbConnString.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbConnString.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbConnString.Location = New System.Drawing.Point(552, 56)
        Me.tbConnString.Name = "tbConnString"
        Me.tbConnString.Size = New System.Drawing.Size(224, 20)
        Me.tbConnString.TabIndex = 3
        Me.tbConnString.Text = ""
        '
        'btConnect
        '
        Me.btConnect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btConnect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btConnect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btConnect.Location = New System.Drawing.Point(816, 24)
        Me.btConnect.Name = "btConnect"
        Me.btConnect.Size = New System.Drawing.Size(88, 24)
        Me.btConnect.TabIndex = 4
        Me.btConnect.Text = "Connect"
        '
        'cbRecent
        '
        Me.cbRecent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbRecent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRecent.Location = New System.Drawing.Point(552, 24)
        Me.cbRecent.MaxDropDownItems = 30
        Me.cbRecent.Name = "cbRecent"
        Me.cbRecent.Size = New System.Drawing.Size(248, 21)
        Me.cbRecent.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(408, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(136, 20)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Recent Connections:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbDSN
        '
        Me.lbDSN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbDSN.Location = New System.Drawing.Point(448, 56)
        Me.lbDSN.Name = "lbDSN"
        Me.lbDSN.Size = New System.Drawing.Size(96, 20)
        Me.lbDSN.TabIndex = 5
        Me.lbDSN.Text = "Connect String:"
        Me.lbDSN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbUsername
        '
        Me.lbUsername.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbUsername.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbUsername.Location = New System.Drawing.Point(216, 24)
        Me.lbUsername.Name = "lbUsername"
        Me.lbUsername.Size = New System.Drawing.Size(64, 20)
        Me.lbUsername.TabIndex = 0
        Me.lbUsername.Text = "Username:"
        Me.lbUsername.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbUsername
        '
        Me.tbUsername.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbUsername.Location = New System.Drawing.Point(288, 24)
        Me.tbUsername.Name = "tbUsername"
        Me.tbUsername.Size = New System.Drawing.Size(112, 20)
        Me.tbUsername.TabIndex = 1
        Me.tbUsername.Text = ""
        '
        'lbPassword
        '
        Me.lbPassword.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbPassword.Location = New System.Drawing.Point(216, 56)
        Me.lbPassword.Name = "lbPassword"
        Me.lbPassword.Size = New System.Drawing.Size(64, 20)
        Me.lbPassword.TabIndex = 2
        Me.lbPassword.Text = "Password:"
        Me.lbPassword.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbPassword
        '
        Me.tbPassword.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPassword.Location = New System.Drawing.Point(288, 56)
        Me.tbPassword.Name = "tbPassword"
        Me.tbPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbPassword.Size = New System.Drawing.Size(112, 20)
        Me.tbPassword.TabIndex = 2
        Me.tbPassword.Text = ""
        '
        'pnConnection
        '
        Me.pnConnection.BackColor = System.Drawing.SystemColors.Control
        Me.pnConnection.Controls.Add(Me.btDisconnect)
        Me.pnConnection.Controls.Add(Me.gbRecentOpt)
        Me.pnConnection.Controls.Add(Me.lbConnInfo)
        Me.pnConnection.Controls.Add(Me.gbConnection)
        Me.pnConnection.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnConnection.Location = New System.Drawing.Point(0, 0)
        Me.pnConnection.Name = "pnConnection"
        Me.pnConnection.Size = New System.Drawing.Size(936, 202)
        Me.pnConnection.TabIndex = 2
        '
        'btDisconnect
        '
        Me.btDisconnect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btDisconnect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDisconnect.Location = New System.Drawing.Point(840, 176)
        Me.btDisconnect.Name = "btDisconnect"
        Me.btDisconnect.Size = New System.Drawing.Size(88, 24)
        Me.btDisconnect.TabIndex = 10
        Me.btDisconnect.Text = "Disconnect"
        '
        'gbRecentOpt
        '
        Me.gbRecentOpt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbRecentOpt.Controls.Add(Me.tbNumSaved)
        Me.gbRecentOpt.Controls.Add(Me.Label4)
        Me.gbRecentOpt.Controls.Add(Me.Label3)
        Me.gbRecentOpt.Controls.Add(Me.ckSavePassword)
        Me.gbRecentOpt.Location = New System.Drawing.Point(8, 104)
        Me.gbRecentOpt.Name = "gbRecentOpt"
        Me.gbRecentOpt.Size = New System.Drawing.Size(920, 56)
        Me.gbRecentOpt.TabIndex = 9
        Me.gbRecentOpt.TabStop = False
        Me.gbRecentOpt.Text = "Recent Connection Options"
        '
        'tbNumSaved
        '
        Me.tbNumSaved.Location = New System.Drawing.Point(328, 24)
        Me.tbNumSaved.MaxLength = 2
        Me.tbNumSaved.Name = "tbNumSaved"
        Me.tbNumSaved.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.tbNumSaved.Size = New System.Drawing.Size(32, 20)
        Me.tbNumSaved.TabIndex = 4
        Me.tbNumSaved.Text = "10"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(368, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 20)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "connections"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(248, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 20)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Save the last"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ckSavePassword
        '
        Me.ckSavePassword.Location = New System.Drawing.Point(24, 24)
        Me.ckSavePassword.Name = "ckSavePassword"
        Me.ckSavePassword.Size = New System.Drawing.Size(112, 20)
        Me.ckSavePassword.TabIndex = 0
        Me.ckSavePassword.Text = "Save Passwords"
        '
        'lbConnInfo
        '
        Me.lbConnInfo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbConnInfo.ForeColor = System.Drawing.Color.Black
        Me.lbConnInfo.Location = New System.Drawing.Point(8, 176)
        Me.lbConnInfo.Name = "lbConnInfo"
        Me.lbConnInfo.Size = New System.Drawing.Size(528, 24)
        Me.lbConnInfo.TabIndex = 8
        Me.lbConnInfo.Text = "Label1"
        Me.lbConnInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbConnInfo.Visible = False
        '
        'pnControl
        '
        Me.pnControl.Controls.Add(Me.btWizard)
        Me.pnControl.Controls.Add(Me.pnLine)
        Me.pnControl.Controls.Add(Me.tbWhere)
        Me.pnControl.Controls.Add(Me.lbWhere)
        Me.pnControl.Controls.Add(Me.btRefresh)
        Me.pnControl.Controls.Add(Me.btHelp)
        Me.pnControl.Controls.Add(Me.btLicense)
        Me.pnControl.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnControl.Location = New System.Drawing.Point(0, 203)
        Me.pnControl.Name = "pnControl"
        Me.pnControl.Size = New System.Drawing.Size(936, 77)
        Me.pnControl.TabIndex = 3
        '
        'pnLine
        '
        Me.pnLine.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.pnLine.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnLine.Location = New System.Drawing.Point(0, 76)
        Me.pnLine.Name = "pnLine"
        Me.pnLine.Size = New System.Drawing.Size(936, 1)
        Me.pnLine.TabIndex = 11
        '
        'tbWhere
        '
        Me.tbWhere.Location = New System.Drawing.Point(8, 24)
        Me.tbWhere.Multiline = True
        Me.tbWhere.Name = "tbWhere"
        Me.tbWhere.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbWhere.Size = New System.Drawing.Size(520, 40)
        Me.tbWhere.TabIndex = 10
        Me.tbWhere.Text = "buffer_gets/decode(executions,0,1,executions) > 100 order by buffer_gets desc"
        '
        'lbWhere
        '
        Me.lbWhere.Location = New System.Drawing.Point(8, 8)
        Me.lbWhere.Name = "lbWhere"
        Me.lbWhere.Size = New System.Drawing.Size(144, 16)
        Me.lbWhere.TabIndex = 9
        Me.lbWhere.Text = "Where Clause for V$SQL"
        '
        'btRefresh
        '
        Me.btRefresh.Location = New System.Drawing.Point(576, 24)
        Me.btRefresh.Name = "btRefresh"
        Me.btRefresh.Size = New System.Drawing.Size(88, 24)
        Me.btRefresh.TabIndex = 7
        Me.btRefresh.Text = "Refresh"
        Me.ToolTip.SetToolTip(Me.btRefresh, "Reload Cursor Data")
        '
        'btHelp
        '
        Me.btHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btHelp.Location = New System.Drawing.Point(680, 24)
        Me.btHelp.Name = "btHelp"
        Me.btHelp.Size = New System.Drawing.Size(112, 24)
        Me.btHelp.TabIndex = 6
        Me.btHelp.Text = "User Manual..."
        Me.ToolTip.SetToolTip(Me.btHelp, "User Manual")
        '
        'btLicense
        '
        Me.btLicense.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btLicense.Location = New System.Drawing.Point(808, 24)
        Me.btLicense.Name = "btLicense"
        Me.btLicense.Size = New System.Drawing.Size(112, 24)
        Me.btLicense.TabIndex = 2
        Me.btLicense.Text = "About/License..."
        Me.ToolTip.SetToolTip(Me.btLicense, "Open License Management Window")
        '
        'pnSeparator2
        '
        Me.pnSeparator2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.pnSeparator2.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnSeparator2.Location = New System.Drawing.Point(0, 202)
        Me.pnSeparator2.Name = "pnSeparator2"
        Me.pnSeparator2.Size = New System.Drawing.Size(936, 1)
        Me.pnSeparator2.TabIndex = 4
        '
        'pnInfo
        '
        Me.pnInfo.AutoScroll = True
        Me.pnInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnInfo.Location = New System.Drawing.Point(0, 280)
        Me.pnInfo.Name = "pnInfo"
        Me.pnInfo.Size = New System.Drawing.Size(936, 174)
        Me.pnInfo.TabIndex = 6
        '
        'btWizard
        '
        Me.btWizard.Location = New System.Drawing.Point(536, 24)
        Me.btWizard.Name = "btWizard"
        Me.btWizard.Size = New System.Drawing.Size(24, 24)
        Me.btWizard.TabIndex = 12
        Me.btWizard.Text = "..."
        Me.ToolTip.SetToolTip(Me.btWizard, "Where Clause Assistant")
        '
        'MainForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(936, 454)
        Me.Controls.Add(Me.pnInfo)
        Me.Controls.Add(Me.pnControl)
        Me.Controls.Add(Me.pnSeparator2)
        Me.Controls.Add(Me.pnConnection)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(944, 488)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "GarsaNix Query Plan"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.gbConnection.ResumeLayout(False)
        Me.pnConnection.ResumeLayout(False)
        Me.gbRecentOpt.ResumeLayout(False)
        Me.pnControl.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

#Region " Client components "

    Friend WithEvents tbUsername As System.Windows.Forms.TextBox
    Friend WithEvents tbPassword As System.Windows.Forms.TextBox
    Friend WithEvents lbUsername As System.Windows.Forms.Label
    Friend WithEvents lbPassword As System.Windows.Forms.Label
    Friend WithEvents lbDSN As System.Windows.Forms.Label
    Friend WithEvents gbConnection As System.Windows.Forms.GroupBox
    Friend WithEvents lbConnInfo As System.Windows.Forms.Label
    Friend WithEvents pnConnection As System.Windows.Forms.Panel
    Friend WithEvents pnControl As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbRecent As System.Windows.Forms.ComboBox
    Friend WithEvents pnSeparator2 As System.Windows.Forms.Panel
    Friend WithEvents gbRecentOpt As System.Windows.Forms.GroupBox
    Friend WithEvents ckSavePassword As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbNumSaved As System.Windows.Forms.TextBox
    Friend WithEvents btConnect As System.Windows.Forms.Button
    Friend WithEvents btDisconnect As System.Windows.Forms.Button
    Friend WithEvents btLicense As System.Windows.Forms.Button
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents btHelp As System.Windows.Forms.Button
    Friend WithEvents btRefresh As System.Windows.Forms.Button
    Friend WithEvents pnInfo As System.Windows.Forms.Panel
    Friend WithEvents lbWhere As System.Windows.Forms.Label
    Friend WithEvents tbWhere As System.Windows.Forms.TextBox
    Friend WithEvents pnLine As System.Windows.Forms.Panel
    Friend WithEvents tbConnString As System.Windows.Forms.TextBox
    Friend WithEvents btWizard As System.Windows.Forms.Button

#End Region

End Class
