''' <summary>
''' Moves radio settings between in-memory byte tables and the controls on Form1. ReadToLoad decodes
''' either ReadData31 or ReadData, chosen by the shared ISKT558 flag, into the channel grid DGV and
''' the global combo and check boxes. WRITEMIMA works the other way for the password only: it
''' encodes the TextBox1/TextBox2 text through MCodeWRITE into a fixed row of the same table. Both
''' read whatever ISKT558, the byte tables, RXFQMin/RXFQMax, Com1Max and LangFlag hold at call time.
''' NUMtoHEX turns each byte into two hex characters so that multi-byte fields can be joined high
''' byte first and parsed as one number.
''' </summary>
Module Module1_Read_Write
    'KT558和其他机型的
    Public MIMACLEAR As Boolean = False
    ''' <summary>
    ''' True only while ReadToLoad is filling the channel grid. It is set before the first row is
    ''' written and cleared before the global settings are applied, so code that checks it sees True
    ''' during the grid fill only.
    ''' </summary>
    Public ReadBeginL As Boolean = False
    ''' <summary>
    ''' Returns at least two hex digits so that joined bytes line up: 10 gives "0A" and 200 gives
    ''' "C8". A value of 256 or more gives three or more digits, which would shift any field built
    ''' from several calls.
    ''' </summary>
    Public Function NUMtoHEX(ByVal num As Integer) As String
        If num < 16 Then
            NUMtoHEX = Replace("0" & Hex(num), " ", "")
        Else
            NUMtoHEX = Replace(Hex(num), " ", "")
        End If
    End Function
    ''' <summary>
    ''' Clears and rebuilds the channel list in ComboBox14 ("OFF" plus every channel that has a
    ''' receive frequency). It fills one DGV row per channel from the byte table for the current
    ''' model, then sets the global controls. Every out-of-range SelectedIndex is caught and
    ''' replaced with index 0.
    ''' </summary>
    Public Sub ReadToLoad()
        ' Always True, so each comparison of ISKT558 with it holds exactly when ISKT558 is True.
        Dim ISKTTS As Boolean = True
        Form1.ComboBox14.Items.Clear()
        Form1.ComboBox14.Items.Add("OFF")
        '将读到的信息传输到界面上
        ReadBeginL = True  '控件事件
        If 1 = 1 Then
            Dim O1, O4, O5, O6 As String '保存接受到的信息
            ' ISKT558 False takes the ReadData31 layout: one table row per channel, starting at
            ' row 5, so channel i lives in row i + 5.
            If ISKT558 = False Then
                Form1.GroupBox3.Enabled = True
                ' Bytes 4–7 hold the receive frequency and bytes 8–11 the transmit frequency.
                ' Bytes 12–15 hold two tone codes and byte 16 holds the channel flag bits.
                For i As Integer = 0 To Form1.DGV.Rows.Count - 1   '31的发射频率和接收频率的D byte是不一样的需要单独展列
                    ' Bytes are joined from index 7 down to 4, so index 7 is the most significant.
                    ' Bytes 00 01 86 A0 give "000186A0", which is 100000 and is shown as
                    ' "001.00000". All FF bytes mark an unused entry.
                    O1 = NUMtoHEX(ReadData31(i + 5, 7)) & NUMtoHEX(ReadData31(i + 5, 6)) & NUMtoHEX(ReadData31(i + 5, 5)) & NUMtoHEX(ReadData31(i + 5, 4))
                    O4 = NUMtoHEX(ReadData31(i + 5, 11)) & NUMtoHEX(ReadData31(i + 5, 10)) & NUMtoHEX(ReadData31(i + 5, 9)) & NUMtoHEX(ReadData31(i + 5, 8))
                    '当D，具有收发一个界面的时候用D
                    If ((ReadData31(i + 5, 16) And &H2) \ &H2) <> 0 Then '是否单个界面
                        'ReadData.0  保留位
                        'ReadData.1  遥控器参数
                        'ReadData.2  发射广播频率和接收广播频率设置相同时候1:D，0：2个
                        'ReadData.3  T
                        'ReadData.4  5
                        'ReadData.5  6
                        If O1 = "FFFFFFFF" Then
                            Form1.DGV.Item(1, i).Value = Nothing
                        Else
                            Form1.ComboBox14.Items.Add(i + 1)
                            ' Parsed with the "&H" prefix, so the eight characters are read as a
                            ' hexadecimal number in units of 10 Hz-style hundred-thousandths:
                            ' "000186A0" divided by 100000 gives 1.0.
                            Dim KVF As Single = CDbl("&H" & O1) / 100000
                            If (RXFQMin < KVF) And (KVF < RXFQMax) Then

                            Else
                                ' The value being tested never changes inside this loop. It can
                                ' only stop early if selecting an index in ComboBox1 changes
                                ' RXFQMin or RXFQMax; otherwise it ends with index Com1Max - 1
                                ' selected.
                                For m As Integer = 0 To Com1Max - 1
                                    Form1.ComboBox1.SelectedIndex = m
                                    If RXFQMin < CDbl("&H" & O1) / 100000 And CDbl("&H" & O1) / 100000 < RXFQMax Then
                                        Exit For
                                    End If

                                Next
                            End If

                            Form1.DGV.Item(1, i).Value = Format(CDbl("&H" & O1) / 100000, "000.00000")
                        End If
                        ' The transmit frequency gets its own column only when flag bit 1 is set.
                        ' When the bit is clear, column 3 is copied from column 1 further down.
                        If O4 = "FFFFFFFF" Then
                            Form1.DGV.Item(3, i).Value = Nothing
                        Else
                            Form1.DGV.Item(3, i).Value = Format(CDbl("&H" & O4) / 100000, "000.00000")
                        End If
                    Else '可以显示2个频率  FFFF=OFF
                        If O1 = "FFFFFFFF" Then
                            Form1.DGV.Item(1, i).Value = Nothing
                        Else
                            Form1.ComboBox14.Items.Add(i + 1)
                            ' A conversion failure blanks the receive cell and writes FF into four
                            ' bytes of this channel record. Continue For then skips the tone and
                            ' flag columns for this row, and it also skips the copy into column 3.
                            Try
                                If O1 = "FFFFFFFF" Then
                                    Form1.DGV.Item(1, i).Value = Nothing
                                Else
                                    Dim KVF As Single = CDbl("&H" & O1) / 100000
                                    If (RXFQMin < KVF) And (KVF < RXFQMax) Then

                                    Else
                                        For m As Integer = 0 To Com1Max - 1
                                            Form1.ComboBox1.SelectedIndex = m
                                            If RXFQMin < CDbl("&H" & O1) / 100000 And CDbl("&H" & O1) / 100000 < RXFQMax Then
                                                Exit For
                                            End If

                                        Next
                                    End If
                                    Form1.DGV.Item(1, i).Value = Format(CDbl("&H" & O1) / 100000, "000.00000")
                                End If
                            Catch
                                Form1.DGV.Item(1, i).Value = ""
                                ReadData31(i + 5, 7) = &HFF
                                ReadData31(i + 5, 8) = &HFF
                                ReadData31(i + 5, 9) = &HFF
                                ReadData31(i + 5, 10) = &HFF
                                Continue For
                            End Try
                        End If

                        ' With flag bit 1 clear, the transmit column mirrors the receive column,
                        ' and bytes 8–11 are not shown.
                        Form1.DGV.Item(3, i).Value = Form1.DGV.Item(1, i).Value
                    End If
                    ' Tone and flag columns are filled only for rows that got a receive frequency.
                    ' Rows marked FFFFFFFF keep their earlier tone and flag cells.
                    If Form1.DGV.Item(1, i).Value <> Nothing Then
                        ' Each tone code is two bytes, high byte first. For example, bytes 12 =
                        ' &H85 and 13 = &H08 give "0885".
                        O5 = NUMtoHEX(ReadData31(i + 5, 13)) & NUMtoHEX(ReadData31(i + 5, 12))
                        O6 = NUMtoHEX(ReadData31(i + 5, 15)) & NUMtoHEX(ReadData31(i + 5, 14))
                        ' With flag bit 1 clear, both tone columns show the encrypted label
                        ' (Chinese or English, chosen by LangFlag) instead of decoded codes.
                        If ((ReadData31(i + 5, 16) And &H2) \ &H2) <> 0 Then
                            If O5 = "FFFF" Then
                                Form1.DGV.Item(2, i).Value = "OFF"
                            Else
                                ' The first hex character picks the format. "0" is a tenths value,
                                ' so "0885" gives "88.5". "8" and "C" use the value of the last
                                ' three hex digits, passed through TenToEight and wrapped as D…N
                                ' or D…I. Any other lead character falls back to the tenths
                                ' format.
                                If Left(O5, 1) = "0" Then
                                    O5 = Format(Val(O5) / 10, "0.0")
                                Else
                                    If Left(O5, 1) = "8" Then
                                        O5 = Replace("D" & TenToEight(Val("&H" & Mid(O5, 2, 3))) & "N", " ", "")
                                    Else
                                        If Left(O5, 1) = "C" Then
                                            O5 = Replace("D" & TenToEight(Val("&H" & Mid(O5, 2, 3))) & "I", " ", "")
                                        Else
                                            ' Val reads only up to the first non-decimal
                                            ' character, so codes containing A–F yield a truncated
                                            ' number here.
                                            O5 = Format(Val(O5) / 10, "0.0")
                                        End If
                                    End If
                                End If

                                Form1.DGV.Item(2, i).Value = O5
                            End If
                            If O6 = "FFFF" Then
                                Form1.DGV.Item(4, i).Value = "OFF"
                            Else
                                If Left(O6, 1) = "0" Then
                                    O6 = Format(Val(O6) / 10, "0.0")
                                Else
                                    If Left(O6, 1) = "8" Then
                                        O6 = Replace("D" & TenToEight(Val("&H" & Mid(O6, 2, 3))) & "N", " ", "")
                                    Else
                                        If Left(O6, 1) = "C" Then
                                            O6 = Replace("D" & TenToEight(Val("&H" & Mid(O6, 2, 3))) & "I", " ", "")
                                        Else
                                            O6 = Format(Val(O6) / 10, "0.0")
                                        End If
                                    End If
                                End If
                                Form1.DGV.Item(4, i).Value = O6
                            End If
                        Else '收发都是加密的时候GROUP0-9的时候
                            If LangFlag = True Then
                                Form1.DGV.Item(2, i).Value = "加密"
                                Form1.DGV.Item(4, i).Value = "加密"
                            Else
                                Form1.DGV.Item(2, i).Value = "Encrypted"
                                Form1.DGV.Item(4, i).Value = "Encrypted"
                            End If
                        End If
                        '0，收发一个界面的时候一起用D
                        '1,CTCSS使能
                        '2,接收 压摆
                        '3       别用
                        '4       发射轻重载
                        Form1.DGV.Item(5, i).Value = Form1.Column6.Items(((ReadData31(i + 5, 16) And &H10) \ &H10))
                        ' Each flag bit is masked and divided by its own weight to give 0 or 1,
                        ' which is used as the item index in that grid column's list. For example,
                        ' byte 16 = &H12 selects item 1 for Column6 (bit 4) and for the bit-1
                        ' display test, and item 0 for every other flag.
                        Form1.DGV.Item(6, i).Value = Form1.Column7.Items(((ReadData31(i + 5, 16) And &H8) \ &H8))
                        Form1.DGV.Item(7, i).Value = Form1.Column8.Items(((ReadData31(i + 5, 16) And &H4) \ &H4))
                        Form1.DGV.Item(8, i).Value = Form1.Column9.Items(((ReadData31(i + 5, 16) And &H1) \ &H1))
                        '5       预加重
                        '6       去加重
                        '7       受话器静音
                        Form1.DGV.Item(9, i).Value = Form1.Column10.Items(((ReadData31(i + 5, 16) And &H20) \ &H20))
                        Form1.DGV.Item(10, i).Value = Form1.Column11.Items(((ReadData31(i + 5, 16) And &H40) \ &H40))
                        Form1.DGV.Item(11, i).Value = Form1.Column12.Items(((ReadData31(i + 5, 16) And &H80) \ &H80))
                    End If
                Next
            Else
                ' In this Else branch ISKT558 is True. The ReadData layout uses two rows per
                ' channel: frequencies in row 2*(i+1)+5 and tones and flags in the row after it.
                ' Channel 0 therefore uses rows 7 and 8, and channel 1 uses rows 9 and 10.
                If (ISKT558 = ISKTTS) Then
                    Form1.GroupBox3.Enabled = False
                    For i As Integer = 0 To Form1.DGV.Rows.Count - 1     '收发TCTSS  信道设置
                        ' The bytes are joined the same way as in the other layout, but here the
                        ' flag byte is column 8 of the second row, not column 16.
                        O1 = NUMtoHEX(ReadData((2 * (i + 1)) + 5, 7)) & NUMtoHEX(ReadData((2 * (i + 1)) + 5, 6)) & NUMtoHEX(ReadData((2 * (i + 1)) + 5, 5)) & NUMtoHEX(ReadData((2 * (i + 1)) + 5, 4))
                        O4 = NUMtoHEX(ReadData((2 * (i + 1)) + 5, 11)) & NUMtoHEX(ReadData((2 * (i + 1)) + 5, 10)) & NUMtoHEX(ReadData((2 * (i + 1)) + 5, 9)) & NUMtoHEX(ReadData((2 * (i + 1)) + 5, 8))
                        '当D，具有收发一个界面的时候用D
                        If ((ReadData((2 * (i + 1)) + 6, 8) And &H2) \ &H2) <> 0 Then '是否单个界面
                            'ReadData.0  保留位
                            'ReadData.1  遥控器参数
                            'ReadData.2  发射广播频率和接收广播频率设置相同时候1:D，0：2个
                            'ReadData.3  T
                            'ReadData.4  5
                            'ReadData.5  6
                            If O1 = "FFFFFFFF" Then
                                Form1.DGV.Item(1, i).Value = Nothing
                            Else
                                Form1.ComboBox14.Items.Add(i + 1)
                                ' Val reads the hex text as decimal digits, so "01234567" gives
                                ' 1234567, shown as "012.34567". Text containing A–F stops at the
                                ' first letter.
                                Dim KVF As Single = Val(O1) / 100000
                                If (RXFQMin < KVF) And (KVF < RXFQMax) Then

                                Else
                                    For m As Integer = 0 To Com1Max - 1
                                        Form1.ComboBox1.SelectedIndex = m
                                        If RXFQMin < Val(O1) / 100000 And Val(O1) / 100000 < RXFQMax Then
                                            Exit For
                                        End If

                                    Next
                                End If
                                Form1.DGV.Item(1, i).Value = Format(Val(O1) / 100000, "000.00000")
                            End If
                            If O4 = "FFFFFFFF" Then
                                Form1.DGV.Item(3, i).Value = Nothing
                            Else
                                Form1.DGV.Item(3, i).Value = Format(Val(O4) / 100000, "000.00000")
                            End If
                        Else '可以显示2个频率  FFFF=OFF
                            If O1 = "FFFFFFFF" Then
                                Form1.DGV.Item(1, i).Value = Nothing
                            Else
                                Form1.ComboBox14.Items.Add(i + 1)
                                Try
                                    ' CInt parses the text as a decimal integer. Text that is not
                                    ' all digits throws, and the row is then blanked and skipped
                                    ' by the Catch below.
                                    Form1.DGV.Item(1, i).Value = Format(CInt(O1) / 100000, "000.00000")
                                Catch
                                    Form1.DGV.Item(1, i).Value = ""
                                    ' This marks four bytes of the frequency row with FF. Continue
                                    ' For then skips the column-3 copy and all tone and flag
                                    ' columns for this channel.
                                    ReadData((2 * (i + 1)) + 5, 7) = &HFF
                                    ReadData((2 * (i + 1)) + 5, 8) = &HFF
                                    ReadData((2 * (i + 1)) + 5, 9) = &HFF
                                    ReadData((2 * (i + 1)) + 5, 10) = &HFF
                                    Continue For
                                End Try
                            End If
                            Form1.DGV.Item(3, i).Value = Form1.DGV.Item(1, i).Value
                        End If
                        If Form1.DGV.Item(1, i).Value <> Nothing Then
                            ' Flag bit 1 is read from the second channel row here. The tone bytes
                            ' come from columns 4–7 of that row, high byte first.
                            If ((ReadData((2 * (i + 1)) + 6, 8) And &H2) \ &H2) <> 0 Then
                                O5 = NUMtoHEX(ReadData((2 * (i + 1)) + 6, 5)) & NUMtoHEX(ReadData((2 * (i + 1)) + 6, 4))
                                O6 = NUMtoHEX(ReadData((2 * (i + 1)) + 6, 7)) & NUMtoHEX(ReadData((2 * (i + 1)) + 6, 6))
                                If O5 = "FFFF" Then
                                    Form1.DGV.Item(2, i).Value = "OFF"
                                Else
                                    If Left(O5, 1) = "0" Then
                                        O5 = Format(Val(O5) / 10, "0.0")
                                    Else
                                        If Left(O5, 1) = "8" Then
                                            ' Unlike the ReadData31 branch, the last three hex
                                            ' characters are placed into the text unchanged. For
                                            ' example, "8023" becomes "D023N".
                                            O5 = Replace("D" & Mid(O5, 2, 3) & "N", " ", "")
                                        Else
                                            If Left(O5, 1) = "C" Then
                                                O5 = Replace("D" & Mid(O5, 2, 3) & "I", " ", "")
                                            Else
                                                O5 = Format(Val(O5) / 10, "0.0")
                                            End If
                                        End If
                                    End If
                                    Form1.DGV.Item(2, i).Value = O5
                                End If
                                If O6 = "FFFF" Then
                                    Form1.DGV.Item(4, i).Value = "OFF"
                                Else
                                    If Left(O6, 1) = "0" Then
                                        O6 = Format(Val(O6) / 10, "0.0")
                                    Else
                                        If Left(O6, 1) = "8" Then
                                            O6 = Replace("D" & Mid(O6, 2, 3) & "N", " ", "")
                                        Else
                                            If Left(O6, 1) = "C" Then
                                                O6 = Replace("D" & Mid(O6, 2, 3) & "I", " ", "")
                                            Else
                                                O6 = Format(Val(O6) / 10, "0.0")
                                            End If
                                        End If
                                    End If
                                    Form1.DGV.Item(4, i).Value = O6
                                End If
                            Else
                                If LangFlag = True Then
                                    Form1.DGV.Item(2, i).Value = "加密"
                                    Form1.DGV.Item(4, i).Value = "加密"
                                Else
                                    Form1.DGV.Item(2, i).Value = "Encrypted"
                                    Form1.DGV.Item(4, i).Value = "Encrypted"
                                End If
                            End If
                            '0，收发一个界面的时候一起用D
                            '1,CTCSS使能
                            '2,接收 压摆
                            '3       别用
                            '4       发射轻重载
                            Form1.DGV.Item(5, i).Value = Form1.Column6.Items(((ReadData((2 * (i + 1)) + 6, 8) And &H10) \ &H10))
                            Form1.DGV.Item(6, i).Value = Form1.Column7.Items(((ReadData((2 * (i + 1)) + 6, 8) And &H8) \ &H8))
                            Form1.DGV.Item(7, i).Value = Form1.Column8.Items(((ReadData((2 * (i + 1)) + 6, 8) And &H4) \ &H4))
                            Form1.DGV.Item(8, i).Value = Form1.Column9.Items(((ReadData((2 * (i + 1)) + 6, 8) And &H1) \ &H1))
                            '5       预加重
                            '6       去加重
                            '7       受话器静音
                            Form1.DGV.Item(9, i).Value = Form1.Column10.Items(((ReadData((2 * (i + 1)) + 6, 8) And &H20) \ &H20))
                            Form1.DGV.Item(10, i).Value = Form1.Column11.Items(((ReadData((2 * (i + 1)) + 6, 8) And &H40) \ &H40))
                            Form1.DGV.Item(11, i).Value = Form1.Column12.Items(((ReadData((2 * (i + 1)) + 6, 8) And &H80) \ &H80))
                            ' Only this layout fills Column13, taken from flag bit 1 — the same
                            ' bit that chose the display mode above.
                            Form1.DGV.Item(12, i).Value = Form1.Column13.Items(((ReadData((2 * (i + 1)) + 6, 8) And &H2) \ &H2))

                        End If

                    Next

                End If 'ist=true 写TCTS
            End If 'ist=false
        End If
        ' From here on, ReadBeginL is False while the global settings are applied.
        ReadBeginL = False  '控件事件
        '频道的电平值  波道、静噪时间、亚音波道显示 true=29 false=31
        If ISKT558 = False Then
            ' The masked byte is converted to Boolean, so any nonzero result checks the box. Bit 1
            ' drives CheckBox1 and bit 0 drives CheckBox2.
            Form1.CheckBox1.Checked = ReadData31(21, 4) And &H2
            Form1.CheckBox2.Checked = ReadData31(21, 4) And &H1
            Try
                ' Bits 2–3 give a 0–3 index. For example, &H0C gives 3. An index beyond the list
                ' throws and falls back to 0.
                Form1.ComboBox8.SelectedIndex = (ReadData31(21, 4) And &HC) \ &H4 '发射电平（T）
            Catch
                Form1.ComboBox8.SelectedIndex = 0
            End Try
            Try
                Form1.ComboBox7.SelectedIndex = (ReadData31(21, 4) And &H40) \ &H40 '接收电平（R）
            Catch
                Form1.ComboBox7.SelectedIndex = 0
            End Try
            Try
                ' Raw byte values are used directly as list indexes. This works only while each
                ' byte stays within its combo box's item count.
                Form1.ComboBox2.SelectedIndex = ReadData31(21, 5) '收发波道
            Catch
                Form1.ComboBox2.SelectedIndex = 0
            End Try
            Try
                Form1.ComboBox3.SelectedIndex = ReadData31(21, 6) '静噪时间
            Catch
                Form1.ComboBox3.SelectedIndex = 0
            End Try
            Try
                Form1.ComboBox4.SelectedIndex = ReadData31(21, 7)
            Catch
                Form1.ComboBox4.SelectedIndex = 0
            End Try
            Try
                Form1.ComboBox5.SelectedIndex = ReadData31(21, 8)
            Catch
                Form1.ComboBox5.SelectedIndex = 0
            End Try
            Try
                ' Stored codes 0, 1, 3, 4 and 6 map to list positions 0–4, and any other code
                ' shows position 0. For example, a stored 4 selects index 3.
                Select Case ReadData31(21, 6)
                    Case 0 '无静噪
                        Form1.ComboBox10.SelectedIndex = 0
                    Case 1 '150mS
                        Form1.ComboBox10.SelectedIndex = 1
                    Case 3 '2s
                        Form1.ComboBox10.SelectedIndex = 2
                    Case 4 '4s
                        Form1.ComboBox10.SelectedIndex = 3
                    Case 6 '1200mS
                        Form1.ComboBox10.SelectedIndex = 4
                    Case Else
                        Form1.ComboBox10.SelectedIndex = 0
                End Select
            Catch ex As Exception
                Form1.ComboBox10.SelectedIndex = 0
            End Try
            Try
                ' Uses the same code-to-position map as ComboBox10, but read from byte 9.
                Select Case ReadData31(21, 9)
                    Case 0 '无亚音
                        Form1.ComboBox9.SelectedIndex = 0
                    Case 1 'CDCSS 1
                        Form1.ComboBox9.SelectedIndex = 1
                    Case 3 'CDCSS3
                        Form1.ComboBox9.SelectedIndex = 2
                    Case 4
                        Form1.ComboBox9.SelectedIndex = 3
                    Case 6 '1200
                        Form1.ComboBox9.SelectedIndex = 4
                    Case Else
                        Form1.ComboBox9.SelectedIndex = 0
                End Select
            Catch ex As Exception
                Form1.ComboBox9.SelectedIndex = 0
            End Try
            Try
                ' Bit 7 of the same settings byte drives ComboBox15, which this branch sets only
                ' for the ReadData31 layout.
                Form1.ComboBox15.SelectedIndex = (ReadData31(21, 4) And &H80) \ &H80
            Catch
                Form1.ComboBox15.SelectedIndex = 0
            End Try
            Try
                Form1.ComboBox13.SelectedIndex = ReadData31(21, 11) '收发波道
            Catch ex As Exception
                Form1.ComboBox13.SelectedIndex = 0
            End Try
            Try
                Form1.ComboBox12.SelectedIndex = ReadData31(21, 12) '收发波道
            Catch ex As Exception
                Form1.ComboBox12.SelectedIndex = 0
            End Try
            Try
                Form1.ComboBox11.SelectedIndex = ReadData31(21, 13) '收发波道
            Catch ex As Exception
                Form1.ComboBox11.SelectedIndex = 0
            End Try
        Else '如果是KT558的机器
            If (ISKT558 = ISKTTS) Then
                ' KT558 global settings live in rows 125 and 126. Row 125 byte 4 carries the same
                ' bit layout as ReadData31 row 21 byte 4.
                Form1.CheckBox1.Checked = ReadData(125, 4) And &H2
                Form1.CheckBox2.Checked = ReadData(125, 4) And &H1
                ' CheckBox3 is set only for this layout, from bit 0 of row 126 byte 9.
                Form1.CheckBox3.Checked = ReadData(126, 9) And &H1
                Try
                    Form1.ComboBox8.SelectedIndex = (ReadData(125, 4) And &HC) \ &H4 '发射电平（T）
                Catch
                    Form1.ComboBox8.SelectedIndex = 0
                End Try
                Try
                    Form1.ComboBox7.SelectedIndex = (ReadData(125, 4) And &H40) \ &H40 '接收电平（R）
                Catch
                    Form1.ComboBox7.SelectedIndex = 0
                End Try

                Try
                    Form1.ComboBox2.SelectedIndex = ReadData(125, 5) '收发波道
                Catch
                    Form1.ComboBox2.SelectedIndex = 0
                End Try
                Try
                    ' Squelch time comes from byte 7 here, while ComboBox10 below reads byte 6. In
                    ' the other layout, both read byte 6.
                    Form1.ComboBox3.SelectedIndex = ReadData(125, 7) '静噪时间  
                Catch
                    Form1.ComboBox3.SelectedIndex = 0
                End Try
                Try
                    Form1.ComboBox4.SelectedIndex = ReadData(125, 8)
                Catch
                    Form1.ComboBox4.SelectedIndex = 0
                End Try
                Try
                    Form1.ComboBox5.SelectedIndex = ReadData(125, 11)
                Catch
                    Form1.ComboBox5.SelectedIndex = 0
                End Try
                Try
                    Select Case ReadData(125, 6)
                        Case 0 '无静噪
                            Form1.ComboBox10.SelectedIndex = 0
                        Case 1 '150mS
                            Form1.ComboBox10.SelectedIndex = 1
                        Case 3 '2s
                            Form1.ComboBox10.SelectedIndex = 2
                        Case 4 '4s
                            Form1.ComboBox10.SelectedIndex = 3
                        Case 6 '1200mS
                            Form1.ComboBox10.SelectedIndex = 4
                        Case Else
                            Form1.ComboBox10.SelectedIndex = 0
                    End Select
                Catch ex As Exception
                    Form1.ComboBox10.SelectedIndex = 0
                End Try
                Try
                    Select Case ReadData(125, 9)
                        Case 0 '无亚音
                            Form1.ComboBox9.SelectedIndex = 0
                        Case 1 'CDCSS 1
                            Form1.ComboBox9.SelectedIndex = 1
                        Case 3 'CDCSS3
                            Form1.ComboBox9.SelectedIndex = 2
                        Case 4
                            Form1.ComboBox9.SelectedIndex = 3
                        Case 6 '1200
                            Form1.ComboBox9.SelectedIndex = 4
                        Case Else
                            Form1.ComboBox9.SelectedIndex = 0
                    End Select
                Catch ex As Exception
                    Form1.ComboBox9.SelectedIndex = 0
                End Try
                Try
                    ' On an out-of-range value, the byte is reset to 0 in the table before it is
                    ' shown, so the table and ComboBox12 agree afterwards.
                    Form1.ComboBox12.SelectedIndex = ReadData(126, 4) '收发波道
                Catch ex As Exception
                    ReadData(126, 4) = 0
                    Form1.ComboBox12.SelectedIndex = ReadData(126, 4)
                End Try
                Try
                    Form1.ComboBox11.SelectedIndex = ReadData(126, 5) '收发波道
                Catch ex As Exception
                    ReadData(126, 5) = 0
                    Form1.ComboBox11.SelectedIndex = ReadData(126, 5)
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes the password into the byte table using one MCodeWRITE code per character, padding
    ''' unused positions with FF. It sets MIMACLEAR when both text boxes match.
    ''' </summary>
    Public Sub WRITEMIMA()
        ' Always True, so the inner test holds exactly when ISKT558 is True.
        Dim LS6651 As Boolean = True
        ' The ReadData31 layout stores the password in row 22 from column 4 onward: character n
        ' goes to column 3 + n.
        If ISKT558 = False Then
            '写密码
            If Form1.TextBox2.Text = "" Then
                ' With TextBox2 empty, the TextBox1 text is written. For "1234", columns 4–7 get
                ' the coded characters and columns 8–16 get FF. MIMACLEAR keeps whatever value it
                ' had before.
                For I As Integer = 1 To Len(Form1.TextBox1.Text)
                    ReadData31(22, 3 + I) = MCodeWRITE(Mid(Form1.TextBox1.Text, I, 1))
                Next
                ' Padding runs to position 13. Text longer than 13 characters skips this loop and
                ' writes past column 16.
                For I As Integer = Len(Form1.TextBox1.Text) + 1 To 13
                    ReadData31(22, 3 + I) = &HFF
                Next
            Else
                ' Matching text in both boxes fills positions 1–8 with FF and sets MIMACLEAR.
                ' Positions 9–13 keep their earlier bytes.
                If Form1.TextBox1.Text = Form1.TextBox2.Text Then
                    For I As Integer = 1 To 8
                        ReadData31(22, 3 + I) = &HFF
                    Next
                    MIMACLEAR = True
                Else
                    MIMACLEAR = False
                    ' Otherwise the TextBox2 text is written, padded to 13 positions, and
                    ' MIMACLEAR is cleared.
                    For I As Integer = 1 To Len(Form1.TextBox2.Text)
                        ReadData31(22, 3 + I) = MCodeWRITE(Mid(Form1.TextBox2.Text, I, 1))
                    Next
                    For I As Integer = Len(Form1.TextBox2.Text) + 1 To 13
                        ReadData31(22, 3 + I) = &HFF
                    Next
                End If
            End If
        Else
            ' The KT558 layout uses row 123 and an eight-position field, columns 4–11, following
            ' the same three cases as above.
            If (ISKT558 = LS6651) Then
                'KT55上的改变密码的将原密码清零
                If Form1.TextBox2.Text = "" Then
                    For I As Integer = 1 To Len(Form1.TextBox1.Text)
                        ReadData(123, 3 + I) = MCodeWRITE(Mid(Form1.TextBox1.Text, I, 1))
                    Next
                    ' Padding stops at position 8, so a TextBox1 text of eight or more characters
                    ' writes no FF.
                    For I As Integer = Len(Form1.TextBox1.Text) + 1 To 8
                        ReadData(123, 3 + I) = &HFF
                    Next
                Else
                    ' Matching text blanks all eight positions with FF and sets MIMACLEAR.
                    ' Different text writes TextBox2, padded to eight positions, and clears
                    ' MIMACLEAR.
                    If Form1.TextBox1.Text = Form1.TextBox2.Text Then
                        For I As Integer = 1 To 8
                            ReadData(123, 3 + I) = &HFF
                        Next
                        MIMACLEAR = True
                    Else
                        MIMACLEAR = False
                        For I As Integer = 1 To Len(Form1.TextBox2.Text)
                            ReadData(123, 3 + I) = MCodeWRITE(Mid(Form1.TextBox2.Text, I, 1))
                        Next
                        For I As Integer = Len(Form1.TextBox2.Text) + 1 To 8
                            ReadData(123, 3 + I) = &HFF
                        Next
                    End If
                End If
            End If
        End If
    End Sub

End Module
