<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Start
    ' Shows a new default Form1, as Sub Main does, so that its Load runs FormDataLoad and
    ' ReadToLoad. Under dotnet test the program folder that FormDataLoad reads is the test host's,
    ' so the shipped DataLoad.dat is put there first.
    Function ShowForm1() As Form1
        Dim shipped As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DataLoad.dat")
        IO.File.Copy(shipped, IO.Path.Combine(Application.StartupPath, "DataLoad.dat"), True)
        Global.Analog1.My.MyProject.Forms.Form1 = Nothing
        ' No band yet, as at a fresh start.
        RXFQMin = 0 : RXFQMax = 0
        Dim f As Form1 = Global.Analog1.My.MyProject.Forms.Form1
        f.Show()
        Return f
    End Function

    ' Runs act and returns the text of the message box it shows, or Nothing. A message box blocks:
    ' a Timer on this thread ticks inside its modal loop, reads the text (Mono's message box keeps
    ' it in msgbox_text) and closes the box.
    Function MessageShown(ByVal act As Action) As String
        Dim shown As String = Nothing
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For i As Integer = Application.OpenForms.Count - 1 To 0 Step -1
                                   Dim box As Form = Application.OpenForms(i)
                                   If TypeOf box Is Form1 Then Continue For
                                   shown = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
                                   box.Close()
                               Next
                           End Sub
        t.Start()
        act()
        t.Dispose()
        Return shown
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
        ' Both channels, which have their own transmit frequency, are in the channel list.
        Assert.Equal(New Object() {"OFF", 1, 2}, f.ComboBox14.Items.Cast(Of Object)())
        ' A band that already holds the channels is kept as it is.
        Dim bandChanges As Integer = 0
        AddHandler f.ComboBox1.SelectedIndexChanged, Sub() bandChanges += 1
        ReadToLoad()
        Assert.Equal(0, bandChanges)
    End Sub
End Class
