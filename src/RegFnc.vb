Option Strict On
Option Explicit On

Imports Microsoft.Win32

''' <summary>
''' Reads and writes the program's settings under the current user's registry hive: saved
''' connections, window positions and sizes, the password-saving switch, the connection count and a
''' license string, all below keyPath, plus a separate value under the Oracle software key.
''' createKeys must run first, because the other accessors open their subkey with OpenSubKey, which
''' returns Nothing for a missing key, and then use the result at once. Each connection occupies one
''' two-digit slot holding the values u, p and d, which RecConnList fills, reads and clears by slot
''' number.
''' </summary>
Module RegFnc

    Const keyPath As String = "SOFTWARE\\GarsaNix\\Query Plan\\"

#Region "Constants"
    ''' <summary>
    ''' Default size returned by getFormPos when no size was stored, so callers can tell a saved
    ''' size from none.
    ''' </summary>
    Public Const REGISTRY_INTEGER_NULL As Integer = -1
    Private Const soft As String = "SOFTWARE"
    Private Const ora As String = "Oracle"
#End Region
    
    ''' <summary>
    ''' If the value is absent, it stores the three arguments' digits side by side and leaves the
    ''' arguments unchanged; otherwise it overwrites them from three six-character fields. For
    ''' example, 123456, 234567 and 345678 are stored as 123456234567345678 and read back the same,
    ''' so the round trip holds only when each number prints as exactly six characters. If the
    ''' Oracle key itself is missing, nothing is read or written.
    ''' </summary>
    Public Sub GetFinFim(ByRef dett As Integer, _
                         ByRef mett As Integer, _
                         ByRef aett As Integer)
        Dim k As RegistryKey
        Dim nam As String
        Dim s As String
        Dim usr As String

        usr = soft & "\\" & ora
        k = Registry.CurrentUser.OpenSubKey(usr, False)
        If k Is Nothing Then Exit Sub
        nam = "Qyp" & "Fim"

        ' A missing value reads as "0", which selects the write branch.
        s = CStr(k.GetValue(nam, "0"))
        If s = "0" Then
            usr = soft & "\\" & ora
            ' The key is reopened writable because the first handle was opened read-only.
            k = Registry.CurrentUser.OpenSubKey(usr, True)
            k.SetValue(nam, CStr(dett) & CStr(mett) & CStr(aett))
        Else
            dett = CInt(s.Substring(0, 6))
            mett = CInt(s.Substring(6, 6))
            aett = CInt(s.Substring(12, 6))
        End If
    End Sub

    Public Sub DelFinFim()
        Dim k As RegistryKey
        Dim nam As String
        Dim s As String
        Dim usr As String

        usr = soft & "\\" & ora
        k = Registry.CurrentUser.OpenSubKey(usr, False)
        If k Is Nothing Then Exit Sub
        nam = "Qyp" & "Fim"

        s = CStr(k.GetValue(nam, "0"))
        ' DeleteValue is only reached when the value exists, so its default throw on a missing
        ' name cannot occur.
        If s <> "0" Then
            usr = soft & "\\" & ora
            k = Registry.CurrentUser.OpenSubKey(usr, True)
            k.DeleteValue(nam)
        End If
    End Sub

    Public Sub createKeys()
        ' CreateSubKey also creates keyPath itself, which saveLicense and getLicense open
        ' directly.
        Registry.CurrentUser.CreateSubKey(keyPath & "RecConn")
        Registry.CurrentUser.CreateSubKey(keyPath & "WinPos")
    End Sub

    Public Sub getFormPos(ByVal frmLabel As String, _
                            ByRef frmPos As Point, ByRef frmSize As Size)
        Dim key As RegistryKey

        key = Registry.CurrentUser.OpenSubKey(keyPath & "WinPos", _
                                               False)

        frmPos = New Point
        frmSize = New Size

        ' Unsaved positions default to 0,0 and unsaved sizes to REGISTRY_INTEGER_NULL on each
        ' axis.
        frmPos.X = CInt(key.GetValue(frmLabel & "PosX", 0))
        frmPos.Y = CInt(key.GetValue(frmLabel & "PosY", 0))
        frmSize.Width = CInt(key.GetValue(frmLabel & "SizX", _
                                          REGISTRY_INTEGER_NULL))
        frmSize.Height = CInt(key.GetValue(frmLabel & "SizY", _
                                           REGISTRY_INTEGER_NULL))

        key.Close()
    End Sub

    Public Sub saveFormPos(ByVal frmLabel As String, _
                            ByVal frmPos As Point, ByVal frmSize As Size)
        Dim key As RegistryKey

        key = Registry.CurrentUser.OpenSubKey(keyPath & "WinPos", _
                                              True)

        key.SetValue(frmLabel & "PosX", frmPos.X)
        key.SetValue(frmLabel & "PosY", frmPos.Y)
        key.SetValue(frmLabel & "SizX", frmSize.Width)
        key.SetValue(frmLabel & "SizY", frmSize.Height)

        key.Close()
    End Sub

    Public Sub saveRCSavePasswdCfg(ByVal value As Boolean)
        Dim key As RegistryKey

        key = Registry.CurrentUser.OpenSubKey(keyPath & "RecConn", _
                                               True)
        ' SetValue stores the Boolean as its text, which CBool in getRCSavePasswdCfg parses back.
        key.SetValue("SavePasswds", value)
        key.Close()
    End Sub

    Public Function getRCSavePasswdCfg() As Boolean
        Dim value As Boolean
        Dim key As RegistryKey

        key = Registry.CurrentUser.OpenSubKey(keyPath & "RecConn", _
                                              False)

        value = CBool(key.GetValue("SavePasswds", False))
        key.Close()

        Return value
    End Function

    Public Sub saveRCNumSaved(ByVal value As Integer)
        Dim key As RegistryKey

        key = Registry.CurrentUser.OpenSubKey(keyPath & "RecConn", _
                                              True)
        key.SetValue("NumSaved", value)
        key.Close()
    End Sub

    Public Function getRCNumSaved() As Integer
        Dim value As Integer
        Dim key As RegistryKey

        key = Registry.CurrentUser.OpenSubKey(keyPath & "RecConn", _
                                              False)

        ' With nothing stored, the count defaults to 10.
        value = CInt(key.GetValue("NumSaved", 10))
        key.Close()

        Return value
    End Function

    Public Sub saveRC(ByVal rc As RecConn, ByVal slot As Integer, ByVal savePasswd As Boolean)
        Dim slotStr As String
        Dim key As RegistryKey

        ' Slot 3 becomes "03", so its values are u03, p03 and d03; slots above 99 widen to three
        ' digits.
        slotStr = Format(slot, "00")

        key = Registry.CurrentUser.OpenSubKey(keyPath & "RecConn", _
                                              True)

        key.SetValue("u" & slotStr, rc.username)
        If savePasswd Then
            ' Kept encrypted for the current user, never as plain text.
            key.SetValue("p" & slotStr, ProtectedData.Protect(Encoding.UTF8.GetBytes(rc.password), Nothing, DataProtectionScope.CurrentUser))
        Else
            ' Passing False makes this a no-op when no password was stored for the slot.
            key.DeleteValue("p" & slotStr, False)
        End If
        key.SetValue("d" & slotStr, rc.database)
        key.Close()
    End Sub

    Public Function getRC(ByVal slot As Integer) As RecConn
        Dim key As RegistryKey
        Dim rc As New RecConn
        Dim slotStr As String

        slotStr = Format(slot, "00")

        key = Registry.CurrentUser.OpenSubKey(keyPath & "RecConn", _
                                              False)

        ' A missing value yields Nothing; RecConnList.Load treats a Nothing database as an empty
        ' slot and skips it.
        rc.username = CStr(key.GetValue("u" & slotStr))
        ' A connection saved without its password comes back with an empty one, which Save can write.
        ' A password saved as plain text by an earlier version is read as it is.
        Dim passwd As Object = key.GetValue("p" & slotStr, "")
        If TypeOf passwd Is Byte() Then passwd = Encoding.UTF8.GetString(ProtectedData.Unprotect(CType(passwd, Byte()), Nothing, DataProtectionScope.CurrentUser))
        rc.password = CStr(passwd)
        rc.database = CStr(key.GetValue("d" & slotStr))
        key.Close()

        Return rc
    End Function

    Public Sub deleteRCSlot(ByVal slot As Integer)
        Dim key As RegistryKey
        Dim slotStr As String

        slotStr = Format(slot, "00")

        key = Registry.CurrentUser.OpenSubKey(keyPath & "RecConn", _
                                              True)

        ' Each delete ignores a missing value, so clearing an empty or partly filled slot does
        ' nothing extra.
        key.DeleteValue("u" & slotStr, False)
        key.DeleteValue("p" & slotStr, False)
        key.DeleteValue("d" & slotStr, False)
        key.Close()
    End Sub

    Public Sub saveLicense(ByVal l As String)
        Dim key As RegistryKey

        key = Registry.CurrentUser.OpenSubKey(keyPath, True)

        key.SetValue("License", l)
        key.Close()
    End Sub

    Public Function getLicense() As String
        Dim lf As String
        Dim key As RegistryKey

        key = Registry.CurrentUser.OpenSubKey(keyPath, False)

        ' Returns an empty string when no license has been saved.
        lf = CStr(key.GetValue("License", ""))
        key.Close()

        Return lf
    End Function
End Module
