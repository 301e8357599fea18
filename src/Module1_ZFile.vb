Option Strict Off
Option Explicit On
Module Module1_ZFile
	''' <summary>
	''' Holds the text rows that SaveDatachang builds, indexed by ReadData row. File_Save writes
	''' only slots 5 to 130.
	''' </summary>
	Public StrWrite(1000) As String
	''' <summary>
	''' Raw lines of DataLoad.dat as read by FormDataLoad, with index 0 as the first line. The read
	''' loop stores Nothing in the slot after the last line.
	''' </summary>
	Public StrRead(1000) As String
	''' <summary>
	''' Rows that SaveDatachang31 builds from ReadData31. File_Save writes only slots 5 to 23.
	''' </summary>
	Public StrWrite31(1000) As String
	''' <summary>
	''' Raw lines of DataLoad31.dat as read by FormDataLoad31, with Nothing stored after the last
	''' line.
	''' </summary>
	Public StrRead31(1000) As String

    Public Sub File_Open(ByVal FileName As String)
        ' Fixed at 1001 slots. A longer file overflows the array, and control ends in the Catch
        ' message.
        Dim fileLines(1000) As String
        Dim I As Integer
        Dim BeginJP As Short
        Try

            Dim sr As New System.IO.StreamReader(FileName)
            I = 0
            Do
                fileLines(I) = sr.ReadLine()
                I = I + 1
            Loop Until fileLines(I - 1) Is Nothing
            sr.Close()
            Dim NumOfDataT As Integer = I - 1 ''组态总行数

            For I = 1 To NumOfDataT
                If fileLines(I) = "M31Data_Begin" Then BeginJP = I
            Next I

            ' The header is checked only after the whole file is read but before any ReadData row
            ' changes, so a wrong header leaves the current data as it was.
            If fileLines(0) <> DatFirstName Then
                MsgboxCH(LangStr(1219), vbCritical)
                Exit Sub
            End If

            For I = 1 To (BeginJP - 1)
                For J As Integer = 0 To 11
                    ' Spaces are removed and each field is two hex digits. For "1A 2B ...", J = 1
                    ' takes Mid("1A2B...", 3, 2) = "2B", and Val("&H2B") gives 43.
                    ReadData(4 + I, J) = Val("&H" & Mid(Replace(fileLines(I), " ", ""), 2 * J + 1, 2))
                Next J
            Next I

            ' NumOfDataT counts the real lines, so NumOfDataT - 1 is the index of the last one.
            For I = BeginJP + 1 To NumOfDataT - 1
                For J As Integer = 0 To 16
                    ReadData31(4 + I - 127, J) = Val("&H" & Mid(Replace(fileLines(I), " ", ""), 2 * J + 1, 2))
                Next J
            Next I
            ' These two calls run only when every line parsed. Any exception above skips both of
            ' them.
            TrsConverter.ConvertM31ToKt588()
            ReadToLoad()
        Catch
            ' Any failure lands here, including a missing file, more than 1001 lines, or a row
            ' index out of range.
            MsgboxCH(LangStr(1220), vbCritical)
        End Try
    End Sub

    Public Sub File_Save(ByVal FileName As String)
        '将装入数据存入磁盘
        Dim Jj As Integer
        ' Rows 5 to 130 and 5 to 23 are the same ranges the readers map back.
        SaveDatachang(5, 130)
        SaveDatachang31(5, 23)
        Dim sw As New System.IO.StreamWriter(FileName)
        sw.WriteLine(DatFirstName)
        sw.Flush()
        For I As Integer = 5 To 130
            sw.WriteLine(StrWrite(I))
            sw.Flush()
        Next I
        sw.WriteLine("M31Data_Begin")
        sw.Flush()
        For Jj = 5 To 23
            sw.WriteLine(StrWrite31(Jj))
            sw.Flush()
        Next
        sw.Close()
    End Sub

    ''' <summary>
    ''' Writes only the header. File_Open accepts the result: NumOfDataT is 1 and BeginJP is 0, so
    ''' neither parse loop runs, yet the conversion and ReadToLoad still run.
    ''' </summary>
    Public Sub File_Save31(ByVal FileName As String)
        Dim sw As New System.IO.StreamWriter(FileName)
        sw.WriteLine(DatFirstName)
        sw.Flush()
        sw.Close()
    End Sub

    ''' <summary>
    ''' Parses the same way as File_Open but reads DataLoad.dat beside the executable. There is no
    ''' header check and no conversion afterwards, and only the reading is inside the Try, so an
    ''' index error while parsing reaches the caller.
    ''' </summary>
    Public Sub FormDataLoad()
        Dim ii As Integer
        Dim sr As System.IO.StreamReader
        Const FileName As String = "\DataLoad.dat"
        Dim FullName As String = Application.StartupPath + FileName
        Dim NumOfDataT As Integer
        Dim BeginJP As Short
        Try

            sr = New System.IO.StreamReader(FullName)
            ii = 0
            Do
                StrRead(ii) = sr.ReadLine()
                ii = ii + 1
            Loop Until StrRead(ii - 1) Is Nothing
            sr.Close()
            NumOfDataT = ii - 1 ''组态总行数
        Catch ex As Exception
            NumOfDataT = ii - 1 ''组态总行数
        End Try

        For ii = 1 To NumOfDataT
            If StrRead(ii) = "M31Data_Begin" Then BeginJP = ii
        Next ii

        For ii = 1 To (BeginJP - 1)
            For JJ As Integer = 0 To 11
                ReadData(4 + ii, JJ) = Val("&H" & Mid(Replace(StrRead(ii), " ", ""), 2 * JJ + 1, 2))
            Next JJ
        Next ii

        For ii = BeginJP + 1 To NumOfDataT - 1
            For JJ As Integer = 0 To 16
                ReadData31(4 + ii - 127, JJ) = Val("&H" & Mid(Replace(StrRead(ii), " ", ""), 2 * JJ + 1, 2))
            Next JJ
        Next ii
    End Sub

    ''' <summary>
    ''' Only fills StrRead31; nothing here parses the lines into ReadData31. If the file is missing,
    ''' StrRead31 keeps its previous contents.
    ''' </summary>
    Public Sub FormDataLoad31()
        Dim ii As Integer
        Dim NumOfDataT As Integer
        Dim sr As System.IO.StreamReader
        Const FileName As String = "\DataLoad31.dat"
        Dim FullName As String = Application.StartupPath + FileName
        Try

            sr = New System.IO.StreamReader(FullName)
            ii = 0
            Do
                StrRead31(ii) = sr.ReadLine()
                ii = ii + 1
            Loop Until StrRead31(ii - 1) Is Nothing
            sr.Close()
            NumOfDataT = ii - 1 ''组态总行数
        Catch ex As Exception
            NumOfDataT = ii - 1 ''组态总行数
        End Try
    End Sub

    ''' <summary>
    ''' Maps one case-sensitive character to a code: digits 0-9 to 11-20, A-I to 2-10, J-Z downward
    ''' from 63 to 47, and a-z downward from 46 to 21. The 62 characters use each code from 2 to 63
    ''' once. Any other input, including an empty or multi-character string, gives 255.
    ''' </summary>
    Public Function MCodeWRITE(ByVal SS As String) As Integer
        Select Case SS
            Case "0" : Return 11
            Case "1" : Return 12
            Case "2" : Return 13
            Case "3" : Return 14
            Case "4" : Return 15
            Case "5" : Return 16
            Case "6" : Return 17
            Case "7" : Return 18
            Case "8" : Return 19
            Case "9" : Return 20
            Case "A" : Return 2
            Case "B" : Return 3
            Case "C" : Return 4
            Case "D" : Return 5
            Case "E" : Return 6
            Case "F" : Return 7
            Case "G" : Return 8
            Case "H" : Return 9
            Case "I" : Return 10
            Case "J" : Return 63
            Case "K" : Return 62
            Case "L" : Return 61
            Case "M" : Return 60
            Case "N" : Return 59
            Case "O" : Return 58
            Case "P" : Return 57
            Case "Q" : Return 56
            Case "R" : Return 55
            Case "S" : Return 54
            Case "T" : Return 53
            Case "U" : Return 52
            Case "V" : Return 51
            Case "W" : Return 50
            Case "X" : Return 49
            Case "Y" : Return 48
            Case "Z" : Return 47
            Case "a" : Return 46
            Case "b" : Return 45
            Case "c" : Return 44
            Case "d" : Return 43
            Case "e" : Return 42
            Case "f" : Return 41
            Case "g" : Return 40
            Case "h" : Return 39
            Case "i" : Return 38
            Case "j" : Return 37
            Case "k" : Return 36
            Case "l" : Return 35
            Case "m" : Return 34
            Case "n" : Return 33
            Case "o" : Return 32
            Case "p" : Return 31
            Case "q" : Return 30
            Case "r" : Return 29
            Case "s" : Return 28
            Case "t" : Return 27
            Case "u" : Return 26
            Case "v" : Return 25
            Case "w" : Return 24
            Case "x" : Return 23
            Case "y" : Return 22
            Case "z" : Return 21
            Case Else : Return 255
        End Select
    End Function


    ''' <summary>
    ''' Reverses MCodeWRITE, so MCodeREAD(MCodeWRITE("K")) = MCodeREAD(62) = "K". Codes 0, 1 and 64
    ''' to 255 give "", so the 255 returned for an unknown character reads back as "".
    ''' </summary>
    Public Function MCodeREAD(ByVal SS As Byte) As String
        Select Case SS
            Case 11 : Return "0"
            Case 12 : Return "1"
            Case 13 : Return "2"
            Case 14 : Return "3"
            Case 15 : Return "4"
            Case 16 : Return "5"
            Case 17 : Return "6"
            Case 18 : Return "7"
            Case 19 : Return "8"
            Case 20 : Return "9"
            Case 2 : Return "A"
            Case 3 : Return "B"
            Case 4 : Return "C"
            Case 5 : Return "D"
            Case 6 : Return "E"
            Case 7 : Return "F"
            Case 8 : Return "G"
            Case 9 : Return "H"
            Case 10 : Return "I"
            Case 63 : Return "J"
            Case 62 : Return "K"
            Case 61 : Return "L"
            Case 60 : Return "M"
            Case 59 : Return "N"
            Case 58 : Return "O"
            Case 57 : Return "P"
            Case 56 : Return "Q"
            Case 55 : Return "R"
            Case 54 : Return "S"
            Case 53 : Return "T"
            Case 52 : Return "U"
            Case 51 : Return "V"
            Case 50 : Return "W"
            Case 49 : Return "X"
            Case 48 : Return "Y"
            Case 47 : Return "Z"
            Case 46 : Return "a"
            Case 45 : Return "b"
            Case 44 : Return "c"
            Case 43 : Return "d"
            Case 42 : Return "e"
            Case 41 : Return "f"
            Case 40 : Return "g"
            Case 39 : Return "h"
            Case 38 : Return "i"
            Case 37 : Return "j"
            Case 36 : Return "k"
            Case 35 : Return "l"
            Case 34 : Return "m"
            Case 33 : Return "n"
            Case 32 : Return "o"
            Case 31 : Return "p"
            Case 30 : Return "q"
            Case 29 : Return "r"
            Case 28 : Return "s"
            Case 27 : Return "t"
            Case 26 : Return "u"
            Case 25 : Return "v"
            Case 24 : Return "w"
            Case 23 : Return "x"
            Case 22 : Return "y"
            Case 21 : Return "z"
            Case Else : Return ""
        End Select
    End Function
    ''' <summary>
    ''' Turns ReadData rows A to B into strings of 12 fields, each followed by a space. The trailing
    ''' space this leaves is removed again by the readers.
    ''' </summary>
    Public Sub SaveDatachang(ByVal A As Integer, ByVal B As Integer)
        Dim s As String
        Dim I As Integer
        For I = A To B
            s = ""
            For j As Integer = 0 To 11
                ' The readers take exactly two characters per field after removing spaces. If
                ' NUMtoHEX returns any other width, every later field in the row shifts.
                s = s & NUMtoHEX(ReadData(I, j)) & Space(1)
            Next j
            StrWrite(I) = s
        Next
    End Sub

    ''' <summary>
    ''' Works like SaveDatachang but with 17 fields per row, matching the 0-to-16 loops that read
    ''' ReadData31.
    ''' </summary>
    Public Sub SaveDatachang31(ByVal A As Integer, ByVal B As Integer)
        Dim s As String
        Dim I As Integer
        For I = A To B
            s = ""
            For j As Integer = 0 To 16
                s = s & NUMtoHEX(ReadData31(I, j)) & Space(1)
            Next j
            StrWrite31(I) = s
        Next
    End Sub
End Module
