' A collapsible panel that shows execution statistics for one cursor and opens its execution plan
' in a separate window. Most properties keep their value only as label text and convert that text
' back when read. Executions, CpuTime and ElapsedTime also keep backing fields, and the
' per-execution labels are derived by dividing by the stored execution count. The panel starts
' collapsed and is toggled between two fixed heights by the open and close buttons. One PlanView
' per panel is tracked, and notifyPlanWindowClosed resets that tracking so the next Plan click
' creates a new window.
Partial Public Class CursorInfo

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' These three values are not shown on the panel; btPlan_Click passes them to PlanView.LoadInfo
    ''' to identify the cursor whose plan is loaded.
    ''' </summary>
    Public Address As String
    Public HashValue As String
    Public ChildNumber As Integer

    ''' <summary>
    ''' flagPlanShown and planForm change together in btPlan_Click and notifyPlanWindowClosed, so
    ''' planForm is set exactly while the flag is True.
    ''' </summary>
    Private flagPlanShown As Boolean = False
    Private planForm As PlanView
    ''' <summary>
    ''' Starts at 0, so no per-execution label is filled until Executions is given a positive value.
    ''' </summary>
    Private vExecutions As Integer = 0
    ''' <summary>
    ''' Raw values kept because their labels hold GTextMicros output rather than plain numbers.
    ''' </summary>
    Private vCpuTime As Long
    Private vElapsedTime As Long


    Public Property SQLText() As String
        Get
            SQLText = lbSqlText.Text
        End Get
        Set(ByVal Value As String)
            lbSqlText.Text = Value
        End Set
    End Property

    Public Property RuntimeMemory() As Integer
        Get
            RuntimeMemory = CInt(lbRuntimeMemory.Text)
        End Get
        Set(ByVal Value As Integer)
            lbRuntimeMemory.Text = CStr(Value)
        End Set
    End Property

    Public Property Sorts() As Integer
        Get
            Sorts = CInt(lbSorts.Text)
        End Get
        Set(ByVal Value As Integer)
            lbSorts.Text = CStr(Value)
        End Set
    End Property


    Public Property Fetches() As Long
        Get
            ' A blank label reads back as -1, the value that blanked it.
            Fetches = If(lbFetches.Text = "", DB_INTEGER_NULL, CLng(lbFetches.Text))
        End Get
        Set(ByVal Value As Long)
            ' DB_INTEGER_NULL is the marker for a missing value and leaves the label blank instead
            ' of showing the marker.
            If Value <> DB_INTEGER_NULL Then
                lbFetches.Text = CStr(Value)
            Else
                lbFetches.Text = ""
            End If
        End Set
    End Property

    Public Property Executions() As Integer
        Get
            Return vExecutions
        End Get
        Set(ByVal Value As Integer)
            ' Setting this does not recompute the per-execution labels, so changing it after the
            ' totals leaves those labels based on the old count.
            vExecutions = Value
            lbExecutions.Text = CStr(Value)
        End Set
    End Property

    Public Property ParseCalls() As Integer
        Get
            ParseCalls = CInt(lbParseCalls.Text)
        End Get
        Set(ByVal Value As Integer)
            lbParseCalls.Text = CStr(Value)
        End Set
    End Property

    Public Property DiskReads() As Long
        Get
            DiskReads = CLng(lbDiskReads.Text)
        End Get
        Set(ByVal Value As Long)
            lbDiskReads.Text = CStr(Value)
            ' Executions must be set before DiskReads, BufferGets, CpuTime and ElapsedTime, since
            ' the per-execution labels divide by it. With zero executions those labels keep their
            ' previous text. CLng rounds halves to even: 7 reads over 2 runs shows 4, and 5 over 2
            ' shows 2.
            If vExecutions > 0 Then lbDiskReadsExec.Text = CLng(Value / vExecutions)
        End Set
    End Property

    Public Property BufferGets() As Long
        Get
            BufferGets = CLng(lbBufferGets.Text)
        End Get
        Set(ByVal Value As Long)
            lbBufferGets.Text = CStr(Value)
            ' Rounds like DiskReads: 10 gets over 4 executions is 2.5, shown as 2.
            If vExecutions > 0 Then lbBufferGetsExec.Text = CLng(Value / vExecutions)
        End Set
    End Property


    Public Property RowsProcessed() As Long
        Get
            RowsProcessed = CLng(lbRowsProcessed.Text)
        End Get
        Set(ByVal Value As Long)
            lbRowsProcessed.Text = CStr(Value)
        End Set
    End Property

    Public Property OptimizerCost() As String
        Get
            OptimizerCost = lbOptimizerCost.Text
        End Get
        Set(ByVal Value As String)
            lbOptimizerCost.Text = Value
        End Set
    End Property


    Public Property ParsingUserId() As String
        Get
            ParsingUserId = lbParsingUserId.Text
        End Get
        Set(ByVal Value As String)
            lbParsingUserId.Text = Value
        End Set
    End Property


    Public Property AppInfoModule() As String
        Get
            AppInfoModule = lbModule.Text
        End Get
        Set(ByVal Value As String)
            lbModule.Text = Value
        End Set
    End Property

    Public Property AppInfoAction() As String
        Get
            AppInfoAction = lbAction.Text
        End Get
        Set(ByVal Value As String)
            lbAction.Text = Value
        End Set
    End Property

    Public Property CpuTime() As Long
        Get
            ' The label holds formatted text such as "1.5 ms" or blank, so the stored value is read.
            Return vCpuTime
        End Get
        Set(ByVal Value As Long)
            vCpuTime = Value
            lbCpuTime.Text = GTextMicros(Value)
            ' For example, 3000 over 4 executions gives 750, which GTextMicros formats for the
            ' per-execution label.
            If vExecutions > 0 Then lbCpuTimeExec.Text = GTextMicros(CLng(Value / vExecutions))
        End Set
    End Property

    Public Property ElapsedTime() As Long
        Get
            Return vElapsedTime
        End Get
        Set(ByVal Value As Long)
            vElapsedTime = Value
            lbElapsedTime.Text = GTextMicros(Value)
            If vExecutions > 0 Then lbElapsedTimeExec.Text = GTextMicros(CLng(Value / vExecutions))
        End Set
    End Property

    Public Property FirstLoaded() As String
        Get
            FirstLoaded = lbFirstLoaded.Text
        End Get
        Set(ByVal Value As String)
            lbFirstLoaded.Text = Value
        End Set
    End Property

    Private Sub btClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClose.Click
        ' Collapsed height, the same one set on Load; only the open button stays visible.
        Me.Height = 24
        btClose.Visible = False
        btOpen.Visible = True
    End Sub

    Private Sub btOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOpen.Click
        ' Expanded height that shows the detail labels; the buttons swap so only close is offered.
        Me.Height = 120
        btOpen.Visible = False
        btClose.Visible = True
    End Sub

    Private Sub CursorInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Height = 24
    End Sub

    Private Sub btPlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPlan.Click
        ' While a plan window is open, a click only raises it, so a panel never has two plan
        ' windows.
        If flagPlanShown = True Then
            planForm.BringToFront()
        Else
            planForm = New PlanView
            ' Passing Me gives the window a reference back to this panel.
            planForm.LoadInfo(Me, Address, HashValue, ChildNumber)
            planForm.Show()
            flagPlanShown = True
        End If
    End Sub

    Public Sub notifyPlanWindowClosed()
        ' Without this reset the flag stays True, and every later Plan click would only call
        ' BringToFront on the old form instead of opening a new one.
        flagPlanShown = False
        planForm = Nothing
    End Sub

End Class
