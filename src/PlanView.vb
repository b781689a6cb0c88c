' Loads and shows the execution plan of one cached cursor, named by address, hash value and child
' number, from Oracle dynamic views. LoadInfo runs up to five queries in order. The first reads
' the SQL text, and the second reads the base plan rows into a Hashtable keyed by step ID. The
' last three are optional and add run-time and table or index statistics to nodes already in that
' table; the nodes are then linked to their parents and placed in the TreeView. Each optional
' query runs only when its GlobItems flag is set, selecting a tree node copies that step's figures
' into the labels, and closing the form notifies the CursorInfo that opened it.
Imports System.Data.OracleClient

Public Class PlanView

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Kept so the Closing handler can tell the calling CursorInfo that this window is gone.
    ''' </summary>
    Private callerRef As CursorInfo
    ''' <summary>
    ''' Guards tvPlan_AfterSelect. Without a plan, the tree holds only a plain text TreeNode, which
    ''' cannot be cast to PlanNode.
    ''' </summary>
    Private hasPlan As Boolean

    ''' <summary>
    ''' Address is passed as hex text and turned into RAW by HEXTORAW, while HashValue is text
    ''' turned into a number by TO_NUMBER. Every query below adds all its bind values again
    ''' immediately before its own executeQuery call.
    ''' </summary>
    Public Sub LoadInfo(ByVal caller As CursorInfo, ByVal Address As String, ByVal HashValue As String, ByVal ChildNumber As Integer)

        Dim sql As String
        Dim plnBasicInfoReader As OracleDataReader
        Dim plnStatsInfoReader As OracleDataReader
        Dim plnExtInfoReader As OracleDataReader

        Dim PlanTable As Hashtable
        Dim NewPlanNode As PlanNode
        Dim PlanNode As PlanNode
        Dim PlanNodeId As Integer
        Dim ExtPlanNode As PlanNode
        Dim ExtPlanNodeId As Integer


        Me.callerRef = caller

        'retrieve the complete sql text
        If GlobItems.VSQLTEXTAvailable Then
            ' V$SQLTEXT splits a statement into pieces, so ordering by piece and appending each
            ' row rebuilds the full text.
            sql = "select SQL_TEXT from v$sqltext where address = HEXTORAW(:a) AND HASH_VALUE = TO_NUMBER(:h) order by piece"
            Oracle.addParameter("a", OracleType.VarChar, Address)
            Oracle.addParameter("h", OracleType.VarChar, HashValue)
            plnBasicInfoReader = Oracle.executeQuery(sql)

            If Not plnBasicInfoReader Is Nothing Then
                Do While Oracle.CRead(plnBasicInfoReader)
                    tbSqlText.Text &= Oracle.CGetString(plnBasicInfoReader, 0)
                Loop
                plnBasicInfoReader.Close()
                plnBasicInfoReader.Dispose()
            Else
                ' A reader of Nothing is treated as a failed query, and the text box shows an
                ' error marker instead of the statement.
                tbSqlText.Text = "[Error: select statement could not be retrieved]"
            End If
        Else
            tbSqlText.Text = "[WARNING] " + GlobItems.ViewMissingText("V$SQLTEXT", "complete select statement")
        End If


        'retrieve basic plan information for the chosen cursor
        sql = "select " +
                "ID,PARENT_ID,OPERATION,OPTIONS,OBJECT_OWNER,OBJECT_NAME,OPTIMIZER,POSITION,COST,CARDINALITY,BYTES,"
        ' When the predicate columns are unavailable, six constant placeholders keep the row at 17
        ' columns. This keeps ordinals 11 to 16 read below valid: the four numbers become -1 and
        ' both predicates become 'n/a'.
        If GlobItems.PredicatesAvailable Then
            sql &= "SEARCH_COLUMNS,TEMP_SPACE,CPU_COST,IO_COST,ACCESS_PREDICATES,FILTER_PREDICATES "
        Else
            sql &= "-1, -1, -1, -1,'n/a','n/a' "
        End If
        sql &= "from v$sql_plan where address = HEXTORAW(:a) AND HASH_VALUE = TO_NUMBER(:h) AND CHILD_NUMBER = :c "
        Oracle.addParameter("a", OracleType.VarChar, Address)
        Oracle.addParameter("h", OracleType.VarChar, HashValue)
        Oracle.addParameter("c", OracleType.Number, ChildNumber)
        plnBasicInfoReader = Oracle.executeQuery(sql)
        ' Nodes are keyed by plan step ID so later queries and the parent linking can find them.
        ' Hashtable.Add throws if the same ID is read twice.
        PlanTable = New Hashtable

        If Not plnBasicInfoReader Is Nothing Then

            Do While Oracle.CRead(plnBasicInfoReader)
                'add nodes to the table
                NewPlanNode = New PlanNode
                NewPlanNode.Id = Oracle.CGetInt32(plnBasicInfoReader, 0)
                NewPlanNode.ParentId = Oracle.CGetInt32(plnBasicInfoReader, 1)
                NewPlanNode.Operation = Oracle.CGetString(plnBasicInfoReader, 2)
                NewPlanNode.Options = Oracle.CGetString(plnBasicInfoReader, 3)
                NewPlanNode.ObjectOwner = Oracle.CGetString(plnBasicInfoReader, 4)
                NewPlanNode.ObjectName = Oracle.CGetString(plnBasicInfoReader, 5)
                NewPlanNode.Optimizer = Oracle.CGetString(plnBasicInfoReader, 6)
                NewPlanNode.Position = Oracle.CGetInt32(plnBasicInfoReader, 7)
                NewPlanNode.Cost = Oracle.CGetInt64(plnBasicInfoReader, 8)
                NewPlanNode.Cardinality = Oracle.CGetInt64(plnBasicInfoReader, 9)
                NewPlanNode.Bytes = Oracle.CGetInt64(plnBasicInfoReader, 10)
                NewPlanNode.SearchColumns = Oracle.CGetInt32(plnBasicInfoReader, 11)
                NewPlanNode.TempSpace = Oracle.CGetInt64(plnBasicInfoReader, 12)
                NewPlanNode.CpuCost = Oracle.CGetInt64(plnBasicInfoReader, 13)
                NewPlanNode.IoCost = Oracle.CGetInt64(plnBasicInfoReader, 14)
                NewPlanNode.AccessPredicates = Oracle.CGetString(plnBasicInfoReader, 15)
                NewPlanNode.FilterPredicates = Oracle.CGetString(plnBasicInfoReader, 16)
                'set default values for statistics if not available
                NewPlanNode.OutputRows = DB_INTEGER_NULL
                NewPlanNode.CrBufferGets = DB_INTEGER_NULL
                NewPlanNode.DiskReads = DB_INTEGER_NULL
                NewPlanNode.ElapsedTime = DB_INTEGER_NULL
                NewPlanNode.LastExecution = DB_STRING_NULL
                'set default values for object statistics if not available
                NewPlanNode.ObjectNumRows = DB_INTEGER_NULL
                NewPlanNode.ObjectLastAnalyzed = DB_STRING_NULL
                PlanTable.Add(NewPlanNode.Id, NewPlanNode)
                'complete the node
                NewPlanNode.Complete()
            Loop 'read all records of basic info

            plnBasicInfoReader.Close()
            plnBasicInfoReader.Dispose()

        End If

        'retrieve actual run-time statistics if running on 9.2
        If GlobItems.VSQL_PLAN_STATISTICS_ALLAvailable Then
            sql = "select ID,OUTPUT_ROWS,CR_BUFFER_GETS,DISK_READS,ELAPSED_TIME,LAST_EXECUTION "
            sql &= "from v$sql_plan_statistics_all where address = HEXTORAW(:a) AND HASH_VALUE = TO_NUMBER(:h) AND CHILD_NUMBER = :c "

            Oracle.addParameter("a", OracleType.VarChar, Address)
            Oracle.addParameter("h", OracleType.VarChar, HashValue)
            Oracle.addParameter("c", OracleType.Number, ChildNumber)
            plnStatsInfoReader = Oracle.executeQuery(sql)

            If Not plnStatsInfoReader Is Nothing Then
                ' Finally closes and disposes the reader even if reading or casting throws; the
                ' exception still propagates out of LoadInfo.
                Try
                    Do While Oracle.CRead(plnStatsInfoReader)
                        PlanNodeId = Oracle.CGetInt32(plnStatsInfoReader, 0)
                        PlanNode = CType(PlanTable(PlanNodeId), PlanNode)
                        PlanNode.OutputRows = Oracle.CGetInt64(plnStatsInfoReader, 1)
                        PlanNode.CrBufferGets = Oracle.CGetInt64(plnStatsInfoReader, 2)
                        PlanNode.DiskReads = Oracle.CGetInt64(plnStatsInfoReader, 3)
                        PlanNode.ElapsedTime = Oracle.CGetInt64(plnStatsInfoReader, 4)
                        PlanNode.LastExecution = Oracle.CGetString(plnStatsInfoReader, 5)
                    Loop
                Finally
                    plnStatsInfoReader.Close()
                    plnStatsInfoReader.Dispose()
                End Try
            End If
        End If

        'retrieve object statistics - this requires DBA access
        If GlobItems.DBA_TABLESAvailable Then
            ' The join on owner and name matches only steps whose object is a table. LAST_ANALYZED
            ' is formatted as text in the form YYYY-MM-DD-HH24:MI:SS and stored as a string.
            sql = "select p.ID,t.NUM_ROWS,TO_CHAR(t.LAST_ANALYZED,'YYYY-MM-DD-HH24:MI:SS')"
            sql &= "from v$sql_plan p, dba_tables t where p.address = HEXTORAW(:a) AND p.HASH_VALUE = TO_NUMBER(:h) AND p.CHILD_NUMBER = :c AND p.OBJECT_OWNER = t.OWNER and p.OBJECT_NAME = t.TABLE_NAME"

            Oracle.addParameter("a", OracleType.VarChar, Address)
            Oracle.addParameter("h", OracleType.VarChar, HashValue)
            Oracle.addParameter("c", OracleType.Number, ChildNumber)
            plnExtInfoReader = Oracle.executeQuery(sql)

            If Not plnExtInfoReader Is Nothing Then
                Try
                    Do While Oracle.CRead(plnExtInfoReader)
                        ExtPlanNodeId = Oracle.CGetInt32(plnExtInfoReader, 0)
                        ExtPlanNode = CType(PlanTable(ExtPlanNodeId), PlanNode)
                        ExtPlanNode.ObjectNumRows = Oracle.CGetInt64(plnExtInfoReader, 1)
                        ExtPlanNode.ObjectLastAnalyzed = Oracle.CGetString(plnExtInfoReader, 2)
                    Loop
                Finally
                    plnExtInfoReader.Close()
                    plnExtInfoReader.Dispose()
                End Try
            End If
        End If


        'when indexes are the object
        If GlobItems.DBA_INDEXESAvailable Then
            ' This is the same lookup against index statistics. It runs after the table query, so
            ' a step matching both keeps the index figures.
            sql = "select p.ID,t.NUM_ROWS,TO_CHAR(t.LAST_ANALYZED,'YYYY-MM-DD-HH24:MI:SS')"
            sql &= "from v$sql_plan p, dba_indexes t where p.address = HEXTORAW(:a) AND p.HASH_VALUE = TO_NUMBER(:h) AND p.CHILD_NUMBER = :c AND p.OBJECT_OWNER = t.OWNER and p.OBJECT_NAME = t.INDEX_NAME"

            Oracle.addParameter("a", OracleType.VarChar, Address)
            Oracle.addParameter("h", OracleType.VarChar, HashValue)
            Oracle.addParameter("c", OracleType.Number, ChildNumber)
            plnExtInfoReader = Oracle.executeQuery(sql)

            If Not plnExtInfoReader Is Nothing Then
                Try
                    Do While Oracle.CRead(plnExtInfoReader)
                        ExtPlanNodeId = Oracle.CGetInt32(plnExtInfoReader, 0)
                        ExtPlanNode = CType(PlanTable(ExtPlanNodeId), PlanNode)
                        ExtPlanNode.ObjectNumRows = Oracle.CGetInt64(plnExtInfoReader, 1)
                        ExtPlanNode.ObjectLastAnalyzed = Oracle.CGetString(plnExtInfoReader, 2)
                    Loop
                Finally
                    plnExtInfoReader.Close()
                    plnExtInfoReader.Dispose()
                End Try
            End If
        End If

        ' The table is empty either when the plan query returned Nothing or when it returned no
        ' rows for this child cursor.
        If PlanTable.Count = 0 Then
            'apparently no plan available
            tvPlan.Nodes.Add("[execution plan not available for this statement]")
            hasPlan = False
        Else
            hasPlan = True
            'assign children to the correct parents
            Dim currNodeEnum As DictionaryEntry
            ' The first pass only links nodes. A node whose ParentId equals DB_INTEGER_NULL is
            ' treated as a root. Every other node is handed to its parent together with its
            ' Position, because Hashtable enumeration order is undefined and gives no sibling
            ' order. A ParentId missing from PlanTable would leave PlanNode as Nothing.
            For Each currNodeEnum In PlanTable
                ExtPlanNode = CType(currNodeEnum.Value, PlanNode)
                If ExtPlanNode.ParentId <> DB_INTEGER_NULL Then
                    PlanNode = CType(PlanTable(ExtPlanNode.ParentId), PlanNode)
                    PlanNode.addChild(ExtPlanNode.Position, ExtPlanNode)
                Else
                    'set root node(s) in the TreeView and as the selected node
                    Me.tvPlan.Nodes.Add(ExtPlanNode)
                    ' If several roots exist, each one is added to the tree and the last one
                    ' enumerated ends up selected.
                    Me.tvPlan.SelectedNode = ExtPlanNode
                End If
            Next

            'populate each node sorted by position (access path plan)
            Dim extNodeEnum As DictionaryEntry
            ' The second pass runs only after every child is linked, so populateNodes sees each
            ' node's complete set of children.
            For Each extNodeEnum In PlanTable
                ExtPlanNode = CType(extNodeEnum.Value, PlanNode)
                ExtPlanNode.populateNodes()
            Next
        End If

        ' Expanding shows the whole plan at once, and Select gives the tree keyboard focus.
        Me.tvPlan.ExpandAll()
        tvPlan.Select()
    End Sub

    Private Sub PlanView_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Lets the CursorInfo that opened this window react to its closing.
        Me.callerRef.notifyPlanWindowClosed()
    End Sub

    Private Sub tvPlan_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvPlan.AfterSelect
        ' This check runs for every selection, including the one set while LoadInfo builds the
        ' tree.
        If Me.hasPlan Then
            Dim selectedPlanStep As PlanNode = CType(Me.tvPlan.SelectedNode, PlanNode)

            lbBytes.Text = GlobItems.GText(selectedPlanStep.Bytes)
            lbCpuCost.Text = GlobItems.GText(selectedPlanStep.CpuCost)
            lbIOCost.Text = GlobItems.GText(selectedPlanStep.IoCost)
            lbSearchColumns.Text = GlobItems.GText(selectedPlanStep.SearchColumns)
            lbTempSpace.Text = GlobItems.GText(selectedPlanStep.TempSpace)
            tbAccessPredicates.Text = GlobItems.GText(selectedPlanStep.AccessPredicates)
            tbFilterPredicates.Text = GlobItems.GText(selectedPlanStep.FilterPredicates)
            lbLastExecution.Text = GlobItems.GText(selectedPlanStep.LastExecution)
            lbOutputRows.Text = GlobItems.GText(selectedPlanStep.OutputRows)
            lbConsistentGets.Text = GlobItems.GText(selectedPlanStep.CrBufferGets)
            lbDiskReads.Text = GlobItems.GText(selectedPlanStep.DiskReads)
            ' ElapsedTime uses GTextMicros instead of GText, because V$SQL_PLAN_STATISTICS_ALL
            ' reports elapsed time in microseconds.
            lbElapsedTime.Text = GlobItems.GTextMicros(selectedPlanStep.ElapsedTime)
            lbObjNumRows.Text = GlobItems.GText(selectedPlanStep.ObjectNumRows)
            lbObjLastAnalyzed.Text = GlobItems.GText(selectedPlanStep.ObjectLastAnalyzed)

        End If
    End Sub
End Class
