Option Strict On
Option Explicit On

''' <summary>
''' Holds a saved database connection and keeps a most-recent-first list of them, mirrored into
''' numbered registry slots through RegFnc. Call SetMaxSize, then Load, before Save or Add: Load
''' reads slots 1 to the maximum and creates the list that Save and Add walk.
''' </summary>
Public Class RecConn
    Public username As String
    Public password As String
    Public database As String

    ''' <summary>
    ''' This user@database text is the identity Add uses to find duplicates; the password is not
    ''' part of it.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return username & "@" & database
    End Function
End Class

Module RecConnList

    Private rcList As Collection
    Private rcMaxSize As Integer

    Public Sub SetMaxSize(ByVal newMaxSize As Integer)
        rcMaxSize = newMaxSize
    End Sub

    Public Function GetRcList() As Collection
        Return rcList
    End Function

    Public Sub Load()
        Dim rc As RecConn
        Dim i As Integer

        rcList = New Collection()
        For i = 1 To rcMaxSize
            rc = RegFnc.getRC(i)
            If rc.database IsNot Nothing Then
                rcList.Add(rc)
            End If
        Next
    End Sub

    Public Sub Save(ByVal savePasswd As Boolean)
        Dim i As Integer

        i = 1
        For Each rc As RecConn In rcList
            If i <= rcMaxSize Then
                RegFnc.saveRC(rc, i, savePasswd)
            Else
                RegFnc.deleteRCSlot(i)
            End If
            i += 1
        Next

        ' i is now one past the last slot handled, so with three entries and a maximum of 10,
        ' slots 4 to 30 are cleared.
        For i = i To 30
            RegFnc.deleteRCSlot(i)
        Next
    End Sub

    Public Sub Add(ByVal newRc As RecConn)
        Dim tmpRcList As New Collection
        Dim i As Integer

        tmpRcList.Add(newRc)

        i = 1
        For Each rc As RecConn In rcList
            If Not (rc.ToString() = newRc.ToString()) Then
                tmpRcList.Add(rc)
                i += 1
            End If
            If i >= rcMaxSize Then
                Exit For
            End If
        Next

        rcList = tmpRcList
    End Sub
End Module
