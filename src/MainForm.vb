' Drives the main window of an Oracle cursor browser: it takes a connection string, user and
' password, opens the connection through the Oracle helper, and lists rows of V$SQL as CursorInfo
' controls stacked in a panel. Settings such as the saved-password flag, the recent-connection
' count and the window position are read through RegFnc on load and written back on change or on
' close. License.checkH gates both connecting and refreshing, and in the trial case it caps
' refreshes per session. Connecting must come first, because refresh needs an open connection, the
' database date and the user list that connecting fills in.
Imports System.ComponentModel

Public Class MainForm

#Region " Definitions "

    ''' <summary>
    ''' Panel heights in pixels. Connecting shrinks the connection panel from 170 to 30 and
    ''' disconnecting grows it back, in steps of 5. That is 29 assignments (170, 165, ..., 30), and
    ''' it ends exactly on 30 because 140 is a multiple of 5.
    ''' </summary>
    Const INITIAL_HEIGHT_CONNECTION_PANEL As Integer = 170
    Const CONNECTED_HEIGHT_CONNECTION_PANEL As Integer = 30

#End Region

#Region " Module Level Variables"

    ''' <summary>
    ''' Date taken from the database at connect time, or the local date when the connection failed.
    ''' Refresh checks the licence against both this value and Today.
    ''' </summary>
    Dim DBSysDate As Date

#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'The main entry point for the application.
    <STAThread()> Public Shared Sub Main()
        Application.Run(New MainForm())
    End Sub

#Region " Private methods "

    Private Sub expMessage()
        MessageBox.Show("Your trial period has expired. You must now purchase a license or uninstall Query Plan." & vbCrLf & "You can buy your license at www.garsanix.example. After obtaining your license, paste it in the license window and this installation will work again.", "Expiration Message")
    End Sub

    ''' <summary>
    ''' Shown once the session's refresh count goes past 10 in the trial case.
    ''' </summary>
    Private Sub clickRefreshMessage()
        MessageBox.Show("This trial version has the limitation of a maximum 10 clicks in the Refresh button per session." & vbCrLf & _
                        "The click count is reset to 0 if you close and restart Query Plan." & vbCrLf & vbCrLf & _
                        "The Licensed Version does not have such limitation. You can buy your license at www.garsanix.example. After obtaining your license, paste it in the license window and this installation will convert automatically to the Licensed Version.", "Trial Limitation Message")
    End Sub

    ''' <summary>
    ''' Checks run in order (licence, connection string, username, password) and stop at the first
    ''' failure with a message. After that the connection is opened, and only if it is open does the
    ''' panel collapse, the status label appear and the user list load.
    ''' </summary>
    Private Sub btConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btConnect.Click
        Dim datasource As String
        Dim DBName As String
        Dim ViewsAvailable As Boolean

        ' A result of 0 for today's date blocks connecting altogether.
        If License.checkH(Today) = 0 Then
            expMessage()
            Exit Sub
        End If

        datasource = tbConnString.Text
        If datasource = "" Then
            MsgBox("Please select or type a connection string.", , "Error")
            Exit Sub
        End If

        If tbUsername.Text = "" Then
            MsgBox("Please type the username.", , "Error")
            Exit Sub
        End If

        If tbPassword.Text = "" Then
            MsgBox("Please type the password.", , "Error")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' DBName is passed along with the credentials and later shown in the status label.
        Oracle.openConnection(datasource, tbUsername.Text, tbPassword.Text, DBName)

        ' The view check runs even if the open failed, but its result is only acted on after a
        ' successful connection.
        ViewsAvailable = GlobItems.CheckViews()

        ' The fallback to Today guarantees DBSysDate always holds a date for the licence check in
        ' btRefresh_Click.
        If Oracle.isOpen Then
            DBSysDate = Oracle.querySysdate
        Else
            DBSysDate = Today
        End If


        Me.Cursor = Cursors.Arrow

        If Oracle.isOpen Then
            ' Stored in upper case, so later code sees the name in that form regardless of how it
            ' was typed.
            GlobItems.ConnectedUser = tbUsername.Text.ToUpper
            gbConnection.Visible = False
            gbRecentOpt.Visible = False
            For i As Integer = INITIAL_HEIGHT_CONNECTION_PANEL To CONNECTED_HEIGHT_CONNECTION_PANEL Step -5
                pnConnection.Height = i
            Next
            btDisconnect.Visible = True
            lbConnInfo.Visible = True
            ' Both controls move to the top so they stay visible inside the 30-pixel collapsed
            ' panel.
            btDisconnect.Top = 4
            lbConnInfo.Top = 4
            lbConnInfo.Text = "Connected to " & DBName & " with user " & tbUsername.Text
            ' The dialog is modal, so GetUsers runs only after the user closes it.
            If Not ViewsAvailable Then
                Dim DlgViewMiss As ViewMiss
                DlgViewMiss = New ViewMiss
                DlgViewMiss.ShowDialog()
            End If
            GetUsers()
        End If
    End Sub


    ''' <summary>
    ''' Closes the connection, removes and disposes every cursor control, then restores the
    ''' full-height connection panel and refills the recent-connections combo.
    ''' </summary>
    Private Sub btDisconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDisconnect.Click
        Dim ls As Collection
        Dim lc As CursorInfo
        Dim it As CursorInfo

        Me.Cursor = Cursors.WaitCursor

        Oracle.closeConnection()

        'clean the screen from cursor info
        ls = New Collection
        ' The controls are copied to a separate collection first, because removing items from
        ' pnInfo.Controls while enumerating it would disturb the enumeration.
        For Each lc In pnInfo.Controls
            ls.Add(lc)
        Next

        For Each it In ls
            pnInfo.Controls.Remove(it)
            it.Dispose()
        Next

        ls = Nothing


        Me.Cursor = Cursors.Arrow

        btDisconnect.Visible = False
        lbConnInfo.Visible = False
        For i As Integer = CONNECTED_HEIGHT_CONNECTION_PANEL To INITIAL_HEIGHT_CONNECTION_PANEL Step 5
            pnConnection.Height = i
        Next
        gbConnection.Visible = True
        gbRecentOpt.Visible = True

        ' Reload combo box of recent connections
        reloadRecConnListIntoComboBox()
    End Sub


    ''' <summary>
    ''' Order matters here: the keys are created before any registry read, and the maximum size is
    ''' applied to RecConnList before the list is loaded and copied into the combo box.
    ''' </summary>
    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim maxSize As Integer
        Dim formLocation As Point
        Dim formSize As Size

        pnConnection.Height = INITIAL_HEIGHT_CONNECTION_PANEL

        RegFnc.createKeys()

        License.SetLicense(RegFnc.getLicense)

        ckSavePassword.Checked = RegFnc.getRCSavePasswdCfg
        maxSize = RegFnc.getRCNumSaved
        tbNumSaved.Text = CStr(maxSize)
        RecConnList.SetMaxSize(maxSize)

        RecConnList.Load()
        reloadRecConnListIntoComboBox()

        ' The saved position is applied only when the stored height is not REGISTRY_INTEGER_NULL;
        ' otherwise the designer's location and size stay.
        RegFnc.getFormPos("Main", formLocation, formSize)
        If Not formSize.Height = RegFnc.REGISTRY_INTEGER_NULL Then
            Me.Location = formLocation
            Me.Size = formSize
        End If

    End Sub

    ''' <summary>
    ''' Writes at once on every toggle. Assigning Checked in the load handler also raises this event
    ''' when the value changes, which writes the loaded value straight back.
    ''' </summary>
    Private Sub ckSavePassword_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckSavePassword.CheckedChanged
        RegFnc.saveRCSavePasswdCfg(ckSavePassword.Checked)
    End Sub

    ''' <summary>
    ''' Accepts only integers from 3 to 30. Setting e.Cancel keeps focus in the box until the value
    ''' is valid, and only then is it saved and applied. For example, "2" and "abc" are rejected,
    ''' while "15" is saved.
    ''' </summary>
    Private Sub tbNumSaved_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbNumSaved.Validating
        Dim newNum As Integer
        Try
            ' CInt throws on text such as "abc" or an empty box, which lands in the Catch. Decimal
            ' text is rounded instead, so "12.6" becomes 13.
            newNum = CInt(tbNumSaved.Text)
        Catch ex As Exception
            MessageBox.Show("Please type a valid integer number.", "Validation Error")
            e.Cancel = True
            Exit Sub
        End Try
        If newNum < 3 Or newNum > 30 Then
            MessageBox.Show("Please type a number between 3 and 30.", "Validation Error")
            e.Cancel = True
            Exit Sub
        End If

        RegFnc.saveRCNumSaved(newNum)
        RecConnList.SetMaxSize(newNum)
    End Sub

    ''' <summary>
    ''' Clears the combo and refills it so it mirrors the current contents and order of
    ''' RecConnList.GetRcList.
    ''' </summary>
    Private Sub reloadRecConnListIntoComboBox()
        Dim rc As RecConn

        cbRecent.Items.Clear()
        For Each rc In RecConnList.GetRcList
            cbRecent.Items.Add(rc)
        Next
    End Sub

    ''' <summary>
    ''' Fills the three fields from the chosen recent entry. SelectedIndex -1 means nothing is
    ''' selected, which the key-press handlers set.
    ''' </summary>
    Private Sub cbRecent_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbRecent.SelectedIndexChanged
        If cbRecent.SelectedIndex <> -1 Then
            Dim rc As RecConn

            rc = cbRecent.SelectedItem
            tbUsername.Text = rc.username
            ' The saved password is copied only while saving passwords is enabled; otherwise the
            ' field is emptied.
            If ckSavePassword.Checked Then
                tbPassword.Text = rc.password
            Else
                tbPassword.Text = ""
            End If

            tbConnString.Text = rc.database

        End If
    End Sub

    ''' <summary>
    ''' Saves the recent connections (honouring the password flag) and the window position, then
    ''' closes any open connection.
    ''' </summary>
    Private Sub MainForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        RecConnList.Save(ckSavePassword.Checked)

        RegFnc.saveFormPos("Main", Me.Location, Me.Size)

        If Oracle.isOpen Then
            Oracle.closeConnection()
        End If

    End Sub

    ''' <summary>
    ''' Typing in any of the three fields clears the combo selection, so the combo no longer claims
    ''' the fields match an entry. The resulting SelectedIndexChanged sees -1 and does nothing.
    ''' </summary>
    Private Sub tbUsername_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbUsername.KeyPress
        cbRecent.SelectedIndex = -1
    End Sub

    Private Sub tbPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbPassword.KeyPress
        cbRecent.SelectedIndex = -1
    End Sub

    Private Sub tbConnString_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbConnString.KeyPress
        cbRecent.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Builds a Hashtable mapping user id to username from ALL_USERS, which refresh uses to label
    ''' the parsing user. When the reader is Nothing, the previous table (or Nothing) stays in
    ''' place.
    ''' </summary>
    Private Sub GetUsers()

        Dim j As Integer
        Dim name As String

        Dim myReader As OracleClient.OracleDataReader
        Dim SQLstr As String

        SQLstr = "SELECT USER_ID,USERNAME FROM ALL_USERS"

        myReader = Oracle.executeQuery(SQLstr)

        If Not myReader Is Nothing Then

            ' A fresh table on each connect keeps ids from an earlier connection from lingering.
            GlobItems.ListOfUsers = New Hashtable

            While Oracle.CRead(myReader)

                j = Oracle.CGetInt32(myReader, 0)
                name = Oracle.CGetString(myReader, 1)
                GlobItems.ListOfUsers.Add(j, name)
            End While

            myReader.Close()
            myReader.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Steps run in this order: licence check on both the local and database dates, open-connection
    ''' check, trial click count, V$SQL access check, then clearing the panel and running the query.
    ''' </summary>
    Private Sub btRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRefresh.Click
        Dim i As Integer
        Dim userId As Integer
        Dim userIdName As String
        Dim Col As CursorInfo

        Dim myReader As OracleClient.OracleDataReader
        Dim SQLstr As String

        Dim it As CursorInfo
        Dim ls As Collection

        'Check the license
        Dim HV1 As Integer
        Dim HV2 As Integer
        HV1 = License.checkH(Today)
        HV2 = License.checkH(DBSysDate)

        ' A 0 from either date blocks the refresh. A 1 from either date makes the click count:
        ' clicks 1 to 10 pass, and click 11 raises the count to 11, which is over 10, so it and
        ' every later click are refused.
        If HV1 = 0 Or HV2 = 0 Then
            expMessage()
            Exit Sub
        End If

        If Not Oracle.isOpen Then
            MessageBox.Show("Please connect first.", "Error - Not Connected")
            Exit Sub
        Else
            If HV1 = 1 Or HV2 = 1 Then
                GlobItems.CountRefreshClicked += 1
                If GlobItems.CountRefreshClicked > 10 Then
                    clickRefreshMessage()
                    Exit Sub
                End If
            End If
        End If

        'Check that all SELECT privileges for V_$SQL view are available
        If Not GlobItems.VSQLAvailable Then
            MessageBox.Show(GlobItems.ViewMissingText("V$SQL", "cursors"), "Error")
            Exit Sub
        End If

        'make sure that our panel is empty before inserting new data
        i = 1
        Me.Cursor = Cursors.WaitCursor

        ls = New Collection
        For Each Col In pnInfo.Controls
            ls.Add(Col)
        Next
        For Each it In ls
            pnInfo.Controls.Remove(it)
            it.Dispose()
        Next
        ls = Nothing


        ' When FETCHES is unavailable, a literal -1 takes its place so column 3 and every later
        ' index still line up with the reads below.
        SQLstr = "select SQL_TEXT,RUNTIME_MEM,SORTS,"
        If GlobItems.FetchesInVSQLAvailable Then
            SQLstr = SQLstr & "FETCHES,"
        Else
            SQLstr = SQLstr & "-1,"
        End If
        SQLstr = SQLstr & "EXECUTIONS, PARSE_CALLS, DISK_READS," & _
                          "BUFFER_GETS,ROWS_PROCESSED,OPTIMIZER_COST,OPTIMIZER_MODE,PARSING_USER_ID,RAWTOHEX(ADDRESS),TO_CHAR(HASH_VALUE),CHILD_NUMBER,MODULE,ACTION,CPU_TIME,ELAPSED_TIME,FIRST_LOAD_TIME from v$sql "
        ' The WHERE text is appended exactly as typed, after the trailing space in "from v$sql ".
        If tbWhere.Text <> "" Then
            SQLstr = SQLstr & "where " & tbWhere.Text
        End If

        myReader = Oracle.executeQuery(SQLstr)

        If Not myReader Is Nothing Then

            While Oracle.CRead(myReader)
                ' i starts at 1 and rises with each added control, so 30 rows are shown. Reading a
                ' 31st row shows the warning and stops.
                If i > 30 Then
                    MsgBox("The results were limited to 30 cursors to allow performance. If you want to see a specific cursor, please refine your WHERE clause.", , "Warning")
                    Exit While
                Else
                    Col = New CursorInfo
                    Col.SQLText = Oracle.CGetString(myReader, 0)
                    Col.RuntimeMemory = Oracle.CGetInt32(myReader, 1)
                    Col.Sorts = Oracle.CGetInt32(myReader, 2)
                    Col.Fetches = Oracle.CGetInt64(myReader, 3)
                    Col.Executions = Oracle.CGetInt32(myReader, 4)
                    Col.ParseCalls = Oracle.CGetInt32(myReader, 5)
                    Col.DiskReads = Oracle.CGetInt64(myReader, 6)
                    Col.BufferGets = Oracle.CGetInt64(myReader, 7)
                    Col.RowsProcessed = Oracle.CGetInt64(myReader, 8)
                    ' For example, a cost of 12 with mode ALL_ROWS displays as "12 (ALL_ROWS)".
                    Col.OptimizerCost = CStr(Oracle.CGetInt64(myReader, 9)) & " (" & Oracle.CGetString(myReader, 10) & ")"
                    userId = Oracle.CGetInt32(myReader, 11)

                    ' With the table present, user id 5 named SCOTT shows as "5 (SCOTT)". An id
                    ' missing from the table gives Nothing from the lookup, and only the number is
                    ' shown.
                    If GlobItems.ListOfUsers Is Nothing Then
                        Col.ParsingUserId = CStr(userId)
                    Else
                        userIdName = CStr(GlobItems.ListOfUsers(userId))
                        If userIdName Is Nothing Then
                            Col.ParsingUserId = CStr(userId)
                        Else
                            Col.ParsingUserId = CStr(userId) & " (" & userIdName & ")"
                        End If
                    End If

                    Col.Address = Oracle.CGetString(myReader, 12)
                    Col.HashValue = Oracle.CGetString(myReader, 13)
                    Col.ChildNumber = Oracle.CGetInt32(myReader, 14)
                    Col.AppInfoModule = Oracle.CGetString(myReader, 15)
                    Col.AppInfoAction = Oracle.CGetString(myReader, 16)
                    Col.CpuTime = Oracle.CGetInt64(myReader, 17)
                    Col.ElapsedTime = Oracle.CGetInt64(myReader, 18)
                    Col.FirstLoaded = Oracle.CGetString(myReader, 19)

                    ' Docking to the top and then bringing each control to the front places every
                    ' new row below the earlier ones, so rows appear top-down in reader order.
                    Col.Dock = DockStyle.Top
                    pnInfo.Controls.Add(Col)
                    Col.BringToFront()
                    i += 1
                End If
            End While

            myReader.Close()
            myReader.Dispose()
        End If

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' The dialog is disposed after it closes.
    ''' </summary>
    Private Sub btLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLicense.Click
        Dim DlgLic As LicForm
        DlgLic = New LicForm
        DlgLic.ShowDialog()
        DlgLic.Dispose()
    End Sub

    Private Sub btHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHelp.Click
        Dim DlgUsrManFm As UsrManFm
        DlgUsrManFm = New UsrManFm
        DlgUsrManFm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The clause is read from WheForm's class-level member, not from the instance, and is copied
    ''' into tbWhere only when the dialog returns OK.
    ''' </summary>
    Private Sub btWizard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btWizard.Click
        Dim DlgWhere As WheForm
        Dim res As DialogResult

        DlgWhere = New WheForm
        res = DlgWhere.ShowDialog()

        If res = DialogResult.OK Then
            tbWhere.Text = WheForm.theWhereClause
        End If

    End Sub
#End Region

End Class
