<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Start
    ' Shows a new default Form1, as Sub Main does, so that its Load runs FormDataLoad and
    ' ReadToLoad. Under dotnet test the program folder that FormDataLoad reads is the test host's,
    ' so the shipped DataLoad.dat is put there first.
    Function ShowForm1() As Form1
        Dim shipped As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DataLoad.dat")
        IO.File.Copy(shipped, IO.Path.Combine(Application.StartupPath, "DataLoad.dat"), True)
        Global.Analog1.My.MyProject.Forms.Form1 = Nothing
        ISKT558 = False
        Dim f As Form1 = Global.Analog1.My.MyProject.Forms.Form1
        f.Show()
        Return f
    End Function
End Module

Public Class StartTests
    <Fact>
    Public Sub LoadShowsDefaultChannels()
        Dim f As Form1 = ShowForm1()
        Assert.Equal("435.00000", f.DGV.Item(1, 0).Value)
        Assert.Equal("88.5", f.DGV.Item(2, 0).Value)
        Assert.Equal("436.12500", f.DGV.Item(3, 1).Value)
        Assert.Equal("D023N", f.DGV.Item(4, 1).Value)
        Assert.Null(f.DGV.Item(1, 2).Value)
        Assert.Equal(2, f.ComboBox4.SelectedIndex)
        ' The band that holds the channels' frequencies is chosen.
        Assert.Equal("400-480", f.ComboBox1.SelectedItem)
    End Sub
End Class
