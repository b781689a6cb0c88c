' Holds the installed license key and a trial end date. The date parts are stored as day, month
' and year plus fixed offsets, computed at load as 30 days after today. They are passed to
' RegFnc.GetFinFim the first time checkH needs them. QypTcl validates a key and also stores its
' name, number and product tag for GetLN and GetLC.
Option Explicit On
Option Strict On
Imports Microsoft.Win32
Module License
    Private ln As String
    Private lc As Integer
    Private dett As Integer = InitDett()
    Private mett As Integer = InitMett()
    Private aett As Integer = InitAett()
    Private prd As String
    Private Function InitDett() As Integer
        Dim dett0 As Integer = 423100
        Dim d As Date = Today.AddDays(30)
        Dim dett As Integer = dett0 + d.Day
        Return dett
    End Function
    Private Function InitMett() As Integer
        Dim mett0 As Integer = 590400
        Dim m As Date = Today.AddDays(30)
        Dim mett As Integer = mett0 + m.Month
        Return mett
    End Function
    Private Function InitAett() As Integer
        Dim aett0 As Integer = 350000
        Dim a As Date = Today.AddDays(30)
        Dim aett As Integer = aett0 + a.Year
        Return aett
    End Function
    Private finfimToGet As Boolean = True
    Private installedLicense As String = ""

    Public Function checkH(ByVal t As Date) As Integer
        ' A valid installed key returns 2 after RegFnc.DelFinFim, before any date check.
        If QypTcl(installedLicense) Then
            RegFnc.DelFinFim()
            Return 2
        End If
        ' The flag makes GetFinFim run at most once per process.
        If finfimToGet Then
            RegFnc.GetFinFim(dett, mett, aett)
            finfimToGet = False
        End If
        ' Subtracting the offsets recovers the end date. A date after it returns 0, while the end
        ' date itself still returns 1; with an end of 15 March, 16 March gives 0 and 15 March
        ' gives 1.
        If t.Year > aett - 350000 Then Return 0
        If t.Year = aett - 350000 Then
            If t.Month > mett - 590400 Then Return 0
            If t.Month = mett - 590400 Then
                If t.Day > dett - 423100 Then Return 0
                Return 1
            End If
            Return 1
        End If
        Return 1
    End Function

    Public Function QypTcl(ByVal l As String) As Boolean
        ' valid if corresponds to a valper product
        ' sets LicenseName LicenseCode
        If l.Length <> 54 Then
            Return False
        End If
        Dim onV As Boolean = FrasbTcl(l, ln, lc, prd)
        ' FrasbTcl runs for keys of any product, so any 54-character key overwrites ln, lc and prd
        ' even when it is rejected here.
        onV = onV And (prd = "QYP")
        Return onV
    End Function
    Public Function GetLN() As String
        GetLN = ln ' Licensee Name
    End Function
    Public Function GetLC() As String
        GetLC = lc.ToString ' Certificate Number
    End Function
    Public Sub SetLicense(ByVal l As String)
        ' An invalid key leaves the previously installed key in place.
        If QypTcl(l) Then
            installedLicense = l
        End If
    End Sub
    Public Sub UnsetLicense()
        installedLicense = ""
    End Sub
    Public Function GetInstalledLicense() As String
        GetInstalledLicense = installedLicense
    End Function
End Module
