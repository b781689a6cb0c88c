Imports System.Data.OracleClient

''' <summary>
''' theWhereClause is shared, so callers read it after the dialog closes.
''' </summary>
Public Class WheForm

    'Where Clause
    Public Shared theWhereClause As String
    'Order By Clause
    Private theOrderClause As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'append the predicate to the where clause.
    'no checks (except the ones in the DB) are done.
    'if the predicate references the value of a column that is not present in the ResultSet, 
    'this is the user "responsibility" (I don't see (yet) a way to check safely).
    Private Sub appendPred(ByVal cbo As ComboBox)
        If cbo.SelectedIndex <> -1 Then
            Dim pred As WhePred = cbo.SelectedItem
            ' Each kept predicate is prefixed with " AND ", so two picks give "1=1 AND a=1 AND
            ' b=2"; dropping the first 8 characters ("1=1 AND ") leaves "a=1 AND b=2". Items
            ' reading "N/A" and empty combos add nothing.
            If pred.Clause <> "N/A" Then theWhereClause = theWhereClause & " AND " & pred.Clause

        End If
    End Sub

    'same as above, but order by clauses 
    '(not impacted by the resultset since at most it's a bad idea to order by a non selected column, 
    'and this can't ever fail)
    'cb contais the checkbox to be read for asc/desc
    Private Sub appendOrder(ByVal cbo As ComboBox, ByVal cb As CheckBox)
        If cbo.SelectedIndex <> -1 Then
            Dim orderItem As WheOrder = cbo.SelectedItem
            If orderItem.Clause <> "N/A" Then
                theOrderClause = theOrderClause & "," & orderItem.Clause
                ' A DESC tick counts only when a column is chosen.
                If cb.Checked Then
                    theOrderClause = theOrderClause & " DESC"
                End If
            End If
        End If
    End Sub

    Private Sub btOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOK.Click
        'prepare the where part skeleton
        theWhereClause = "1=1"
        appendPred(cbPred1)
        appendPred(cbPred2)
        appendPred(cbPred3)
        appendPred(cbPred4)
        appendPred(cbPred5)
        appendPred(cbPred6)
        'remove the "1=1 AND" part if the skeleton was appended (it would be safe to leave it there, but...)
        If theWhereClause <> "1=1" Then theWhereClause = theWhereClause.Substring(8)

        'prepare the order by part
        theOrderClause = ""
        ' Call order sets sort priority, matching the 1ST to 4TH labels.
        appendOrder(cbOrder1, xDesc1)
        appendOrder(cbOrder2, xDesc2)
        appendOrder(cbOrder3, xDesc3)
        appendOrder(cbOrder4, xDesc4)
        ' Every column starts with a comma, so Substring(1) turns ",X DESC,Y" into "X DESC,Y". The
        ' shared field then holds both clauses.
        If theOrderClause <> "" Then theWhereClause = theWhereClause & " order by " & theOrderClause.Substring(1)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub WheForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'populate the lists from the DB
        WhePred.LoadCombo(cbPred1)
        WhePred.LoadCombo(cbPred2)
        WhePred.LoadCombo(cbPred3)
        WhePred.LoadCombo(cbPred4)
        WhePred.LoadCombo(cbPred5)
        WhePred.LoadCombo(cbPred6)

        WheOrder.LoadCombo(cbOrder1)
        WheOrder.LoadCombo(cbOrder2)
        WheOrder.LoadCombo(cbOrder3)
        WheOrder.LoadCombo(cbOrder4)

    End Sub
End Class
