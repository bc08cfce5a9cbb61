' The main window's jobs, through the form that the program creates, against the PLC stand-in.
Public Class SimpleModbusSyncReadWriteTests
    Implements IDisposable

    ''' <summary>
    ''' Dispose closes the form, so My.Forms builds a new one for the next test; PLC values persist,
    ''' so each test writes what it reads.
    ''' </summary>
    Private ReadOnly Main As SimpleModbusSyncReadWrite = Global.ModcomNetTst1.My.MyProject.Forms.SimpleModbusSyncReadWrite

    Public Sub New()
        Main.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Main.Close()
    End Sub

    Private Function Read(ByVal Button As Button, ByVal Addr As String, ByVal Count As Integer) As String
        ' Address in TextBox5, count in TextBox6; Label11's text after the click is returned.
        Return Press(Button, Main.Label11, Main.TextBox5, Addr, Main.TextBox6, Count)
    End Function

    Private Function Write(ByVal Button As Button, ByVal Addr As String, ByVal Value As String) As String
        ' Address in Text1, value text in Text4.
        Return Press(Button, Main.Label11, Main.Text1, Addr, Main.Text4, Value)
    End Function

    <Fact>
    Public Sub OpenPort_LetsReadReachThePlc()
        ' The same read is tried before and after OpenPortBtn, so only the open port can explain
        ' the change.
        Assert.Equal("Bad resp", Read(Main.ReadPLCbtn, "40001", 1))
        Press(Main.OpenPortBtn, Main.Label11)
        Assert.Equal("Good resp", Read(Main.ReadPLCbtn, "40001", 1))
    End Sub

    <Fact>
    Public Sub Write_StoresTheValueThatReadShows()
        Press(Main.OpenPortBtn, Main.Label11)
        Assert.Equal("Good resp", Write(Main.WritePLCbtn, "40010", "7"))
        Assert.Equal("Good resp", Read(Main.ReadPLCbtn, "40010", 1))
        Assert.Equal("7", Main.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub Read_ShowsOneSignedValueForEachRegister()
        Press(Main.OpenPortBtn, Main.Label11)
        ' -3 is stored as 65533 and must come back signed.
        Write(Main.WritePLCbtn, "40020", "-3")
        Write(Main.WritePLCbtn, "40021", "12")
        Assert.Equal("Good resp", Read(Main.ReadPLCbtn, "40020", 2))
        ' The third box lies past the two registers read and is expected to show 0.
        Assert.Equal({"-3", "12", "0"}, {Main.TextBox1.Text, Main.TextBox2.Text, Main.TextBox3.Text})
    End Sub

    <Fact>
    Public Sub WriteFloat_PutsTheLowWordFirst()
        Press(Main.OpenPortBtn, Main.Label11)
        Assert.Equal("Good resp", Write(Main.WriteFloatbtn, "40030", "1.5"))
        Read(Main.ReadPLCbtn, "40030", 2)
        ' 1.5 is 0x3FC00000 as a single: low word 0 in 40030, high word 16320 in 40031.
        Assert.Equal({"0", "16320"}, {Main.TextBox1.Text, Main.TextBox2.Text})
    End Sub

    <Fact>
    Public Sub ReadFloat_ShowsOneFloatForEachTwoRegisters()
        Press(Main.OpenPortBtn, Main.Label11)
        Write(Main.WriteFloatbtn, "40040", "1.5")
        ' The first float fills 40040 and 40041, so the second starts at 40042.
        Write(Main.WriteFloatbtn, "40042", "-2.25")
        Assert.Equal("Good resp", Read(Main.ReadFloatbtn, "40040", 2))
        Assert.Equal({"1.5", "-2.25"}, {Main.TextBox1.Text, Main.TextBox2.Text})
    End Sub

    <Fact>
    Public Sub WriteString_PutsTwoCharactersInARegisterHighByteFirst()
        Press(Main.OpenPortBtn, Main.Label11)
        Assert.Equal("Good resp", Write(Main.WriteStrbtn, "40050", "Hi"))
        Read(Main.ReadPLCbtn, "40050", 1)
        ' 'H' (0x48) is the high byte and 'i' (0x69) the low, giving 0x4869, which is 18537 and
        ' positive as a signed word.
        Assert.Equal(CStr(&H4869), Main.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub ReadString_StopsAtTheFirstZero()
        Press(Main.OpenPortBtn, Main.Label11)
        Write(Main.WriteStrbtn, "40060", "Hi")
        Write(Main.WriteStrbtn, "40061", "!")
        ' A lone '!' is padded to 0x2100, so the nonzero 65 in 40063 lies past a zero byte and
        ' must not appear.
        Write(Main.WritePLCbtn, "40063", "65")
        Assert.Equal("Good resp", Read(Main.ReadStrBtn, "40060", 4))
        Assert.Equal("Hi!", Main.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub AnAddressThePlcDoesNotHave_ShowsBadResp()
        Press(Main.OpenPortBtn, Main.Label11)
        ' 4x010 has no number after the 4, and 30010 does not start with 4; 465536 names register
        ' 65535, the last, but this read asks for two.
        Assert.Equal("Bad resp", Read(Main.ReadPLCbtn, "4x010", 1))
        Assert.Equal("Bad resp", Write(Main.WritePLCbtn, "30010", "1"))
        Assert.Equal("Bad resp", Read(Main.ReadPLCbtn, "465536", 2))
    End Sub
End Class
