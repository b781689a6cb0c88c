' Decodes and checks license keys built over two private character tables. Disbaral reads a
' 54-character key as six groups of nine digits in the key table's base, unpacks each group into
' eight positions in the name table, and undoes a running shift to produce 48 characters. FrasbTcl
' splits that text into a five-character check code and fields for name, product tag and number.
' It accepts the key only when FrasbDV, recomputed over the other 43 characters, gives the same
' check code.
Option Strict On
Option Explicit On 


Module LicFncP

    Private Const FRASB As String = _
"1qaz2wsx3eOPZXCdãc4rfv5tgbGHJKLéQWE RT6yhná7ujõmí8ik9ol0pASDóFçYUIVBNM"
    Private Const BARAL As String = _
    "6tfc5rdx4wa2q1vbCnmWXYZghjkl7yu89io0pILDOJSEANTUesz3BFGHKMPQRV"

    Private Function FrasbGet(ByVal l As Char) As Integer
        ' The result is the character's position in the name table; a character outside the table
        ' shows an error box and yields -1.
        FrasbGet = FRASB.IndexOf(l)
        If FrasbGet = -1 Then
            MessageBox.Show("Invalid character in licensee name: " + _
                            l, "Error")
        End If
    End Function

    Private Function FrasbC(ByVal i As Integer) As Char
        FrasbC = FRASB(i)
    End Function


    Private Function BaralGet(ByVal l As Char) As Integer
        BaralGet = BARAL.IndexOf(l)
        If BaralGet = -1 Then
            MessageBox.Show("Invalid character in license key: " + _
                            l, "Error")
        End If
    End Function

    Private Function BaralC(ByVal i As Long) As Char
        BaralC = BARAL(CInt(i))
    End Function

    Public Function FrasbDV(ByVal p As String) As String
        Dim baralsize As Integer = BARAL.Length
        Dim lastframe As Integer = 0
        Dim t As Integer, i As Integer
        Dim obb As String
        Dim Lij As Long, ij As Integer

        ' lastframe is the running sum of positions, and each character's value is multiplied by
        ' (table length + 1) once per unit of that sum mod 5. For example, a first character at
        ' position 3 is multiplied three times. The total is kept below 2000000000.
        For Each byer As Char In p
            i = FrasbGet(byer)
            lastframe += i
            For t = 1 To lastframe Mod 5
                i = i * (baralsize + 1)
            Next
            Lij += i
            Lij = Lij Mod 2000000000
        Next
        ' The five output characters are the base-N digits of the total, least significant first.
        obb = BaralC(Lij Mod baralsize)
        Lij \= baralsize
        obb += BaralC(Lij Mod baralsize)
        Lij \= baralsize
        obb += BaralC(Lij Mod baralsize)
        Lij \= baralsize
        obb += BaralC(Lij Mod baralsize)
        Lij \= baralsize
        obb += BaralC(Lij Mod baralsize)
        Lij \= baralsize
        FrasbDV = obb
    End Function

    Private Function Disbaral( _
                     ByVal b As String) As String
        Dim framesize As Integer, i As Integer, xl As Integer
        Dim frasbsize As Integer = FRASB.Length
        Dim baralsize As Integer = BARAL.Length
        Dim Lij(5) As Long, ij As Integer
        Dim frame(7) As Integer
        If b.Length <> 54 Then
            MessageBox.Show("Key must have 54 bytes.", "Error")
        End If
        For i = 0 To 5
            ' xl counts down, so the ninth character of each group is the most significant digit
            ' and the first character is the least.
            For xl = 8 To 0 Step -1
                Lij(i) *= baralsize
                Lij(i) += BaralGet(b(i * 9 + xl))
            Next xl
        Next i

        Disbaral = ""
        framesize = 0
        Dim fij As Integer, Tij As Integer
        For i = 0 To 5
            For ij = 0 To 7
                frame(ij) = CInt(Lij(i) Mod frasbsize)
                Lij(i) \= frasbsize
            Next ij
            ' The eight digits are extracted least significant first and emitted from the most
            ' significant end, so each group yields eight characters in reading order.
            For ij = 7 To 0 Step -1
                ' Each output undoes a running offset. Starting at 0, a digit 5 gives 5 and the
                ' offset becomes 6; a following digit 10 then gives 4. Adding frasbsize before Mod
                ' keeps the result non-negative.
                Tij = (frame(ij) + frasbsize - framesize) Mod frasbsize
                framesize = (framesize + Tij + 1) Mod frasbsize
                Disbaral += FrasbC(Tij)
            Next ij
        Next i

    End Function

    ' FrasbTcl receives a key string "l" and returns the following values:
    ' "tcl" is the Text part of the encoded key and "tcc" is the Number part
    ' The function returns "True" if the key is valid.
    Public Function FrasbTcl(ByVal l As String, _
                     ByRef tcl As String, _
                     ByRef tcc As Integer, _
                     ByRef tcp As String _
                     ) As Boolean
        Dim tfS As String

        ' The decoded text is 5 check characters followed by 30 for the name, 3 for the product
        ' tag and 10 for the number.
        Dim bst As String = Disbaral(l)
        tfS = bst.Substring(0, 5)
        bst = bst.Substring(5)
        ' tcl ------------------------------------------
        tcl = bst.Substring(0, 30)
        ' tcp ------------------------------------------
        tcp = bst.Substring(30, 3)
        ' tcc ------------------------------------------
        Try
            ' Non-numeric text in the number field raises InvalidCastException, and the key is
            ' rejected before the check code is compared.
            tcc = CInt(bst.Substring(33, 10))
        Catch e As System.InvalidCastException
            Return False
        End Try
        ' ----------------------------------------------
        tcl = tcl.Trim
        ' A name field holding only the number's text counts as no name.
        If tcl = tcc.ToString Then tcl = ""
        FrasbTcl = (tfS = FrasbDV(bst))
    End Function

End Module
