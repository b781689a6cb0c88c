Option Strict On
Option Explicit On 

''' <summary>
''' Form that shows the user manual: on load it fills rtb1 from UserMan.rtf, a relative path
''' resolved against the working directory, and reports any load failure in a message box.
''' </summary>
Public Class UsrManFm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub UsrManFm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            rtb1.LoadFile("UserMan.rtf", RichTextBoxStreamType.RichText)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error")
        End Try
    End Sub

End Class
