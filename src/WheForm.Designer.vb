Partial Public Class WheForm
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
    Friend WithEvents btOK As System.Windows.Forms.Button
    Friend WithEvents btCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbPred1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbPred2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbPred4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbPred3 As System.Windows.Forms.ComboBox
    Friend WithEvents cbPred6 As System.Windows.Forms.ComboBox
    Friend WithEvents cbPred5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cbOrder4 As System.Windows.Forms.ComboBox
    Friend WithEvents cbOrder2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbOrder3 As System.Windows.Forms.ComboBox
    Friend WithEvents cbOrder1 As System.Windows.Forms.ComboBox
    Friend WithEvents xDesc1 As System.Windows.Forms.CheckBox
    Friend WithEvents xDesc2 As System.Windows.Forms.CheckBox
    Friend WithEvents xDesc3 As System.Windows.Forms.CheckBox
    Friend WithEvents xDesc4 As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(WheForm))
        Me.btOK = New System.Windows.Forms.Button
        Me.btCancel = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cbPred6 = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cbPred5 = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cbPred4 = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cbPred3 = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cbPred2 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbPred1 = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.xDesc4 = New System.Windows.Forms.CheckBox
        Me.xDesc3 = New System.Windows.Forms.CheckBox
        Me.xDesc2 = New System.Windows.Forms.CheckBox
        Me.xDesc1 = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cbOrder4 = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cbOrder2 = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cbOrder3 = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cbOrder1 = New System.Windows.Forms.ComboBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btOK
        '
        Me.btOK.Location = New System.Drawing.Point(128, 344)
        Me.btOK.Name = "btOK"
        Me.btOK.Size = New System.Drawing.Size(88, 24)
        Me.btOK.TabIndex = 0
        Me.btOK.Text = "OK"
        '
        'btCancel
        '
        Me.btCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btCancel.Location = New System.Drawing.Point(376, 344)
        Me.btCancel.Name = "btCancel"
        Me.btCancel.Size = New System.Drawing.Size(88, 24)
        Me.btCancel.TabIndex = 1
        Me.btCancel.Text = "Cancel"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(560, 48)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Configure predicates and order by clauses selecting from the lists below. All pre" & _
        "dicates will be combined with an AND operator. When you click OK, the resulting " & _
        "where clause will be copied (overwriting the existing one) to the text box in th" & _
        "e main window. You can edit it afterwards (e. g. to change values), if you wish."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbPred6)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.cbPred5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cbPred4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cbPred3)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cbPred2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cbPred1)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 72)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(560, 136)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Predicates"
        '
        'cbPred6
        '
        Me.cbPred6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPred6.Location = New System.Drawing.Point(288, 88)
        Me.cbPred6.Name = "cbPred6"
        Me.cbPred6.Size = New System.Drawing.Size(208, 21)
        Me.cbPred6.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(240, 88)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 21)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "AND"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbPred5
        '
        Me.cbPred5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPred5.Location = New System.Drawing.Point(16, 88)
        Me.cbPred5.Name = "cbPred5"
        Me.cbPred5.Size = New System.Drawing.Size(208, 21)
        Me.cbPred5.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(512, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 21)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "AND"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbPred4
        '
        Me.cbPred4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPred4.Location = New System.Drawing.Point(288, 56)
        Me.cbPred4.Name = "cbPred4"
        Me.cbPred4.Size = New System.Drawing.Size(208, 21)
        Me.cbPred4.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(240, 56)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 21)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "AND"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbPred3
        '
        Me.cbPred3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPred3.Location = New System.Drawing.Point(16, 56)
        Me.cbPred3.Name = "cbPred3"
        Me.cbPred3.Size = New System.Drawing.Size(208, 21)
        Me.cbPred3.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(512, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 21)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "AND"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbPred2
        '
        Me.cbPred2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPred2.Location = New System.Drawing.Point(288, 24)
        Me.cbPred2.Name = "cbPred2"
        Me.cbPred2.Size = New System.Drawing.Size(208, 21)
        Me.cbPred2.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(240, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 21)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "AND"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbPred1
        '
        Me.cbPred1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPred1.Location = New System.Drawing.Point(16, 24)
        Me.cbPred1.Name = "cbPred1"
        Me.cbPred1.Size = New System.Drawing.Size(208, 21)
        Me.cbPred1.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.xDesc4)
        Me.GroupBox2.Controls.Add(Me.xDesc3)
        Me.GroupBox2.Controls.Add(Me.xDesc2)
        Me.GroupBox2.Controls.Add(Me.xDesc1)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.cbOrder4)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.cbOrder2)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.cbOrder3)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.cbOrder1)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 224)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(560, 96)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Order By"
        '
        'xDesc4
        '
        Me.xDesc4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xDesc4.Location = New System.Drawing.Point(496, 56)
        Me.xDesc4.Name = "xDesc4"
        Me.xDesc4.Size = New System.Drawing.Size(56, 21)
        Me.xDesc4.TabIndex = 19
        Me.xDesc4.Text = "DESC"
        '
        'xDesc3
        '
        Me.xDesc3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xDesc3.Location = New System.Drawing.Point(496, 24)
        Me.xDesc3.Name = "xDesc3"
        Me.xDesc3.Size = New System.Drawing.Size(56, 21)
        Me.xDesc3.TabIndex = 18
        Me.xDesc3.Text = "DESC"
        '
        'xDesc2
        '
        Me.xDesc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xDesc2.Location = New System.Drawing.Point(224, 56)
        Me.xDesc2.Name = "xDesc2"
        Me.xDesc2.Size = New System.Drawing.Size(56, 21)
        Me.xDesc2.TabIndex = 17
        Me.xDesc2.Text = "DESC"
        '
        'xDesc1
        '
        Me.xDesc1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xDesc1.Location = New System.Drawing.Point(224, 24)
        Me.xDesc1.Name = "xDesc1"
        Me.xDesc1.Size = New System.Drawing.Size(56, 21)
        Me.xDesc1.TabIndex = 16
        Me.xDesc1.Text = "DESC"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(288, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 21)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "4TH"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbOrder4
        '
        Me.cbOrder4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOrder4.Location = New System.Drawing.Point(328, 56)
        Me.cbOrder4.Name = "cbOrder4"
        Me.cbOrder4.Size = New System.Drawing.Size(160, 21)
        Me.cbOrder4.TabIndex = 12
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(288, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 21)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "3RD"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbOrder2
        '
        Me.cbOrder2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOrder2.Location = New System.Drawing.Point(56, 56)
        Me.cbOrder2.Name = "cbOrder2"
        Me.cbOrder2.Size = New System.Drawing.Size(160, 21)
        Me.cbOrder2.TabIndex = 11
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(16, 56)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 21)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "2ND"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbOrder3
        '
        Me.cbOrder3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOrder3.Location = New System.Drawing.Point(328, 24)
        Me.cbOrder3.Name = "cbOrder3"
        Me.cbOrder3.Size = New System.Drawing.Size(160, 21)
        Me.cbOrder3.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(16, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 21)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "1ST"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbOrder1
        '
        Me.cbOrder1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbOrder1.Location = New System.Drawing.Point(56, 24)
        Me.cbOrder1.Name = "cbOrder1"
        Me.cbOrder1.Size = New System.Drawing.Size(160, 21)
        Me.cbOrder1.TabIndex = 8
        '
        'WheForm
        '
        Me.AcceptButton = Me.btOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btCancel
        Me.ClientSize = New System.Drawing.Size(592, 392)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btCancel)
        Me.Controls.Add(Me.btOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "WheForm"
        Me.ShowInTaskbar = False
        Me.Text = "Where Clause Assistant"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
