Partial Public Class CursorInfo
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
    Friend WithEvents btPlan As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CursorInfo))
        Me.btPlan = New System.Windows.Forms.Button
        Me.bottomline = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbSqlText = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lbRuntimeMemory = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lbSorts = New System.Windows.Forms.Label
        Me.lbFetches = New System.Windows.Forms.Label
        Me.lbExecutions = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lbParseCalls = New System.Windows.Forms.Label
        Me.lbDiskReads = New System.Windows.Forms.Label
        Me.lbBufferGets = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.lbCpuTime = New System.Windows.Forms.Label
        Me.lbElapsedTime = New System.Windows.Forms.Label
        Me.lbRowsProcessed = New System.Windows.Forms.Label
        Me.lbOptimizerCost = New System.Windows.Forms.Label
        Me.lbFirstLoaded = New System.Windows.Forms.Label
        Me.lbParsingUserId = New System.Windows.Forms.Label
        Me.lbModule = New System.Windows.Forms.Label
        Me.lbAction = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lbDiskReadsExec = New System.Windows.Forms.Label
        Me.lbBufferGetsExec = New System.Windows.Forms.Label
        Me.lbCpuTimeExec = New System.Windows.Forms.Label
        Me.lbElapsedTimeExec = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.btOpen = New System.Windows.Forms.Button
        Me.btClose = New System.Windows.Forms.Button
        Me.ToolTipText = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'btPlan
        '
        Me.btPlan.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btPlan.BackColor = System.Drawing.SystemColors.Control
        Me.btPlan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPlan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btPlan.Location = New System.Drawing.Point(736, 88)
        Me.btPlan.Name = "btPlan"
        Me.btPlan.Size = New System.Drawing.Size(104, 24)
        Me.btPlan.TabIndex = 0
        Me.btPlan.Text = "View Plan"
        '
        'bottomline
        '
        Me.bottomline.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.bottomline.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bottomline.Location = New System.Drawing.Point(0, 119)
        Me.bottomline.Name = "bottomline"
        Me.bottomline.Size = New System.Drawing.Size(848, 1)
        Me.bottomline.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Sql Text:"
        '
        'lbSqlText
        '
        Me.lbSqlText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbSqlText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSqlText.Location = New System.Drawing.Point(64, 7)
        Me.lbSqlText.Name = "lbSqlText"
        Me.lbSqlText.Size = New System.Drawing.Size(736, 14)
        Me.lbSqlText.TabIndex = 3
        Me.lbSqlText.Text = "select bla bla from bla , bla where bla = bla and bla = bla"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(392, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Runtime Memory:"
        Me.ToolTipText.SetToolTip(Me.Label2, "Amount of memory required for execution of this child cursor (in bytes)")
        '
        'lbRuntimeMemory
        '
        Me.lbRuntimeMemory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRuntimeMemory.Location = New System.Drawing.Point(504, 32)
        Me.lbRuntimeMemory.Name = "lbRuntimeMemory"
        Me.lbRuntimeMemory.Size = New System.Drawing.Size(112, 16)
        Me.lbRuntimeMemory.TabIndex = 5
        Me.lbRuntimeMemory.Text = "#####"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 16)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Sorts:"
        Me.ToolTipText.SetToolTip(Me.Label3, "Number of sorts that were done for this child cursor")
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 16)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Fetches:"
        Me.ToolTipText.SetToolTip(Me.Label4, "Number of fetches associated with the SQL statement")
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 16)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Executions:"
        Me.ToolTipText.SetToolTip(Me.Label5, "Number of executions that took place on this object since it was brought into the" & _
                " library cache")
        '
        'lbSorts
        '
        Me.lbSorts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSorts.Location = New System.Drawing.Point(72, 48)
        Me.lbSorts.Name = "lbSorts"
        Me.lbSorts.Size = New System.Drawing.Size(88, 16)
        Me.lbSorts.TabIndex = 9
        Me.lbSorts.Text = "##"
        '
        'lbFetches
        '
        Me.lbFetches.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFetches.Location = New System.Drawing.Point(72, 64)
        Me.lbFetches.Name = "lbFetches"
        Me.lbFetches.Size = New System.Drawing.Size(88, 16)
        Me.lbFetches.TabIndex = 10
        Me.lbFetches.Text = "##"
        '
        'lbExecutions
        '
        Me.lbExecutions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbExecutions.Location = New System.Drawing.Point(72, 80)
        Me.lbExecutions.Name = "lbExecutions"
        Me.lbExecutions.Size = New System.Drawing.Size(88, 16)
        Me.lbExecutions.TabIndex = 11
        Me.lbExecutions.Text = "##"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 96)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 16)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Parse Calls:"
        Me.ToolTipText.SetToolTip(Me.Label7, "Number of parse calls for this child cursor")
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(160, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 16)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Disk Reads:"
        Me.ToolTipText.SetToolTip(Me.Label8, "Number of disk reads for this child cursor")
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(160, 64)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 16)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Buffer Gets:"
        Me.ToolTipText.SetToolTip(Me.Label9, "Number of buffer gets for this child cursor")
        '
        'lbParseCalls
        '
        Me.lbParseCalls.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbParseCalls.Location = New System.Drawing.Point(72, 96)
        Me.lbParseCalls.Name = "lbParseCalls"
        Me.lbParseCalls.Size = New System.Drawing.Size(88, 16)
        Me.lbParseCalls.TabIndex = 15
        Me.lbParseCalls.Text = "###"
        '
        'lbDiskReads
        '
        Me.lbDiskReads.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDiskReads.Location = New System.Drawing.Point(232, 48)
        Me.lbDiskReads.Name = "lbDiskReads"
        Me.lbDiskReads.Size = New System.Drawing.Size(72, 16)
        Me.lbDiskReads.TabIndex = 16
        Me.lbDiskReads.Text = "###"
        '
        'lbBufferGets
        '
        Me.lbBufferGets.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbBufferGets.Location = New System.Drawing.Point(232, 64)
        Me.lbBufferGets.Name = "lbBufferGets"
        Me.lbBufferGets.Size = New System.Drawing.Size(72, 16)
        Me.lbBufferGets.TabIndex = 17
        Me.lbBufferGets.Text = "###"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(392, 64)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(104, 16)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "Rows Processed:"
        Me.ToolTipText.SetToolTip(Me.Label12, "Total number of rows the parsed SQL statement returns")
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(392, 48)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(120, 16)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "Optimizer Cost(Mode):"
        Me.ToolTipText.SetToolTip(Me.Label13, "Cost of this statement as determined by the optimizer (and the mode it was run)")
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(616, 48)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 16)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "Parsing User Id:"
        Me.ToolTipText.SetToolTip(Me.Label14, "User ID of the user who originally built this child cursor")
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(392, 80)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 16)
        Me.Label15.TabIndex = 21
        Me.Label15.Text = "Module:"
        Me.ToolTipText.SetToolTip(Me.Label15, "Contains the name of the module that was executing at the time that the SQL state" & _
                "ment was first parsed, which is set by calling DBMS_APPLICATION_INFO.SET_MODULE")
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(392, 96)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(48, 16)
        Me.Label16.TabIndex = 22
        Me.Label16.Text = "Action:"
        Me.ToolTipText.SetToolTip(Me.Label16, "Contains the name of the action that was executing at the time that the SQL state" & _
                "ment was first parsed, which is set by calling DBMS_APPLICATION_INFO.SET_ACTION")
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(160, 80)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(56, 16)
        Me.Label17.TabIndex = 23
        Me.Label17.Text = "Cpu Time:"
        Me.ToolTipText.SetToolTip(Me.Label17, "CPU time used by this cursor for parsing/executing/fetching. If not presented, th" & _
                "e unit is microseconds.")
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(160, 96)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(80, 16)
        Me.Label18.TabIndex = 24
        Me.Label18.Text = "Elapsed Time:"
        Me.ToolTipText.SetToolTip(Me.Label18, "Elapsed time used by this cursor for parsing/executing/fetching. If not presented" & _
                ", the unit is microseconds.")
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(616, 32)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(72, 16)
        Me.Label19.TabIndex = 25
        Me.Label19.Text = "First Loaded:"
        Me.ToolTipText.SetToolTip(Me.Label19, "Timestamp of the parent creation time")
        '
        'lbCpuTime
        '
        Me.lbCpuTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCpuTime.Location = New System.Drawing.Point(232, 80)
        Me.lbCpuTime.Name = "lbCpuTime"
        Me.lbCpuTime.Size = New System.Drawing.Size(72, 16)
        Me.lbCpuTime.TabIndex = 26
        Me.lbCpuTime.Text = "###"
        '
        'lbElapsedTime
        '
        Me.lbElapsedTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbElapsedTime.Location = New System.Drawing.Point(232, 96)
        Me.lbElapsedTime.Name = "lbElapsedTime"
        Me.lbElapsedTime.Size = New System.Drawing.Size(72, 16)
        Me.lbElapsedTime.TabIndex = 27
        Me.lbElapsedTime.Text = "###"
        '
        'lbRowsProcessed
        '
        Me.lbRowsProcessed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRowsProcessed.Location = New System.Drawing.Point(504, 64)
        Me.lbRowsProcessed.Name = "lbRowsProcessed"
        Me.lbRowsProcessed.Size = New System.Drawing.Size(112, 16)
        Me.lbRowsProcessed.TabIndex = 28
        Me.lbRowsProcessed.Text = "####"
        '
        'lbOptimizerCost
        '
        Me.lbOptimizerCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbOptimizerCost.Location = New System.Drawing.Point(504, 48)
        Me.lbOptimizerCost.Name = "lbOptimizerCost"
        Me.lbOptimizerCost.Size = New System.Drawing.Size(112, 16)
        Me.lbOptimizerCost.TabIndex = 29
        Me.lbOptimizerCost.Text = "##### (CHOOSE)"
        '
        'lbFirstLoaded
        '
        Me.lbFirstLoaded.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFirstLoaded.Location = New System.Drawing.Point(696, 32)
        Me.lbFirstLoaded.Name = "lbFirstLoaded"
        Me.lbFirstLoaded.Size = New System.Drawing.Size(144, 16)
        Me.lbFirstLoaded.TabIndex = 30
        Me.lbFirstLoaded.Text = "##/##/#### ##:##:##"
        '
        'lbParsingUserId
        '
        Me.lbParsingUserId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbParsingUserId.Location = New System.Drawing.Point(696, 48)
        Me.lbParsingUserId.Name = "lbParsingUserId"
        Me.lbParsingUserId.Size = New System.Drawing.Size(144, 16)
        Me.lbParsingUserId.TabIndex = 31
        Me.lbParsingUserId.Text = "## (XXXXX)"
        '
        'lbModule
        '
        Me.lbModule.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbModule.Location = New System.Drawing.Point(440, 80)
        Me.lbModule.Name = "lbModule"
        Me.lbModule.Size = New System.Drawing.Size(224, 16)
        Me.lbModule.TabIndex = 32
        Me.lbModule.Text = "Xxxx Xxx Xxxxxx"
        '
        'lbAction
        '
        Me.lbAction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbAction.Location = New System.Drawing.Point(440, 96)
        Me.lbAction.Name = "lbAction"
        Me.lbAction.Size = New System.Drawing.Size(224, 16)
        Me.lbAction.TabIndex = 33
        Me.lbAction.Text = "Xxxx Xx"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(232, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 16)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "Total"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(304, 32)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 16)
        Me.Label10.TabIndex = 35
        Me.Label10.Text = "Per Execution"
        '
        'lbDiskReadsExec
        '
        Me.lbDiskReadsExec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDiskReadsExec.Location = New System.Drawing.Point(304, 48)
        Me.lbDiskReadsExec.Name = "lbDiskReadsExec"
        Me.lbDiskReadsExec.Size = New System.Drawing.Size(80, 16)
        Me.lbDiskReadsExec.TabIndex = 36
        Me.lbDiskReadsExec.Text = "###"
        '
        'lbBufferGetsExec
        '
        Me.lbBufferGetsExec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbBufferGetsExec.Location = New System.Drawing.Point(304, 64)
        Me.lbBufferGetsExec.Name = "lbBufferGetsExec"
        Me.lbBufferGetsExec.Size = New System.Drawing.Size(80, 16)
        Me.lbBufferGetsExec.TabIndex = 37
        Me.lbBufferGetsExec.Text = "###"
        '
        'lbCpuTimeExec
        '
        Me.lbCpuTimeExec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCpuTimeExec.Location = New System.Drawing.Point(304, 80)
        Me.lbCpuTimeExec.Name = "lbCpuTimeExec"
        Me.lbCpuTimeExec.Size = New System.Drawing.Size(80, 16)
        Me.lbCpuTimeExec.TabIndex = 38
        Me.lbCpuTimeExec.Text = "###"
        '
        'lbElapsedTimeExec
        '
        Me.lbElapsedTimeExec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbElapsedTimeExec.Location = New System.Drawing.Point(304, 96)
        Me.lbElapsedTimeExec.Name = "lbElapsedTimeExec"
        Me.lbElapsedTimeExec.Size = New System.Drawing.Size(80, 16)
        Me.lbElapsedTimeExec.TabIndex = 39
        Me.lbElapsedTimeExec.Text = "###"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(72, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 16)
        Me.Label11.TabIndex = 40
        Me.Label11.Text = "Total"
        '
        'btOpen
        '
        Me.btOpen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btOpen.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btOpen.Image = CType(resources.GetObject("btOpen.Image"), System.Drawing.Image)
        Me.btOpen.Location = New System.Drawing.Point(826, 2)
        Me.btOpen.Name = "btOpen"
        Me.btOpen.Size = New System.Drawing.Size(20, 20)
        Me.btOpen.TabIndex = 41
        '
        'btClose
        '
        Me.btClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btClose.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btClose.Image = CType(resources.GetObject("btClose.Image"), System.Drawing.Image)
        Me.btClose.Location = New System.Drawing.Point(826, 2)
        Me.btClose.Name = "btClose"
        Me.btClose.Size = New System.Drawing.Size(20, 20)
        Me.btClose.TabIndex = 42
        Me.btClose.Visible = False
        '
        'CursorInfo
        '
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.btClose)
        Me.Controls.Add(Me.btOpen)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lbElapsedTimeExec)
        Me.Controls.Add(Me.lbCpuTimeExec)
        Me.Controls.Add(Me.lbBufferGetsExec)
        Me.Controls.Add(Me.lbDiskReadsExec)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lbAction)
        Me.Controls.Add(Me.lbModule)
        Me.Controls.Add(Me.lbParsingUserId)
        Me.Controls.Add(Me.lbFirstLoaded)
        Me.Controls.Add(Me.lbOptimizerCost)
        Me.Controls.Add(Me.lbRowsProcessed)
        Me.Controls.Add(Me.lbElapsedTime)
        Me.Controls.Add(Me.lbCpuTime)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lbBufferGets)
        Me.Controls.Add(Me.lbDiskReads)
        Me.Controls.Add(Me.lbParseCalls)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lbExecutions)
        Me.Controls.Add(Me.lbFetches)
        Me.Controls.Add(Me.lbSorts)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbRuntimeMemory)
        Me.Controls.Add(Me.lbSqlText)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bottomline)
        Me.Controls.Add(Me.btPlan)
        Me.Controls.Add(Me.Label2)
        Me.Name = "CursorInfo"
        Me.Size = New System.Drawing.Size(848, 120)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents bottomline As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbSqlText As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbRuntimeMemory As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbSorts As System.Windows.Forms.Label
    Friend WithEvents lbFetches As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lbParseCalls As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lbExecutions As System.Windows.Forms.Label
    Friend WithEvents lbDiskReads As System.Windows.Forms.Label
    Friend WithEvents lbBufferGets As System.Windows.Forms.Label
    Friend WithEvents lbCpuTime As System.Windows.Forms.Label
    Friend WithEvents lbElapsedTime As System.Windows.Forms.Label
    Friend WithEvents lbRowsProcessed As System.Windows.Forms.Label
    Friend WithEvents lbOptimizerCost As System.Windows.Forms.Label
    Friend WithEvents lbFirstLoaded As System.Windows.Forms.Label
    Friend WithEvents lbParsingUserId As System.Windows.Forms.Label
    Friend WithEvents lbModule As System.Windows.Forms.Label
    Friend WithEvents lbAction As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lbDiskReadsExec As System.Windows.Forms.Label
    Friend WithEvents lbBufferGetsExec As System.Windows.Forms.Label
    Friend WithEvents lbCpuTimeExec As System.Windows.Forms.Label
    Friend WithEvents lbElapsedTimeExec As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btOpen As System.Windows.Forms.Button
    Friend WithEvents btClose As System.Windows.Forms.Button
    Friend WithEvents ToolTipText As System.Windows.Forms.ToolTip

End Class
