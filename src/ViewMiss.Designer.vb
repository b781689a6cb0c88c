Option Strict On
Option Explicit On 

Partial Class ViewMiss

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

    Friend WithEvents lbMessage As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbCommands As System.Windows.Forms.TextBox
    Friend WithEvents btCheckAgain As System.Windows.Forms.Button
    Friend WithEvents btClose As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbRole As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lbMessage = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbCommands = New System.Windows.Forms.TextBox
        Me.btCheckAgain = New System.Windows.Forms.Button
        Me.btClose = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbRole = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'lbMessage
        '
        Me.lbMessage.Location = New System.Drawing.Point(16, 24)
        Me.lbMessage.Name = "lbMessage"
        Me.lbMessage.Size = New System.Drawing.Size(440, 88)
        Me.lbMessage.TabIndex = 0
        Me.lbMessage.Text = "nn"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 120)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(432, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Commands to give privileges on missing views (should be run as user SYS):"
        '
        'tbCommands
        '
        Me.tbCommands.Location = New System.Drawing.Point(8, 136)
        Me.tbCommands.Multiline = True
        Me.tbCommands.Name = "tbCommands"
        Me.tbCommands.ReadOnly = True
        Me.tbCommands.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbCommands.Size = New System.Drawing.Size(448, 104)
        Me.tbCommands.TabIndex = 2
        Me.tbCommands.Text = ""
        '
        'btCheckAgain
        '
        Me.btCheckAgain.Location = New System.Drawing.Point(72, 336)
        Me.btCheckAgain.Name = "btCheckAgain"
        Me.btCheckAgain.Size = New System.Drawing.Size(120, 24)
        Me.btCheckAgain.TabIndex = 3
        Me.btCheckAgain.Text = "Check Again"
        '
        'btClose
        '
        Me.btClose.Location = New System.Drawing.Point(272, 336)
        Me.btClose.Name = "btClose"
        Me.btClose.Size = New System.Drawing.Size(120, 24)
        Me.btClose.TabIndex = 4
        Me.btClose.Text = "Close"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 256)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(448, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Command to give SELECT_CATALOG_ROLE privilege (may be run as any DBA):"
        '
        'tbRole
        '
        Me.tbRole.Location = New System.Drawing.Point(8, 272)
        Me.tbRole.Multiline = True
        Me.tbRole.Name = "tbRole"
        Me.tbRole.ReadOnly = True
        Me.tbRole.Size = New System.Drawing.Size(448, 40)
        Me.tbRole.TabIndex = 6
        Me.tbRole.Text = ""
        '
        'ViewMiss
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(464, 384)
        Me.ControlBox = False
        Me.Controls.Add(Me.tbRole)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btClose)
        Me.Controls.Add(Me.btCheckAgain)
        Me.Controls.Add(Me.tbCommands)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbMessage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "ViewMiss"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Views Missing"
        Me.ResumeLayout(False)

    End Sub

End Class
