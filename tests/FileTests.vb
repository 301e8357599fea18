''' <summary>
''' Builds data files in the text form that File_Open reads, opens or saves them through the
''' program's own routines, and checks the resulting grid, combo boxes and byte buffers. Each test
''' starts from a fresh Form1 via ShowForm1 and shares the module buffers ReadData and ReadData31
''' and one temporary folder. MessageShown catches message boxes, so a refused file returns the
''' box's text instead of blocking.
''' </summary>
Public Class FileTests
    Private ReadOnly Dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "Analog1.Tests")

    Private Function WriteDataFile(ByVal name As String, ByVal header As String) As String
        Dim lines As New List(Of String) From {header}
        ' Rows 5 to 130 give 126 lines whose bytes after the first four are all FF.
        For r As Integer = 5 To 130
            lines.Add("57 00 00 08 FF FF FF FF FF FF FF FF")
        Next
        lines.Add("M31Data_Begin")
        ' Channel 1: 146.52 MHz, receive D754I, transmit OFF; channel 2: 150 MHz, 67.0 both ways.
        lines.Add("57 00 00 0D 60 92 DF 00 60 92 DF 00 EC C1 FF FF 02")
        lines.Add("57 00 11 0D C0 E1 E4 00 C0 E1 E4 00 70 06 70 06 02")
        ' With the two channel lines above, these make 16 lines, one per grid row.
        For r As Integer = 7 To 20
            lines.Add("57 00 00 0D FF FF FF FF FF FF FF FF FF FF FF FF FF")
        Next
        ' Settings: channel index 5, sub-tone code 6 (index 4).
        lines.Add("57 01 10 0D 00 05 00 00 00 06 FF 00 00 00 FF FF FF")
        lines.Add("57 01 21 0D FF FF FF FF FF FF FF FF FF FF FF FF FF")
        lines.Add("57 01 32 0D FF FF FF FF FF FF FF FF FF FF FF FF FF")
        IO.Directory.CreateDirectory(Dir)
        Dim path As String = IO.Path.Combine(Dir, name)
        IO.File.WriteAllLines(path, lines)
        Return path
    End Function

    <Fact>
    Public Sub OpenShowsTheFileAndRefusesOthers()
        Dim f As Form1 = ShowForm1()
        ' Nothing returned means File_Open showed no message box.
        Assert.Null(MessageShown(Sub() File_Open(WriteDataFile("two.dat", DatFirstName))))
        Assert.Equal("146.52000", f.DGV.Item(1, 0).Value)
        Assert.Equal("D754I", f.DGV.Item(2, 0).Value)
        Assert.Equal("OFF", f.DGV.Item(4, 0).Value)
        Assert.Equal("67.0", f.DGV.Item(2, 1).Value)
        Assert.Equal(5, f.ComboBox2.SelectedIndex)
        Assert.Equal(4, f.ComboBox9.SelectedIndex)
        ' The M31 code is carried into the KT558 rows: D754I as nibbles under C.
        Assert.Equal(&HC7, ReadData(8, 5))

        Assert.Equal(LangStr(1219), MessageShown(Sub() File_Open(WriteDataFile("other.dat", "Other"))))
        ' The refused file leaves the grid as the first open set it.
        Assert.Equal("146.52000", f.DGV.Item(1, 0).Value)
        Assert.Equal(LangStr(1220), MessageShown(Sub() File_Open(IO.Path.Combine(Dir, "missing.dat"))))
    End Sub

    <Fact>
    Public Sub SaveWritesThePasswordAndTheChannels()
        Dim f As Form1 = ShowForm1()
        Dim path As String = IO.Path.Combine(Dir, "saved.dat")
        IO.Directory.CreateDirectory(Dir)
        f.TextBox1.Text = "Ab9"
        WRITEMIMA()
        ReadData31(23, 4) = &H12
        File_Save(path)
        ' Clearing what the reopen should restore keeps the asserts from passing on values left in
        ' memory.
        ReadData31(22, 4) = 0
        ReadData31(23, 4) = 0
        f.DGV.Item(1, 0).Value = Nothing
        File_Open(path)
        ' Bytes 4 to 16 of row 22 hold one MCodeWRITE code per password character, then 255 for
        ' each unused byte.
        Assert.Equal({MCodeWRITE("A"), MCodeWRITE("b"), MCodeWRITE("9"), 255, 255, 255, 255, 255, 255, 255, 255, 255, 255},
                     Enumerable.Range(4, 13).Select(Function(j) CInt(ReadData31(22, j))))
        ' The default first channel survives the round trip because the save wrote the buffers
        ' loaded at start.
        Assert.Equal("435.00000", f.DGV.Item(1, 0).Value)
        Assert.Equal("D023N", f.DGV.Item(4, 1).Value)
        Assert.Equal(&H12, CInt(ReadData31(23, 4)))

        ' A new password equal to the old one clears it.
        f.TextBox2.Text = "Ab9"
        WRITEMIMA()
        File_Save(path)
        File_Open(path)
        Assert.Equal(Enumerable.Repeat(255, 8), Enumerable.Range(4, 8).Select(Function(j) CInt(ReadData31(22, j))))
    End Sub
End Class
