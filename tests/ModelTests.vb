Public Class ModelTests
    <Fact>
    Public Sub SwitchingModelCarriesTheCodes()
        Dim f As Form1 = ShowForm1()
        ' M31 channel 1: receive D023N, transmit OFF; channel 2: receive 88.5.
        ReadData31(5, 12) = &H13 : ReadData31(5, 13) = &H80
        ReadData31(5, 14) = &HFF : ReadData31(5, 15) = &HFF
        ReadData31(6, 12) = &H85 : ReadData31(6, 13) = &H8
        f.ComboBox6.SelectedIndex = 1
        Assert.True(ISKT558)
        Assert.Equal("D023N", f.DGV.Item(2, 0).Value)
        Assert.Equal("OFF", f.DGV.Item(4, 0).Value)
        Assert.Equal("88.5", f.DGV.Item(2, 1).Value)
        Assert.Equal("436.12500", f.DGV.Item(1, 1).Value)
        Assert.Equal("ON", f.DGV.Item(12, 0).Value)
        Assert.True(f.CheckBox3.Checked)
        Assert.False(f.GroupBox3.Enabled)

        ReadData31(5, 12) = 0 : ReadData31(6, 13) = 0
        f.ComboBox6.SelectedIndex = 0
        Assert.False(ISKT558)
        Assert.Equal(New Byte() {&H13, &H80, &HFF, &HFF, &H85, &H8},
                     {ReadData31(5, 12), ReadData31(5, 13), ReadData31(5, 14), ReadData31(5, 15), ReadData31(6, 12), ReadData31(6, 13)})
        Assert.True(f.GroupBox3.Enabled)
    End Sub

    <Fact>
    Public Sub ViewRules()
        Dim f As Form1 = ShowForm1()
        ' Flag bit 1 clear: the encrypted label in the current language, and the receive
        ' frequency in the transmit column.
        ReadData31(5, 16) = 0
        ReadData31(5, 8) = 0
        LangFlag = True
        ReadToLoad()
        Assert.Equal("加密", f.DGV.Item(2, 0).Value)
        Assert.Equal("435.00000", f.DGV.Item(3, 0).Value)
        LangFlag = False
        ReadData(7, 8) = &H11
        f.ComboBox6.SelectedIndex = 1
        Assert.Equal("Encrypted", f.DGV.Item(4, 0).Value)
        Assert.Equal("435.00000", f.DGV.Item(3, 0).Value)

        ' An FFFFFFFF frequency leaves the channel empty and out of ComboBox14.
        Assert.Null(f.DGV.Item(1, 2).Value)
        Assert.Equal(New Object() {"OFF", 1, 2}, f.ComboBox14.Items.Cast(Of Object)())

        ' KT558 settings; a byte past ComboBox12's items is reset to 0.
        ReadData(125, 4) = &H4E : ReadData(125, 6) = 6 : ReadData(125, 7) = 4 : ReadData(126, 4) = 200
        ReadToLoad()
        Assert.Equal({True, False, True}, {f.CheckBox1.Checked, f.CheckBox2.Checked, f.CheckBox3.Checked})
        Assert.Equal({3, 1, 4, 4, 0}, {f.ComboBox8.SelectedIndex, f.ComboBox7.SelectedIndex, f.ComboBox10.SelectedIndex, f.ComboBox3.SelectedIndex, f.ComboBox12.SelectedIndex})
        Assert.Equal(0, ReadData(126, 4))

        ' M31 settings: ComboBox3 and ComboBox10 both read byte 6; bit 7 of byte 4 sets ComboBox15.
        f.ComboBox6.SelectedIndex = 0
        ReadData31(21, 4) = &HCD : ReadData31(21, 6) = 3 : ReadData31(21, 11) = 200
        ReadToLoad()
        Assert.Equal({False, True}, {f.CheckBox1.Checked, f.CheckBox2.Checked})
        Assert.Equal({3, 1, 3, 2, 1, 0}, {f.ComboBox8.SelectedIndex, f.ComboBox7.SelectedIndex, f.ComboBox3.SelectedIndex, f.ComboBox10.SelectedIndex, f.ComboBox15.SelectedIndex, f.ComboBox13.SelectedIndex})
    End Sub
End Class
