Partial Class PlanView
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pnSql As System.Windows.Forms.Panel
    Friend WithEvents pnPlan As System.Windows.Forms.Panel
    Friend WithEvents tbSqlText As System.Windows.Forms.TextBox
    Friend WithEvents ToolTipText As System.Windows.Forms.ToolTip
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tvPlan As System.Windows.Forms.TreeView
    Friend WithEvents splitterOne As System.Windows.Forms.Splitter
    Friend WithEvents pnInfo As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbAccessPredicates As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbFilterPredicates As System.Windows.Forms.TextBox
    Friend WithEvents pnSeparator As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lbLastExecution As System.Windows.Forms.Label
    Friend WithEvents lbOutputRows As System.Windows.Forms.Label
    Friend WithEvents lbConsistentGets As System.Windows.Forms.Label
    Friend WithEvents lbDiskReads As System.Windows.Forms.Label
    Friend WithEvents lbElapsedTime As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lbObjNumRows As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lbObjLastAnalyzed As System.Windows.Forms.Label
    Friend WithEvents lbBytes As System.Windows.Forms.Label
    Friend WithEvents lbCpuCost As System.Windows.Forms.Label
    Friend WithEvents lbIOCost As System.Windows.Forms.Label
    Friend WithEvents lbSearchColumns As System.Windows.Forms.Label
    Friend WithEvents lbTempSpace As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(PlanView))
        Me.tbSqlText = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.tvPlan = New System.Windows.Forms.TreeView
        Me.pnSql = New System.Windows.Forms.Panel
        Me.splitterOne = New System.Windows.Forms.Splitter
        Me.pnPlan = New System.Windows.Forms.Panel
        Me.pnInfo = New System.Windows.Forms.Panel
        Me.lbObjLastAnalyzed = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lbObjNumRows = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.lbElapsedTime = New System.Windows.Forms.Label
        Me.lbDiskReads = New System.Windows.Forms.Label
        Me.lbConsistentGets = New System.Windows.Forms.Label
        Me.lbOutputRows = New System.Windows.Forms.Label
        Me.lbLastExecution = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.lbTempSpace = New System.Windows.Forms.Label
        Me.lbSearchColumns = New System.Windows.Forms.Label
        Me.lbIOCost = New System.Windows.Forms.Label
        Me.lbCpuCost = New System.Windows.Forms.Label
        Me.lbBytes = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.tbFilterPredicates = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.tbAccessPredicates = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.pnSeparator = New System.Windows.Forms.Panel
        Me.ToolTipText = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnSql.SuspendLayout()
        Me.pnPlan.SuspendLayout()
        Me.pnInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbSqlText
        '
        Me.tbSqlText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tbSqlText.BackColor = System.Drawing.Color.White
        Me.tbSqlText.Location = New System.Drawing.Point(8, 24)
        Me.tbSqlText.Multiline = True
        Me.tbSqlText.Name = "tbSqlText"
        Me.tbSqlText.ReadOnly = True
        Me.tbSqlText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbSqlText.Size = New System.Drawing.Size(676, 136)
        Me.tbSqlText.TabIndex = 1
        Me.tbSqlText.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Complete SQL Statement:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Execution Plan:"
        '
        'tvPlan
        '
        Me.tvPlan.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tvPlan.HideSelection = False
        Me.tvPlan.ImageIndex = -1
        Me.tvPlan.Location = New System.Drawing.Point(8, 24)
        Me.tvPlan.Name = "tvPlan"
        Me.tvPlan.SelectedImageIndex = -1
        Me.tvPlan.Size = New System.Drawing.Size(676, 160)
        Me.tvPlan.TabIndex = 4
        '
        'pnSql
        '
        Me.pnSql.Controls.Add(Me.Label1)
        Me.pnSql.Controls.Add(Me.tbSqlText)
        Me.pnSql.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnSql.Location = New System.Drawing.Point(0, 0)
        Me.pnSql.Name = "pnSql"
        Me.pnSql.Size = New System.Drawing.Size(692, 168)
        Me.pnSql.TabIndex = 5
        '
        'splitterOne
        '
        Me.splitterOne.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.splitterOne.Dock = System.Windows.Forms.DockStyle.Top
        Me.splitterOne.Location = New System.Drawing.Point(0, 168)
        Me.splitterOne.Name = "splitterOne"
        Me.splitterOne.Size = New System.Drawing.Size(692, 3)
        Me.splitterOne.TabIndex = 6
        Me.splitterOne.TabStop = False
        '
        'pnPlan
        '
        Me.pnPlan.Controls.Add(Me.Label2)
        Me.pnPlan.Controls.Add(Me.tvPlan)
        Me.pnPlan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnPlan.Location = New System.Drawing.Point(0, 168)
        Me.pnPlan.Name = "pnPlan"
        Me.pnPlan.Size = New System.Drawing.Size(692, 348)
        Me.pnPlan.TabIndex = 7
        '
        'pnInfo
        '
        Me.pnInfo.Controls.Add(Me.lbObjLastAnalyzed)
        Me.pnInfo.Controls.Add(Me.Label18)
        Me.pnInfo.Controls.Add(Me.lbObjNumRows)
        Me.pnInfo.Controls.Add(Me.Label17)
        Me.pnInfo.Controls.Add(Me.lbElapsedTime)
        Me.pnInfo.Controls.Add(Me.lbDiskReads)
        Me.pnInfo.Controls.Add(Me.lbConsistentGets)
        Me.pnInfo.Controls.Add(Me.lbOutputRows)
        Me.pnInfo.Controls.Add(Me.lbLastExecution)
        Me.pnInfo.Controls.Add(Me.Label16)
        Me.pnInfo.Controls.Add(Me.Label15)
        Me.pnInfo.Controls.Add(Me.Label3)
        Me.pnInfo.Controls.Add(Me.Label14)
        Me.pnInfo.Controls.Add(Me.Label13)
        Me.pnInfo.Controls.Add(Me.lbTempSpace)
        Me.pnInfo.Controls.Add(Me.lbSearchColumns)
        Me.pnInfo.Controls.Add(Me.lbIOCost)
        Me.pnInfo.Controls.Add(Me.lbCpuCost)
        Me.pnInfo.Controls.Add(Me.lbBytes)
        Me.pnInfo.Controls.Add(Me.Label12)
        Me.pnInfo.Controls.Add(Me.Label11)
        Me.pnInfo.Controls.Add(Me.Label9)
        Me.pnInfo.Controls.Add(Me.Label8)
        Me.pnInfo.Controls.Add(Me.Label7)
        Me.pnInfo.Controls.Add(Me.Label6)
        Me.pnInfo.Controls.Add(Me.tbFilterPredicates)
        Me.pnInfo.Controls.Add(Me.Label5)
        Me.pnInfo.Controls.Add(Me.tbAccessPredicates)
        Me.pnInfo.Controls.Add(Me.Label4)
        Me.pnInfo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnInfo.Location = New System.Drawing.Point(0, 364)
        Me.pnInfo.Name = "pnInfo"
        Me.pnInfo.Size = New System.Drawing.Size(692, 152)
        Me.pnInfo.TabIndex = 8
        '
        'lbObjLastAnalyzed
        '
        Me.lbObjLastAnalyzed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbObjLastAnalyzed.Location = New System.Drawing.Point(112, 112)
        Me.lbObjLastAnalyzed.Name = "lbObjLastAnalyzed"
        Me.lbObjLastAnalyzed.Size = New System.Drawing.Size(168, 16)
        Me.lbObjLastAnalyzed.TabIndex = 32
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(16, 112)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(104, 16)
        Me.Label18.TabIndex = 31
        Me.Label18.Text = "Obj Last Analyzed:"
        Me.ToolTipText.SetToolTip(Me.Label18, "Date and time the table or index was last analyzed")
        '
        'lbObjNumRows
        '
        Me.lbObjNumRows.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbObjNumRows.Location = New System.Drawing.Point(248, 96)
        Me.lbObjNumRows.Name = "lbObjNumRows"
        Me.lbObjNumRows.Size = New System.Drawing.Size(128, 16)
        Me.lbObjNumRows.TabIndex = 30
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(160, 96)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(88, 16)
        Me.Label17.TabIndex = 29
        Me.Label17.Text = "Obj Num Rows:"
        Me.ToolTipText.SetToolTip(Me.Label17, "Number of rows in the table or index, according to optimizer statistics")
        '
        'lbElapsedTime
        '
        Me.lbElapsedTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbElapsedTime.Location = New System.Drawing.Point(248, 80)
        Me.lbElapsedTime.Name = "lbElapsedTime"
        Me.lbElapsedTime.Size = New System.Drawing.Size(128, 16)
        Me.lbElapsedTime.TabIndex = 28
        '
        'lbDiskReads
        '
        Me.lbDiskReads.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDiskReads.Location = New System.Drawing.Point(248, 64)
        Me.lbDiskReads.Name = "lbDiskReads"
        Me.lbDiskReads.Size = New System.Drawing.Size(128, 16)
        Me.lbDiskReads.TabIndex = 27
        '
        'lbConsistentGets
        '
        Me.lbConsistentGets.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbConsistentGets.Location = New System.Drawing.Point(248, 48)
        Me.lbConsistentGets.Name = "lbConsistentGets"
        Me.lbConsistentGets.Size = New System.Drawing.Size(128, 16)
        Me.lbConsistentGets.TabIndex = 26
        '
        'lbOutputRows
        '
        Me.lbOutputRows.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbOutputRows.Location = New System.Drawing.Point(248, 32)
        Me.lbOutputRows.Name = "lbOutputRows"
        Me.lbOutputRows.Size = New System.Drawing.Size(128, 16)
        Me.lbOutputRows.TabIndex = 25
        '
        'lbLastExecution
        '
        Me.lbLastExecution.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbLastExecution.Location = New System.Drawing.Point(112, 128)
        Me.lbLastExecution.Name = "lbLastExecution"
        Me.lbLastExecution.Size = New System.Drawing.Size(168, 16)
        Me.lbLastExecution.TabIndex = 24
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(16, 128)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 16)
        Me.Label16.TabIndex = 23
        Me.Label16.Text = "Last Execution:"
        Me.ToolTipText.SetToolTip(Me.Label16, "Indicates whether this work area ran using OPTIMAL, ONE PASS, or under ONE PASS " & _
                "memory requirement (MULTI-PASS), during the last execution of the cursor")
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(160, 80)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 16)
        Me.Label15.TabIndex = 22
        Me.Label15.Text = "Elapsed Time:"
        Me.ToolTipText.SetToolTip(Me.Label15, "Elapsed time corresponding to this operation, accumulated over the past execution" & _
                "s")
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(160, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 16)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Disk Reads:"
        Me.ToolTipText.SetToolTip(Me.Label3, "Number of physical disk reads performed by the operation, accumulated over the pa" & _
                "st executions")
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(160, 48)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 16)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "Consistent Gets:"
        Me.ToolTipText.SetToolTip(Me.Label14, "Number of buffers retrieved in consistent mode, accumulated over the past executi" & _
                "ons")
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(160, 32)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 16)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "Output Rows:"
        Me.ToolTipText.SetToolTip(Me.Label13, "Number of rows produced by the row source, accumulated over the past executions")
        '
        'lbTempSpace
        '
        Me.lbTempSpace.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTempSpace.Location = New System.Drawing.Point(104, 96)
        Me.lbTempSpace.Name = "lbTempSpace"
        Me.lbTempSpace.Size = New System.Drawing.Size(56, 16)
        Me.lbTempSpace.TabIndex = 18
        '
        'lbSearchColumns
        '
        Me.lbSearchColumns.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSearchColumns.Location = New System.Drawing.Point(104, 80)
        Me.lbSearchColumns.Name = "lbSearchColumns"
        Me.lbSearchColumns.Size = New System.Drawing.Size(56, 16)
        Me.lbSearchColumns.TabIndex = 17
        '
        'lbIOCost
        '
        Me.lbIOCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbIOCost.Location = New System.Drawing.Point(72, 64)
        Me.lbIOCost.Name = "lbIOCost"
        Me.lbIOCost.Size = New System.Drawing.Size(88, 16)
        Me.lbIOCost.TabIndex = 16
        '
        'lbCpuCost
        '
        Me.lbCpuCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCpuCost.Location = New System.Drawing.Point(72, 48)
        Me.lbCpuCost.Name = "lbCpuCost"
        Me.lbCpuCost.Size = New System.Drawing.Size(88, 16)
        Me.lbCpuCost.TabIndex = 15
        '
        'lbBytes
        '
        Me.lbBytes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbBytes.Location = New System.Drawing.Point(72, 32)
        Me.lbBytes.Name = "lbBytes"
        Me.lbBytes.Size = New System.Drawing.Size(88, 16)
        Me.lbBytes.TabIndex = 14
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(272, 16)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Execution Plan Step Info:"
        Me.ToolTipText.SetToolTip(Me.Label12, "Additional information for the selected step in execution plan tree")
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(16, 96)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(96, 16)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "Temp Space:"
        Me.ToolTipText.SetToolTip(Me.Label11, "Temporary space usage of the operation (sort or hash-join)")
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(16, 80)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 16)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Search Columns:"
        Me.ToolTipText.SetToolTip(Me.Label9, "Number of index columns with start and stop keys (that is, the number of columns " & _
                "with matching predicates)")
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(16, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 16)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "IO Cost:"
        Me.ToolTipText.SetToolTip(Me.Label8, "IO cost of the operation")
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(16, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 16)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Cpu Cost:"
        Me.ToolTipText.SetToolTip(Me.Label7, "CPU cost of the operation")
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 16)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Bytes:"
        Me.ToolTipText.SetToolTip(Me.Label6, "Estimate of the number of bytes produced by the operation")
        '
        'tbFilterPredicates
        '
        Me.tbFilterPredicates.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFilterPredicates.Location = New System.Drawing.Point(384, 96)
        Me.tbFilterPredicates.Multiline = True
        Me.tbFilterPredicates.Name = "tbFilterPredicates"
        Me.tbFilterPredicates.ReadOnly = True
        Me.tbFilterPredicates.Size = New System.Drawing.Size(296, 48)
        Me.tbFilterPredicates.TabIndex = 3
        Me.tbFilterPredicates.Text = ""
        Me.ToolTipText.SetToolTip(Me.tbFilterPredicates, "Predicates used to filter rows before producing them")
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(384, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(128, 16)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Filter Predicates:"
        Me.ToolTipText.SetToolTip(Me.Label5, "Predicates used to filter rows before producing them")
        '
        'tbAccessPredicates
        '
        Me.tbAccessPredicates.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbAccessPredicates.Location = New System.Drawing.Point(384, 24)
        Me.tbAccessPredicates.Multiline = True
        Me.tbAccessPredicates.Name = "tbAccessPredicates"
        Me.tbAccessPredicates.ReadOnly = True
        Me.tbAccessPredicates.Size = New System.Drawing.Size(296, 48)
        Me.tbAccessPredicates.TabIndex = 1
        Me.tbAccessPredicates.Text = ""
        Me.ToolTipText.SetToolTip(Me.tbAccessPredicates, "Predicates used to locate rows in an access structure. For example, start or stop" & _
                " predicates for an index range scan")
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(384, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Access Predicates:"
        Me.ToolTipText.SetToolTip(Me.Label4, "Predicates used to locate rows in an access structure. For example, start or stop" & _
                " predicates for an index range scan")
        '
        'pnSeparator
        '
        Me.pnSeparator.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.pnSeparator.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnSeparator.Location = New System.Drawing.Point(0, 363)
        Me.pnSeparator.Name = "pnSeparator"
        Me.pnSeparator.Size = New System.Drawing.Size(692, 1)
        Me.pnSeparator.TabIndex = 9
        '
        'PlanView
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(692, 516)
        Me.Controls.Add(Me.pnSeparator)
        Me.Controls.Add(Me.pnInfo)
        Me.Controls.Add(Me.splitterOne)
        Me.Controls.Add(Me.pnPlan)
        Me.Controls.Add(Me.pnSql)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(700, 550)
        Me.Name = "PlanView"
        Me.ShowInTaskbar = False
        Me.Text = "Plan View"
        Me.pnSql.ResumeLayout(False)
        Me.pnPlan.ResumeLayout(False)
        Me.pnInfo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
