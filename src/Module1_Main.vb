Module Module1_Main
    ' KT558 buffer: rows 0-130, bytes 0-16.
    Public ReadData(130, 16) As Byte
    ' M31 buffer: rows 0-23, bytes 0-16.
    Public ReadData31(23, 16) As Byte
    ' False: the M31 view, shown at start.
    Public ISKT558 As Boolean = False
    ' True where the UI culture is Chinese.
    Public LangFlag As Boolean = False
    ' The band chosen in ComboBox1, in MHz.
    Public RXFQMin, RXFQMax As Single
    Public Com1Max As Integer
    ' First line of every data file.
    Public Const DatFirstName As String = "Analog1 DataFile"

    Public Sub Main()
        LangFlag = (Globalization.CultureInfo.CurrentUICulture.TwoLetterISOLanguageName = "zh")
        Application.Run(Form1)
    End Sub

    ''' <summary>
    ''' n in octal, at least three digits: 19 gives "023".
    ''' </summary>
    Public Function TenToEight(ByVal n As Integer) As String
        Return Oct(n).PadLeft(3, "0"c)
    End Function

    ''' <summary>
    ''' The value of octal digits: "023" gives 19. Val stops at the first other character, so a
    ''' text such as "FF" gives 0 and does not throw.
    ''' </summary>
    Public Function EightToTen(ByVal s As String) As Integer
        Return Val("&O" & s)
    End Function

    Public Function LangStr(ByVal n As Integer) As String
        Select Case n
            Case 1219 : Return If(LangFlag, "此文件不是本程序的数据文件。", "This file is not a data file of this program.")
            Case 1220 : Return If(LangFlag, "无法读取此文件。", "The file could not be read.")
            Case Else : Return ""
        End Select
    End Function

    Public Function MsgboxCH(ByVal text As String, ByVal style As MsgBoxStyle) As MsgBoxResult
        Return MsgBox(text, style, If(LangFlag, "提示", "Message"))
    End Function
End Module
