Option Strict On
Option Explicit On 

Partial Class UsrManFm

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

    Friend WithEvents rtb1 As System.Windows.Forms.RichTextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(UsrManFm))
        Me.rtb1 = New System.Windows.Forms.RichTextBox
        Me.SuspendLayout()
        '
        'rtb1
        '
        Me.rtb1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtb1.Location = New System.Drawing.Point(8, 8)
        Me.rtb1.Name = "rtb1"
        Me.rtb1.ReadOnly = True
        Me.rtb1.Size = New System.Drawing.Size(880, 622)
        Me.rtb1.TabIndex = 0
        Me.rtb1.Text = ""
        '
        'UsrManFm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(896, 638)
        Me.Controls.Add(Me.rtb1)
        Me.DockPadding.All = 8
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "UsrManFm"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "User Manual"
        Me.ResumeLayout(False)

    End Sub

End Class
