Option Compare Text
Option Strict Off
Option Explicit On
Module modEncrypt

    ''' <summary>
    ''' Reads the stored range through clsDisplayRange, then snaps each coordinate to the caller's
    ''' value when the two differ by less than 200, so small drifts come back as the given figures;
    ''' the ByRef arguments are only read.
    ''' </summary>
    Public Function GetDBRange(ByVal DBFile As String, ByRef ix1 As Double, ByRef iy1 As Double, ByRef ix2 As Double, ByRef iy2 As Double) As String
        Dim clsRanh As New clsDisplayRange
        Dim x1 As Double, y1 As Double, x2 As Double, y2 As Double
        clsRanh.GetRanhThua_Range(DBFile, x1, y1, x2, y2)
        clsRanh.Dispose()
        If Math.Abs(x1 - ix1) < 200 Then x1 = ix1
        If Math.Abs(y1 - iy1) < 200 Then y1 = iy1
        If Math.Abs(x2 - ix2) < 200 Then x2 = ix2
        If Math.Abs(y2 - iy2) < 200 Then y2 = iy2
        ' Each coordinate is rounded to a whole number; for example 1234.6 becomes "1235" in the
        ' comma-separated result.
        Return x1.ToString("0") & "," & y1.ToString("0") & "," & x2.ToString("0") & "," & y2.ToString("0")
    End Function
    Public Function HStr(ByVal SStr As String, ByVal Kcode As Byte) As String
        Dim Tmp As Long
        Dim [CStr] As String
        Dim i As Long
        Dim N As Long
        Dim Si As Long
        Dim [SByte]() As Byte
        Dim DByte() As Byte

        N = SStr.Length
        ' Code page 1252 maps each character to one byte, so byte positions match character
        ' positions.
        [SByte] = System.Text.Encoding.GetEncoding(1252).GetBytes(SStr)
        ReDim DByte(N * 2)
        Si = 0
        For i = 0 To N - 1
            ' Not yields a negative complement, so Mod 256 keeps a negative remainder and the loop
            ' below lifts it into 0..255; with Kcode 0, "A" (65) at index 0 gives -66, then 190.
            Tmp = (Not ([SByte](i) + i)) Mod 256 Xor Kcode
            Do While Tmp < 0
                Tmp = Tmp + 256
            Loop
            Tmp = Tmp Mod 256
            ' Control bytes are escaped as "~" plus the byte raised by 32 (5 becomes "~" and 37),
            ' and a literal "~" is doubled, so the output holds only printable bytes.
            If Tmp < 32 Then
                DByte(Si) = Asc("~")
                DByte(Si + 1) = CByte(Tmp + 32)
                Si = Si + 2
            ElseIf Tmp = Asc("~") Then
                DByte(Si) = Asc("~")
                DByte(Si + 1) = Asc("~")
                Si = Si + 2
            Else
                DByte(Si) = CByte(Tmp)
                Si = Si + 1
            End If
        Next i
        ReDim Preserve DByte(Si - 2)
        [CStr] = System.Text.Encoding.GetEncoding(1252).GetString(DByte, 0, DByte.Length)
        Return [CStr]
    End Function
    Public Function StringToDec(ByVal S As String, ByVal Key As Double) As String
        Dim i As Long
        Dim Tmp As Double
        Dim S1 As String
        Dim LenS As Long

        Tmp = 0
        ' Only the first 25 characters, upper-cased, feed the sum of position^Key times character
        ' code.
        If Len(S) > 25 Then
            S = Left$(S, 25)
        End If
        LenS = Len(S)
        S = UCase(S)
        For i = 1 To LenS
            Tmp = Tmp + CDbl(Math.Pow(i, Key) * Asc(Mid$(S, CInt(i), 1)))
        Next i
        If Tmp > 0 Then
            ' The sum is scaled by 100 and padded to six digits; "A" with Key 1 gives 65, then
            ' "006500".
            S1 = (Tmp * 100).ToString(New String("0"c, 6))
        Else
            S1 = "0"
        End If
        Return S1
    End Function
    Public Function StringToNDec(ByVal SStr As String, ByVal N As Byte, ByVal Deli As String, ByVal Key As Double) As String
        Dim i As Long, i1 As Long
        Dim LenS As Long
        Dim S As String
        Dim ByteS() As Byte
        Dim ByteTmp() As Byte
        ' Short input is doubled repeatedly and then cut to exactly N*6 characters, so each of the
        ' N pieces gets at least six.
        If Len(SStr) < N * 6 Then
            Do While Len(SStr) < N * 6
                SStr = SStr & SStr
            Loop
            SStr = Left(SStr, N * 6)
        End If
        LenS = Len(SStr) \ N
        ByteS = System.Text.Encoding.GetEncoding(1252).GetBytes(SStr)
        ReDim ByteTmp(LenS - 1)
        S = ""
        For i = 0 To N - 1
            ' Piece i takes characters i, i+N, i+2N and so on, interleaving the string across the
            ' N pieces.
            For i1 = 0 To LenS - 1      'Cut Decstr for each DecStr
                ByteTmp(i1) = ByteS(i + (i1 * N))
            Next i1
            S = S & StringToDec(System.Text.Encoding.GetEncoding(1252).GetString(ByteTmp, 0, ByteTmp.Length), Key) & Deli  'Call StringToDec() to translate StrinG to DecStr
        Next
        ' Drops the delimiter that follows the last piece.
        LenS = Len(S) - Len(Deli)
        StringToNDec = Left$(S, CInt(LenS))
    End Function

End Module
