Imports System.Linq
Imports Npgsql

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's windows as a user would, and reaches the stand-in server as its owner.
''' </summary>
Friend Module Ui
    Public Const ConnectString As String = "localhost:1521/ORCL"

    ''' <summary>
    ''' Runs action and hands each modal window that it opens (a message box or a dialog) to
    ''' respond, which closes it when left out. Returns the titles of those windows.
    ''' </summary>
    Public Function Answering(action As Action, Optional respond As Action(Of Form) = Nothing) As List(Of String)
        Dim titles As New List(Of String)
        Dim before As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form))
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each dialog As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If dialog.Modal AndAlso before.Add(dialog) Then
                        titles.Add(dialog.Text)
                        If respond Is Nothing Then dialog.Close() Else respond(dialog)
                    End If
                Next
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return titles
    End Function

    ''' <summary>Closes what a failed test left open, and with the main window its connection.</summary>
    Public Sub CloseWindows()
        For Each window As Form In Application.OpenForms.Cast(Of Form).ToList()
            window.Close()
        Next
    End Sub

    Public Function Shown(Of T As {Form, New})() As T
        Dim window As New T()
        window.Show()
        Application.DoEvents()
        Return window
    End Function

    ''' <summary>Logs in through the main window's Connect button.</summary>
    Public Function Connect(user As String, password As String, Optional respond As Action(Of Form) = Nothing) As MainForm
        Dim main As MainForm = Shown(Of MainForm)()
        main.tbConnString.Text = ConnectString
        main.tbUsername.Text = user
        main.tbPassword.Text = password
        Answering(Sub() main.btConnect.PerformClick(), respond)
        Return main
    End Function

    Public Sub Pick(list As ComboBox, item As String)
        list.SelectedIndex = list.FindStringExact(item)
    End Sub

    ''' <summary>Runs sql on the stand-in server as its owner, with values as @p0, @p1, ...</summary>
    Public Function Sql(text As String, ParamArray values() As Object) As Object
        Using connection As New NpgsqlConnection("Host=/tmp;Port=1521;Username=postgres;Database=ORCL")
            connection.Open()
            Using command As New NpgsqlCommand(text, connection)
                For i As Integer = 0 To values.Length - 1
                    command.Parameters.AddWithValue("p" & i, values(i))
                Next
                Return command.ExecuteScalar()
            End Using
        End Using
    End Function
End Module
