Imports System.Drawing

''' <summary>The jobs that need no database: assistant, recent connections, license, manual, window position.</summary>
Public Class WindowTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test here starts with no windows open.
    ''' </summary>
    Public Sub New()
        CloseWindows()
    End Sub

    <Fact>
    Public Sub AssistantPutsPicksIntoTheClauseBox()
        Dim main As MainForm = Shown(Of MainForm)()
        ' The {nothing} pick adds no predicate, so the other two are joined with AND. xDesc1 puts
        ' DESC on the first sort key, while the second key, sql text, is sorted as upper(sql_text)
        ' with no DESC even though xDesc3 is checked.
        Answering(Sub() main.btWizard.PerformClick(),
                  Sub(dialog)
                      Dim assistant = DirectCast(dialog, WheForm)
                      Pick(assistant.cbPred1, "total buffer gets above 100")
                      Pick(assistant.cbPred2, "{nothing}")
                      Pick(assistant.cbPred4, "executed more than 20 times")
                      Pick(assistant.cbOrder1, "total buffer gets")
                      assistant.xDesc1.Checked = True
                      Pick(assistant.cbOrder2, "sql text")
                      assistant.xDesc3.Checked = True
                      assistant.btOK.PerformClick()
                  End Sub)
        Assert.Equal("buffer_gets > 100 AND executions > 20 order by buffer_gets DESC,upper(sql_text)", main.tbWhere.Text)

        ' OK with no picks gives 1=1, a clause that holds for every row.
        Answering(Sub() main.btWizard.PerformClick(), Sub(dialog) DirectCast(dialog, WheForm).btOK.PerformClick())
        Assert.Equal("1=1", main.tbWhere.Text)
        main.Close()
    End Sub

    <Fact>
    Public Sub RecentListIsNewestFirstWithoutDuplicatesAndCapped()
        ' With a cap of 3 and newest first, the adds go a → [a], b → [b,a], c → [c,b,a], a →
        ' [a,c,b], d → [d,a,c]. Re-adding a moves it to the front instead of duplicating it, and b
        ' falls off the end.
        RecConnList.SetMaxSize(3)
        RecConnList.Load()
        For Each user As String In {"a", "b", "c", "a", "d"}
            RecConnList.Add(New RecConn With {.username = user, .password = "pw", .database = "h/ORCL"})
        Next
        Dim names As New List(Of String)
        For Each rc As RecConn In RecConnList.GetRcList()
            names.Add(rc.ToString())
        Next
        Assert.Equal({"d@h/ORCL", "a@h/ORCL", "c@h/ORCL"}, names)
    End Sub

    <Fact>
    Public Sub RecentConnectionsComeBackWithPasswordsOnlyWhenSaved()
        ' Each pass checks one setting of the save-password box. The password is read back as
        ' tiger only when saving is on, and the raw registry value p01 differs from the plain
        ' password in both cases.
        For Each savePasswords As Boolean In {True, False}
            Dim main As MainForm = Shown(Of MainForm)()
            main.ckSavePassword.Checked = savePasswords
            RecConnList.Add(New RecConn With {.username = "scott", .password = "tiger", .database = "h/ORCL"})
            main.Close()

            Assert.Equal(If(savePasswords, "tiger", ""), RegFnc.getRC(1).password)
            Assert.NotEqual(Of Object)("tiger", Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\GarsaNix\Query Plan\RecConn").GetValue("p01"))
            main = Shown(Of MainForm)()
            ' Picking the first recent entry fills the username, password and connection boxes
            ' from it.
            main.cbRecent.SelectedIndex = 0
            Assert.Equal({"scott", If(savePasswords, "tiger", ""), "h/ORCL"}, {main.tbUsername.Text, main.tbPassword.Text, main.tbConnString.Text})
            main.Close()
        Next
    End Sub

    <Fact>
    Public Sub WindowPositionAndSizeAreRestored()
        Dim main As MainForm = Shown(Of MainForm)()
        ' The position and size set here must come back when a new main window is shown.
        main.Location = New Point(40, 30)
        main.Size = New Size(900, 640)
        main.Close()

        main = Shown(Of MainForm)()
        Assert.Equal(New Point(40, 30), main.Location)
        Assert.Equal(New Size(900, 640), main.Size)
        main.Close()
    End Sub

    <Fact>
    Public Sub LicenseWindowShowsTrialAndRefusesAnInvalidKey()
        Dim main As MainForm = Shown(Of MainForm)()
        Dim trialText As String = Nothing
        Dim messages As List(Of String) = Nothing
        Dim window As LicForm = Nothing
        ' The inner Answering is needed because the outer timer has already taken LicForm. It
        ' watches for the error box that Install opens and closes it. The invalid key is cleared,
        ' Uninstall stays hidden, and no license is stored.
        Answering(Sub() main.btLicense.PerformClick(),
                  Sub(dialog)
                      window = DirectCast(dialog, LicForm)
                      trialText = window.lbInfo.Text
                      window.tbLicKey.Text = String.Concat(Enumerable.Repeat("QueryPlan", 6))
                      messages = Answering(Sub() window.btInstall.PerformClick())
                      Assert.Equal("", window.tbLicKey.Text)
                      Assert.False(window.btUninstall.Visible)
                      window.Close()
                  End Sub)
        Assert.True(window.IsDisposed)
        main.Close()

        Assert.StartsWith("This is the trial version", trialText)
        Assert.Equal({"Error"}, messages)
        Assert.Equal("", License.GetInstalledLicense())
        Assert.Equal("", RegFnc.getLicense())
    End Sub

    <Fact>
    Public Sub TrialRunsThroughItsLastDay()
        ' checkH returns 1 thirty days from today and 0 on day 31, so the trial still runs on its
        ' last day.
        Assert.Equal(1, License.checkH(Today.AddDays(30)))
        Assert.Equal(0, License.checkH(Today.AddDays(31)))
    End Sub

    <Fact>
    Public Sub UserManualShowsItsText()
        ' The handler reads the manual's text box before closing the dialog, because the text is
        ' checked after the window is gone.
        Dim main As MainForm = Shown(Of MainForm)()
        Dim text As String = Nothing
        Answering(Sub() main.btHelp.PerformClick(),
                  Sub(dialog)
                      text = DirectCast(dialog, UsrManFm).rtb1.Text
                      dialog.Close()
                  End Sub)
        main.Close()
        Assert.StartsWith("Query Plan - User Manual", text)
    End Sub
End Class
