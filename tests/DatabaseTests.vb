Imports System.Linq

''' <summary>
''' The jobs that talk to the stand-in server (stubs/start-db.sh must be running). Each test puts
''' in the rows it reads. The trial allows ten Refresh clicks in a process: these take four, and the
''' test of that limit sets the count itself.
''' </summary>
Public Class DatabaseTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so this constructor runs before
    ''' every test and starts it with no windows open, which also closes any main window's
    ''' connection.
    ''' </summary>
    Public Sub New()
        CloseWindows()
    End Sub

    ''' <summary>
    ''' Orders the cursor rows by their vertical position, because the order of pnInfo.Controls need
    ''' not be the order on screen. The cast throws if the panel holds anything other than
    ''' CursorInfo rows.
    ''' </summary>
    Private Shared Function Rows(main As MainForm) As List(Of CursorInfo)
        Return main.pnInfo.Controls.Cast(Of CursorInfo).OrderBy(Function(row) row.Top).ToList()
    End Function

    ''' <summary>
    ''' Every call uses one Refresh click of the trial's count. The assertion requires that no modal
    ''' window appeared, so a Warning or an error message fails the caller.
    ''' </summary>
    Private Shared Sub Refresh(main As MainForm, clause As String)
        main.tbWhere.Text = clause
        Assert.Empty(Answering(Sub() main.btRefresh.PerformClick()))
    End Sub

    <Fact>
    Public Sub ConnectShowsTheDatabaseAndRemembersTheLogin()
        Dim main As MainForm = Shown(Of MainForm)()
        main.tbConnString.Text = ConnectString
        main.tbUsername.Text = "queryplan"
        main.tbPassword.Text = ""
        ' An empty password gives a window titled Error, and a password the server rejects gives
        ' Connection Error. In both cases the connection stays closed and the connection label
        ' stays hidden.
        Assert.Equal({"Error"}, Answering(Sub() main.btConnect.PerformClick()))
        main.tbPassword.Text = "wrong"
        Assert.Equal({"Connection Error"}, Answering(Sub() main.btConnect.PerformClick()))
        Assert.False(Oracle.isOpen)
        Assert.False(main.lbConnInfo.Visible)

        main.tbPassword.Text = "queryplan"
        Assert.Empty(Answering(Sub() main.btConnect.PerformClick()))
        ' The expected version is read from v$instance, so the label is checked against whatever
        ' the server holds. ORCL is the service part of ConnectString.
        Assert.Equal("Connected to ORCL[" & CStr(Sql("select version from v$instance")) & "] with user queryplan", main.lbConnInfo.Text)
        Assert.False(main.gbConnection.Visible)
        ' A successful login is recorded as user@connect string. Closing the main window also
        ' closes the connection.
        Assert.Equal("queryplan@" & ConnectString, RecConnList.GetRcList()(1).ToString())
        main.Close()
        Assert.False(Oracle.isOpen)
    End Sub

    <Fact>
    Public Sub ViewsMissingListsTheGrantsOfJustTheMissingViews()
        ' The DO block creates the role only when it is missing, because CREATE ROLE fails on an
        ' existing role and the role outlives each run. The REVOKE and GRANT then put it in a
        ' known state: it can read v$sql and v$sqltext, but not the other three views.
        Sql("DO $$ BEGIN IF NOT EXISTS (SELECT FROM pg_roles WHERE rolname = 'qp_partial') THEN CREATE ROLE qp_partial LOGIN PASSWORD 'qp_partial'; END IF; END $$")
        Sql("REVOKE SELECT ON v$sql_plan, dba_tables, dba_indexes FROM qp_partial; GRANT SELECT ON v$sql, v$sqltext TO qp_partial")
        Dim commands As String = Nothing
        Dim afterCheck As String = Nothing
        ' The upper-case user logs in as qp_partial because OracleConnection.Open folds user names
        ' to lower case. The handler runs when the missing-views dialog opens during Connect.
        Dim main As MainForm = Connect("QP_PARTIAL", "qp_partial",
            Sub(dialog)
                Dim window = DirectCast(dialog, ViewMiss)
                commands = window.tbCommands.Text
                ' The grants are restored before Check Again, so the dialog finds nothing missing.
                ' Its Close button then reads OK and the command box is empty, which makes
                ' afterCheck exactly "OK".
                Sql("GRANT SELECT ON v$sql_plan, dba_tables, dba_indexes TO qp_partial")
                window.btCheckAgain.PerformClick()
                afterCheck = window.btClose.Text & window.tbCommands.Text
                window.Close()
            End Sub)
        main.Close()

        ' Only the three revoked views are listed, in this order, and each line ends in CRLF.
        ' v$sql_plan appears as V_$SQL_PLAN.
        Assert.Equal("GRANT SELECT ON V_$SQL_PLAN TO QP_PARTIAL;" & vbCrLf &
                     "GRANT SELECT ON DBA_TABLES TO QP_PARTIAL;" & vbCrLf &
                     "GRANT SELECT ON DBA_INDEXES TO QP_PARTIAL;" & vbCrLf, commands)
        Assert.Equal("OK", afterCheck)
    End Sub

    <Fact>
    Public Sub RefreshShowsTheMatchingCursorsInTheClauseOrder()
        ' The marker rows left by earlier runs are removed first, so only the three rows inserted
        ' below can match.
        Sql("DELETE FROM v$sql WHERE sql_text LIKE '%QPTEST REFRESH%'")
        ' first_load_time is stored as text in the form YYYY-MM-DD/HH24:MI:SS and is set an
        ' interval before now. With the last-hour clause, the rows 30 minutes and 10 minutes old
        ' pass, and the one 2 hours old is left out.
        Dim insert As String = "INSERT INTO v$sql (sql_text, buffer_gets, executions, disk_reads, cpu_time, parsing_user_id, first_load_time) " &
                               "VALUES (@p0, @p1, 4, 12, 8000000, @p2, to_char(localtimestamp(0) - @p3::interval, 'YYYY-MM-DD/HH24:MI:SS'))"
        Sql(insert, "select 'QPTEST REFRESH' a from dual", 500, 10, "30 minutes")
        ' This buffer_gets value of 3000000000 is above Int32's range, so it has to come through
        ' as a 64-bit value. The check against "3000000000" confirms that.
        Sql(insert, "select 'QPTEST REFRESH' b from dual", 3000000000L, 10, "10 minutes")
        Sql(insert, "select 'QPTEST REFRESH' c from dual", 2000, 10, "2 hours")
        Dim choices As New ComboBox
        WhePred.LoadCombo(choices)
        ' The clause is taken from WhePred's own list, so the test follows whatever SQL that
        ' choice produces.
        Dim lastHour As String = choices.Items.Cast(Of WhePred).Single(Function(p) p.Description = "parsed after 1 hour ago").Clause

        Dim main As MainForm = Connect("queryplan", "queryplan")
        ' Row c is filtered out by age. Ordering by buffer_gets descending puts b (3000000000)
        ' before a (500).
        Refresh(main, "upper(sql_text) like '%QPTEST REFRESH%' AND " & lastHour & " order by buffer_gets desc")
        Dim shown As List(Of CursorInfo) = Rows(main)

        ' 31 identical rows are one more than the list shows. Refresh then raises a Warning and
        ' keeps 30 rows.
        Sql("DELETE FROM v$sql WHERE sql_text = @p0; INSERT INTO v$sql (sql_text) SELECT @p0 FROM generate_series(1, 31)", "select 'QPTEST MANY' from dual")
        main.tbWhere.Text = "sql_text like '%QPTEST MANY%'"
        Assert.Equal({"Warning"}, Answering(Sub() main.btRefresh.PerformClick()))
        Assert.Equal(30, main.pnInfo.Controls.Count)

        ' The counter is saved and restored, so setting it to the limit of 10 for this check
        ' doesn't change the count that the other Refresh calls use.
        Dim clicks As Short = GlobItems.CountRefreshClicked
        GlobItems.CountRefreshClicked = 10
        Assert.Equal({"Trial Limitation Message"}, Answering(Sub() main.btRefresh.PerformClick()))
        GlobItems.CountRefreshClicked = clicks
        main.Close()

        Assert.Equal({"select 'QPTEST REFRESH' b from dual", "select 'QPTEST REFRESH' a from dual"}, shown.Select(Function(row) row.SQLText))
        ' shown(1) is row a. The user id 10 is shown as 10 (POSTGRES). Disk reads per execution
        ' are 12 / 4 = 3. CPU time per execution is 8000000 / 4 = 2000000 µs, shown as 2.0 s.
        Assert.Equal({"10 (POSTGRES)", "3", "2.0 s", "4"}, {shown(1).ParsingUserId, shown(1).lbDiskReadsExec.Text, shown(1).lbCpuTimeExec.Text, shown(1).lbExecutions.Text})
        Assert.Equal("3000000000", shown(0).lbBufferGets.Text)
    End Sub

    <Fact>
    Public Sub ViewPlanShowsTheTreeTextAndStatisticsOfTheCursor()
        ' All rows for this cursor's fixed address are cleared from every view the plan window
        ' reads.
        For Each table As String In {"v$sql", "v$sqltext", "v$sql_plan", "v$sql_plan_statistics_all"}
            Sql("DELETE FROM " & table & " WHERE address = decode('C0FFEE01', 'hex')")
        Next
        Sql("DELETE FROM dba_tables WHERE owner = 'QP'; DELETE FROM dba_indexes WHERE owner = 'QP'")
        Dim pieces As String() = {"select /* QPTEST PLAN */ e.name ", "from emp e, dept d ", "where e.dept = d.id"}
        Sql("INSERT INTO v$sql (address, hash_value, child_number, sql_text, executions) VALUES (decode('C0FFEE01', 'hex'), 4242, 0, @p0, 1)", String.Concat(pieces))
        ' The text pieces are inserted out of order, so the joined text checked later shows that
        ' the plan window orders the pieces by piece number.
        For Each piece As Integer In {2, 0, 1}
            Sql("INSERT INTO v$sqltext VALUES (decode('C0FFEE01', 'hex'), 4242, @p0, @p1)", piece, pieces(piece))
        Next
        ' Steps 2 and 3 share parent 1 with positions 2 and 1. The tree therefore shows the INDEX
        ' step before the TABLE ACCESS step. Null optimizer, options and cardinality are left out
        ' of the node texts.
        Sql("INSERT INTO v$sql_plan (address, hash_value, child_number, id, parent_id, operation, options, object_owner, object_name, optimizer, position, cost, cardinality, bytes, filter_predicates) " &
            "SELECT decode('C0FFEE01', 'hex'), 4242, 0, * FROM (VALUES " &
            "(0, NULL, 'SELECT STATEMENT', NULL, NULL, NULL, 'ALL_ROWS', 0, 5, NULL, NULL, NULL), " &
            "(1, 0, 'HASH JOIN', NULL, NULL, NULL, NULL, 1, 5, 14, NULL, NULL), " &
            "(2, 1, 'TABLE ACCESS', 'FULL', 'QP', 'EMP', NULL, 2, 3, 14, 280, 'E.SAL>0'), " &
            "(3, 1, 'INDEX', 'FULL SCAN', 'QP', 'DEPT_PK', NULL, 1, 1, 4, NULL, NULL)) AS steps")
        ' These statistics belong to step 2, the EMP full table access. Its elapsed time of 1500
        ' µs is shown as 1.5 ms.
        Sql("INSERT INTO v$sql_plan_statistics_all VALUES (decode('C0FFEE01', 'hex'), 4242, 0, 2, 14, 7, 2, 1500, 'OPTIMAL')")
        Sql("INSERT INTO dba_tables VALUES ('QP', 'EMP', 3000000000, '2026-01-02 03:04:05'); INSERT INTO dba_indexes VALUES ('QP', 'DEPT_PK', 4, '2026-01-02 03:04:05')")

        Dim main As MainForm = Connect("queryplan", "queryplan")
        Refresh(main, "upper(sql_text) like '%QPTEST PLAN%'")
        Dim row As CursorInfo = Rows(main).Single()
        row.btOpen.PerformClick()
        Assert.Empty(Answering(Sub() row.btPlan.PerformClick()))
        Dim plan As PlanView = Application.OpenForms.OfType(Of PlanView).Single()
        Dim root As TreeNode = plan.tvPlan.Nodes.Cast(Of TreeNode).Single()
        Dim join As TreeNode = root.Nodes.Cast(Of TreeNode).Single()
        ' Children follow position, so Nodes(1) is the TABLE ACCESS FULL step on QP.EMP. Selecting
        ' it fills the detail labels from its statistics row and its dba_tables row.
        Dim fullScan As TreeNode = join.Nodes(1)
        plan.tvPlan.SelectedNode = fullScan
        Dim details As String() = {plan.lbOutputRows.Text, plan.lbConsistentGets.Text, plan.lbDiskReads.Text, plan.lbElapsedTime.Text,
                                   plan.lbLastExecution.Text, plan.lbBytes.Text, plan.tbFilterPredicates.Text, plan.tbAccessPredicates.Text,
                                   plan.lbObjNumRows.Text, plan.lbObjLastAnalyzed.Text}
        Dim sqlText As String = plan.tbSqlText.Text
        plan.Close()
        main.Close()

        Assert.Equal("select /* QPTEST PLAN */ e.name from emp e, dept d where e.dept = d.id", sqlText)
        Assert.Equal("SELECT STATEMENT Optimizer=ALL_ROWS Cost=5", root.Text)
        Assert.Equal("HASH JOIN Cost=5 Cardinality=14", join.Text)
        Assert.Equal({"INDEX FULL SCAN on QP.DEPT_PK Cost=1 Cardinality=4", "TABLE ACCESS FULL on QP.EMP Cost=3 Cardinality=14"},
                     join.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        ' The access predicates are blank because step 2 has none. The last-analyzed time is shown
        ' with a dash between date and time.
        Assert.Equal({"14", "7", "2", "1.5 ms", "OPTIMAL", "280", "E.SAL>0", "", "3000000000", "2026-01-02-03:04:05"}, details)
    End Sub

    <Fact>
    Public Sub DisconnectClearsTheCursorsAndClosesTheConnection()
        Sql("DELETE FROM v$sql WHERE sql_text = @p0", "select 'QPTEST DISCONNECT' from dual")
        Sql("INSERT INTO v$sql (sql_text, executions) VALUES (@p0, 1)", "select 'QPTEST DISCONNECT' from dual")
        Dim main As MainForm = Connect("queryplan", "queryplan")
        Refresh(main, "sql_text like '%QPTEST DISCONNECT%'")
        Assert.Single(Rows(main))

        ' Disconnect empties the cursor panel, closes the connection and shows the connection box
        ' again. It also puts the login just used first in the recent list.
        main.btDisconnect.PerformClick()
        Assert.Empty(main.pnInfo.Controls)
        Assert.False(Oracle.isOpen)
        Assert.True(main.gbConnection.Visible)
        Assert.Equal("queryplan@" & ConnectString, main.cbRecent.Items(0).ToString())
        main.Close()
    End Sub
End Class
