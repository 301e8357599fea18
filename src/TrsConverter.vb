Module TrsConverter
    Public Sub ConvertM31ToKt588()
        ' ################################################################
        ' ########## TRS EXCHANGE WRITE ###################################
        ' ================================================================
        Dim i As Integer
        ' Entry i goes to ReadData rows 2i+7 and 2i+8, at address (i+1)*16 and 8 above it. For
        ' example, i=15 gives address 256, so hi=1 and lo=0, and the second row starts at lo 8.
        For i = 0 To 15
            Dim x As Integer = (i * 2) + 7
            Dim lo As Integer = (i + 1) * 16
            Dim hi As Integer = lo \ 256
            lo = lo Mod 256
            ReadData(x, 0) = &H57
            ReadData(x, 1) = hi
            ReadData(x, 2) = lo
            ReadData(x, 3) = 8
            ' ======================
            Dim K1OUT As String = ""
            ReadData(x + 1, 0) = &H57
            ReadData(x + 1, 1) = hi
            ReadData(x + 1, 2) = lo + 8
            ReadData(x + 1, 3) = 8
            '-------------
            Dim K1 As Integer = ReadData31(i + 5, 12)
            Dim K2 As Integer = ReadData31(i + 5, 13)
            K1OUT = TRSDEC8(K1, K2)
            Select Case Mid(K1OUT, 5, 1)
                Case "N"
                    ReadData(x + 1, 4) = Val("&H" & Mid(K1OUT, 3, 2))
                    ReadData(x + 1, 5) = Val("&H8" & Mid(K1OUT, 2, 1))
                Case "I"
                    ReadData(x + 1, 4) = Val("&H" & Mid(K1OUT, 3, 2))
                    ReadData(x + 1, 5) = Val("&HC" & Mid(K1OUT, 2, 1))
                Case Else
                    ReadData(x + 1, 4) = K1
                    ReadData(x + 1, 5) = K2
            End Select
            '-------------
            K1 = ReadData31(i + 5, 14)
            K2 = ReadData31(i + 5, 15)
            K1OUT = TRSDEC8(K1, K2)
            Select Case Mid(K1OUT, 5, 1)
                Case "N"
                    ReadData(x + 1, 6) = Val("&H" & Mid(K1OUT, 3, 2))
                    ReadData(x + 1, 7) = Val("&H8" & Mid(K1OUT, 2, 1))
                Case "I"
                    ReadData(x + 1, 6) = Val("&H" & Mid(K1OUT, 3, 2))
                    ReadData(x + 1, 7) = Val("&HC" & Mid(K1OUT, 2, 1))
                Case Else
                    ReadData(x + 1, 6) = K1
                    ReadData(x + 1, 7) = K2
            End Select
            '-------------
            ReadData(x + 1, 8) = ReadData31(i + 5, 16)
        Next
    End Sub
    Public Function TRSDEC8(ByVal K1 As Integer, ByVal K2 As Integer) As String
        Dim DEC As String
        Dim FORMAT0, FORMAT1 As String
        ' K2 supplies the leading hex digits, so the second byte is the high half, and its first
        ' digit selects the form.
        FORMAT1 = NUMtoHEX(K2) & NUMtoHEX(K1)
        If FORMAT1 <> "FFFF" Then
            FORMAT0 = Left(FORMAT1, 1)
            Select Case FORMAT0
                Case "0"
                    ' Val reads the hex text as decimal digits, so "0123" yields "12.3".
                    DEC = Format(Val(FORMAT1) / 10, "0.0")
                Case "8"
                    ' The three digits after the flag nibble go through TenToEight before being
                    ' wrapped in D and N.
                    DEC = "D" & TenToEight(Val("&H" & Mid(FORMAT1, 2, 3))) & "N"
                Case "C"
                    DEC = "D" & TenToEight(Val("&H" & Mid(FORMAT1, 2, 3))) & "I"
                Case Else
                    DEC = Format(Val(FORMAT1) / 10, "0.0")
            End Select
        Else
            DEC = "OFF"
        End If
        Return DEC
    End Function
    '*******************************************************************************
    Public Function TRSDEC16(ByVal K1 As Integer, ByVal K2 As Integer) As String
        Dim DEC As String
        Dim FORMAT0, FORMAT1 As String
        FORMAT1 = NUMtoHEX(K2) & NUMtoHEX(K1)
        If FORMAT1 <> "FFFF" Then
            FORMAT0 = Left(FORMAT1, 1)
            Select Case FORMAT0
                Case "0"
                    DEC = Format(Val(FORMAT1) / 10, "0.0")
                Case "8"
                    ' Unlike TRSDEC8, the three digits are kept as they stand and left for
                    ' EightToTen in ConvertKt588ToM31.
                    DEC = "D" & Mid(FORMAT1, 2, 3) & "N"
                Case "C"
                    DEC = "D" & Mid(FORMAT1, 2, 3) & "I"
                Case Else
                    DEC = Format(Val(FORMAT1) / 10, "0.0")
            End Select
        Else
            DEC = "OFF"
        End If
        Return DEC
    End Function
    '*********************************************************************
    Public Sub ConvertKt588ToM31()
        ' ================================================================
        Dim i As Integer
        For i = 0 To 15
            ' y31 = i*17 stays below 256 for i up to 15, so hi31 is always 0. x31 is the row i+5
            ' that ConvertM31ToKt588 reads.
            Dim y31 As Integer = (i * 17)
            Dim x31 As Integer = i + 5
            Dim hi31 As Byte = y31 \ 256
            Dim lo31 As Byte = y31 Mod 256
            ReadData31(x31, 0) = &H57
            ReadData31(x31, 1) = hi31
            ReadData31(x31, 2) = lo31
            ReadData31(x31, 3) = &HD
            '------------------------------
            Dim y588 As Integer = ((i + 1) * 2) + 5
            '-------------
            Dim K1 As Integer = ReadData(y588 + 1, 4)
            Dim K2 As Integer = ReadData(y588 + 1, 5)
            Dim K1OUT As String, tlt As Integer
            K1OUT = TRSDEC16(K1, K2)
            tlt = EightToTen(Mid(K1OUT, 2, 3))
            Select Case Mid(K1OUT, 5, 1)
                Case "N"
                    ' tlt is split into a low byte and a high part, and 128 (&H80) or 192 (&HC0)
                    ' is added as the flag. For example, tlt 298 gives 42 and 129.
                    ReadData31(x31, 12) = tlt Mod 256
                    ReadData31(x31, 13) = 128 + (tlt \ 256)
                Case "I"
                    ReadData31(x31, 12) = tlt Mod 256
                    ReadData31(x31, 13) = 192 + (tlt \ 256)
                Case Else
                    ReadData31(x31, 12) = K1
                    ReadData31(x31, 13) = K2
            End Select
            '-------------
            K1 = ReadData(y588 + 1, 6)
            K2 = ReadData(y588 + 1, 7)
            K1OUT = TRSDEC16(K1, K2)
            tlt = EightToTen(Mid(K1OUT, 2, 3))
            Select Case Mid(K1OUT, 5, 1)
                Case "N"
                    ReadData31(x31, 14) = tlt Mod 256
                    ReadData31(x31, 15) = 128 + (tlt \ 256)
                Case "I"
                    ReadData31(x31, 14) = tlt Mod 256
                    ReadData31(x31, 15) = 192 + (tlt \ 256)
                Case Else
                    ReadData31(x31, 14) = K1
                    ReadData31(x31, 15) = K2
            End Select
            '-------------
            ReadData31(x31, 16) = ReadData(y588 + 1, 8)
        Next
    End Sub
End Module
