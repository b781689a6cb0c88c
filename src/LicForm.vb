' Dialog that shows whether a valid license is installed and lets the user install or remove one.
' FornStatus asks License.QypTcl about a key and switches the controls between the licensed and
' trial layouts. Load runs it on the installed key; Install runs it on the typed key and, if
' valid, stores the key through RegFnc and License; Uninstall clears both. QypTcl also records the
' key's name and number inside License, so FornStatus reads GetLC and GetLN only after calling it.
Imports System.Security.Cryptography
Imports Microsoft.Win32

Public Class LicForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region


    ''' <summary>
    ''' An old starting value means the first Install click never waits.
    ''' </summary>
    Private LastExecInstall As Date = New Date(1973, 1, 1, 1, 1, 1, 0)

    Private Sub btInstall_Click( _
        ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btInstall.Click
        Me.Cursor = Cursors.WaitCursor
        Dim t As Date = Now
        ' Ticks are 100 ns, so 10000000 is one second: a click within a second of the previous one
        ' sleeps a second before the key is checked.
        If t.Subtract(LastExecInstall).Ticks < 10000000 Then
            System.Threading.Thread.Sleep(1000)
        End If
        LastExecInstall = t
        ' FornStatus also switches the layout, so a valid key hides the key box before it is
        ' stored.
        Dim Registered As Boolean = FornStatus(tbLicKey.Text)
        If Registered = False Then
            MessageBox.Show("The license you typed is not valid for this " + _
                  "product. Please check the license and try again." + _
                  ControlChars.CrLf + _
                  "(Note that Garsanix license key system is case-sensitive).", _
                  "Error")
            tbLicKey.Text = ""
        Else
            ' The key is stored through RegFnc first, then made current in License.
            RegFnc.saveLicense(tbLicKey.Text)
            License.SetLicense(tbLicKey.Text)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Function FornStatus(ByVal l As String) As Boolean
        Dim FornStat As Boolean = License.QypTcl(l)
        ' The licensed layout hides the install controls and shows Uninstall; the trial branch
        ' below does the reverse.
        If FornStat Then ' this is a licensed version
            lbBanner1.Visible = False
            btInstall.Visible = False
            btUninstall.Visible = True
            tbLicKey.Visible = False
            lbLicKey.Visible = False
            lbInfo.Text = "This is a licensed version " + _
                          "of Query Plan." + _
                    ControlChars.CrLf + ControlChars.CrLf + _
                    "License Number: #" + License.GetLC()
            Dim LCV As String = License.GetLN()
            ' GetLN is empty when the key carried no name or a name equal to its number.
            If LCV <> "" Then ' this is a specially named license
                lbInfo.Text += " (special named license)" + ControlChars.CrLf
                lbInfo.Text += "Licensed to: " + LCV
            End If
        Else
            lbInfo.Text = "This is the trial version " + _
                  "of Query Plan. To convert it " + _
                  "into a licensed version, copy " + _
                  "and paste your license key in " + _
                  "the box below."
            lbBanner1.Visible = True
            btInstall.Visible = True
            btUninstall.Visible = False
            tbLicKey.Visible = True
            lbLicKey.Visible = True
        End If
        FornStatus = FornStat
    End Function

    Private Sub LicForm_Load(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles MyBase.Load
        tbLicKey.Text = License.GetInstalledLicense()
        FornStatus(tbLicKey.Text)
    End Sub

    Private Sub btClose_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles btClose.Click
        Me.Close()
    End Sub

    Private Sub btUninstall_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles btUninstall.Click
        License.UnsetLicense()
        ' An empty string fails QypTcl's length test, so the trial layout is shown and the stored
        ' name and number are left untouched.
        FornStatus("")
        RegFnc.saveLicense("")
    End Sub

    Private Sub lbBannerLink_LinkClicked( _
        ByVal sender As System.Object, _
        ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
        Handles lbBannerLink.LinkClicked
        Dim process As New System.Diagnostics.Process
        Dim startInfo As New System.Diagnostics.ProcessStartInfo

        startInfo.Verb = "Open"
        startInfo.FileName = "www.garsanix.com"
        process.StartInfo = startInfo
        process.Start()
    End Sub
End Class
