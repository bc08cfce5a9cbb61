' The test form's jobs, through Form1 as the main window's Button1 opens it, against the PLC stand-in.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each Fact, and Dispose closes both forms afterward, so
    ''' My.Forms hands each test new default instances; the PLC's registers are not reset between
    ''' tests, which is why every test writes the registers it reads and most use their own range.
    ''' </summary>
    Private ReadOnly Main As SimpleModbusSyncReadWrite = Global.ModcomNetTst1.My.MyProject.Forms.SimpleModbusSyncReadWrite
    ''' <summary>
    ''' Read only after the constructor presses the main window's Button1, so it is the Form1
    ''' default instance that this click is expected to show.
    ''' </summary>
    Private ReadOnly Test As Form1

    Public Sub New()
        Main.Show()
        Press(Main.Button1, Main.Label11)
        Test = Global.ModcomNetTst1.My.MyProject.Forms.Form1
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Test.Close()
        Main.Close()
    End Sub

    ''' <summary>
    ''' The start address goes in TextBox5 and the count in TextBox6; the result is Label11's text
    ''' after the click.
    ''' </summary>
    Private Function Read(ByVal Button As Button, ByVal Addr As String, ByVal Count As Integer) As String
        Return Press(Button, Test.Label11, Test.TextBox5, Addr, Test.TextBox6, Count)
    End Function

    Private Function Write(ByVal Button As Button, ByVal Addr As String, ByVal Value As String) As String
        ' Writes put the address in Text1 and the value text in Text4.
        Return Press(Button, Test.Label11, Test.Text1, Addr, Test.Text4, Value)
    End Function

    <Fact>
    Public Sub Button1OfTheMainWindow_ShowsForm1()
        Assert.True(Test.Visible)
    End Sub

    <Fact>
    Public Sub WriteDevice_StoresTheValueThatReadShows()
        Press(Test.Button1, Test.Label11)
        ' 40010 names register 9 by the 4nnnn convention.
        Assert.Equal("Good resp", Write(Test.Command3, "40010", "5"))
        Assert.Equal("Good resp", Read(Test.Button2, "40010", 1))
        Assert.Equal("5", Test.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub Read_ShowsOneValueForEachRegister()
        Press(Test.Button1, Test.Label11)
        ' A register holds 16 bits, so -8 goes out as 65528 and reads back as -8 only when each
        ' word is taken as signed.
        Write(Test.Command3, "40110", "-8")
        Write(Test.Command3, "40111", "9")
        Assert.Equal("Good resp", Read(Test.Button2, "40110", 2))
        Assert.Equal({"-8", "9"}, {Test.TextBox1.Text, Test.TextBox2.Text})
    End Sub

    <Fact>
    Public Sub WriteFloatDevice_PutsTheLowWordFirst()
        Press(Test.Button1, Test.Label11)
        Assert.Equal("Good resp", Write(Test.Button5, "40120", "1.5"))
        Read(Test.Button2, "40120", 2)
        ' 1.5 as a single is 0x3FC00000, so 40120 must hold the low word 0 and 40121 the high word
        ' 0x3FC0, which is 16320.
        Assert.Equal({"0", "16320"}, {Test.TextBox1.Text, Test.TextBox2.Text})
    End Sub

    <Fact>
    Public Sub ReadFloat_ShowsOneFloatForEachTwoRegisters()
        Press(Test.Button1, Test.Label11)
        ' Each float fills two registers, so the second starts at 40132, and a count of 2 reads
        ' four registers as two floats.
        Write(Test.Button5, "40130", "0.75")
        Write(Test.Button5, "40132", "-2.25")
        Assert.Equal("Good resp", Read(Test.Button4, "40130", 2))
        Assert.Equal({"0.75", "-2.25"}, {Test.TextBox1.Text, Test.TextBox2.Text})
    End Sub

    <Fact>
    Public Sub ReadString_ShowsTwoCharactersForEachRegister()
        Press(Test.Button1, Test.Label11)
        ' &H4869 holds 'H' then 'i'; &H2100 holds '!' then a zero byte, so the three-register read
        ' stops there whatever 40142 holds.
        Write(Test.Command3, "40140", CStr(&H4869))
        Write(Test.Command3, "40141", CStr(&H2100))
        Assert.Equal("Good resp", Read(Test.Button6, "40140", 3))
        Assert.Equal("Hi!", Test.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub ReadDevice_FillsTheBoxesOnceTheReadEnds()
        Press(Test.Button1, Test.Label11)
        Write(Test.Command3, "40150", "21")
        Write(Test.Command3, "40151", "22")
        Read(Test.Button10, "40150", 2)
        ' No Settle runs before this check, so the boxes must be filled once the click has been
        ' handled.
        Assert.Equal({"21", "22"}, {Test.TextBox1.Text, Test.TextBox2.Text})
    End Sub

    <Fact>
    Public Sub ReadDevice_WithThePortClosed_ShowsTheErrorInLabel2()
        ' Stale text shows that a failed read leaves the boxes alone; Test.Button1, pressed before
        ' PLC access elsewhere, is never pressed here.
        Test.TextBox1.Text = "old"
        Test.Label2.Text = ""
        Assert.NotEqual("", Press(Test.Button10, Test.Label2, Test.TextBox5, "40150", Test.TextBox6, 1))
        Assert.Equal("old", Test.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub ReadDevice_ReportsItsCompletion()
        Press(Test.Button1, Test.Label11)
        Write(Test.Command3, "40160", "7")
        Read(Test.Button10, "40160", 1)
        ' Settle lets the timers run; Label10 should show 00 07, the register's two data bytes
        ' high byte first.
        Settle()
        Assert.Equal({" 00 07", "7", "", "0"}, {Test.Label10.Text, Test.Label5.Text, Test.Label6.Text, Test.Label9.Text})
    End Sub

    <Fact>
    Public Sub Button3_ShowsTheFramesSentAndReceived()
        Press(Test.Button1, Test.Label11)
        Write(Test.Command3, "40010", "5")
        ' Button3 is pressed after the write, so only the following read's frames are expected.
        Press(Test.Button3, Test.Label11)
        Read(Test.Button2, "40010", 1)
        Settle()
        ' Unit 1, function 3, start register 9, quantity 1, then the CRC low byte first.
        Assert.Equal(" 01 03 00 09 00 01 54 08", Test.Label2.Text)
        ' Unit 1, function 3, byte count 2, the value 5, then the CRC.
        Assert.Equal(" 01 03 02 00 05 78 47", Test.Label3.Text)
    End Sub

    <Fact>
    Public Sub Button7_OpensModCom2()
        Press(Test.Button7, Test.Label11)
        Assert.True(Test.ModCom2.PortOpen)
    End Sub

    <Fact>
    Public Sub SetModSlvData_KeepsEachAddressForGetModSlvData()
        ' Both addresses are stored before either is read back, so one value overwriting the other
        ' fails an assert.
        Press(Test.Button9, Test.Label11, Test.TextBox21, "40010", Test.TextBox22, "12")
        Press(Test.Button9, Test.Label11, Test.TextBox21, "40011", Test.TextBox22, "34")
        Press(Test.Button8, Test.Label11, Test.TextBox21, "40010", Test.TextBox23, "1")
        Assert.Equal("12", Test.TextBox22.Text)
        Press(Test.Button8, Test.Label11, Test.TextBox21, "40011", Test.TextBox23, "1")
        Assert.Equal("34", Test.TextBox22.Text)
    End Sub
End Class
