Option Strict On
Option Explicit On 

''' <summary>
''' Warns that the connected user cannot read some catalog views and lists the GRANT statements that
''' would fix this, built from the GlobItems availability flags. On load it fills the message, the
''' role grant and the per-view commands; the check-again button reruns GlobItems.CheckViews and
''' either relabels the close button OK or rebuilds the command list.
''' </summary>
Public Class ViewMiss
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub ViewMiss_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Chr(13) & Chr(10) is a Windows line break, splitting the warning into two paragraphs.
        lbMessage.Text = "WARNING: some catalog views are not accessible from user " _
                         & GlobItems.ConnectedUser & ". " _
                         & "For this reason, some features will not be available. Please log on again as a user with " _
                         & "permission on catalog views (e. g. SYSTEM)." _
                         & Chr(13) & Chr(10) _
                         & "If you absolutely need to use " & GlobItems.ConnectedUser _
                         & ", have the following SELECT privileges given " _
                         & "to this user, or give it permission on SELECT_CATALOG_ROLE."
        ' Granting the role is offered as the single alternative to the individual grants listed
        ' in tbCommands.
        tbRole.Text = "GRANT SELECT_CATALOG_ROLE TO " & GlobItems.ConnectedUser & ";"
        giveCommands()
    End Sub

    Private Sub btClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btClose.Click
        Close()
    End Sub

    ' give the user the exact command needed
    Private Sub giveCommands()
        ' Each missing view appends one GRANT line ending in CR LF, in this fixed order, so with
        ' V_$SQL and DBA_TABLES missing the box gains exactly those two lines. Text is appended
        ' rather than replaced, which is why btCheckAgain_Click clears tbCommands before calling
        ' this again.
        If Not GlobItems.VSQLAvailable Then
            With tbCommands
                .Text = .Text _
                        & "GRANT SELECT ON V_$SQL TO " & GlobItems.ConnectedUser & ";" _
                        & Chr(13) & Chr(10)
            End With
        End If
        If Not GlobItems.VSQLTEXTAvailable Then
            With tbCommands
                .Text = .Text _
                        & "GRANT SELECT ON V_$SQLTEXT TO " & GlobItems.ConnectedUser & ";" _
                        & Chr(13) & Chr(10)
            End With
        End If
        If Not GlobItems.VSQL_PLANAvailable Then
            With tbCommands
                .Text = .Text _
                        & "GRANT SELECT ON V_$SQL_PLAN TO " & GlobItems.ConnectedUser & ";" _
                        & Chr(13) & Chr(10)
            End With
        End If
        If Not GlobItems.DBA_TABLESAvailable Then
            With tbCommands
                .Text = .Text _
                        & "GRANT SELECT ON DBA_TABLES TO " & GlobItems.ConnectedUser & ";" _
                        & Chr(13) & Chr(10)
            End With
        End If
        If Not GlobItems.DBA_INDEXESAvailable Then
            With tbCommands
                .Text = .Text _
                        & "GRANT SELECT ON DBA_INDEXES TO " & GlobItems.ConnectedUser & ";" _
                        & Chr(13) & Chr(10)
            End With
        End If
    End Sub

    Private Sub btCheckAgain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCheckAgain.Click
        tbCommands.Text = ""
        Me.Cursor = Cursors.WaitCursor
        ' giveCommands reads the flags only after CheckViews has run; a True result leaves the box
        ' empty and relabels the button OK.
        If GlobItems.CheckViews Then
            btClose.Text = "OK"
        Else
            btClose.Text = "Close"
            giveCommands()
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
