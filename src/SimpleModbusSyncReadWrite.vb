''' <summary>
''' Windows Forms screen that sends reads and writes through the ModCom1 component and reports each
''' outcome in Label11 as "Good resp" or "Bad resp". Each button handler calls one private routine.
''' Reads take their start address from TextBox5 and their count from TextBox6, and show results in
''' TextBox1 to TextBox4. Writes take their address from Text1 and their value from Text4. The
''' integer, float and string variants differ in the ModCom1 method they call, the element type and
''' the word-order argument.
''' </summary>
Public Class SimpleModbusSyncReadWrite


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub SimpleModbusSyncReadWrite_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub

    Private Sub ReadPLC()
        ' Slots 0 to 10 exist, but results are used one-based, so slot 0 is never shown and
        ' nothing past slot 4 is displayed.
        Dim ReadValues(10) As Double
        Dim StartAddress As String
        Dim NumRegsToRead As Int16
        Dim ReadResp As Int16
        Dim Dum As Int16

        Dum = 0
        ' Empty or non-numeric text gives "Bad resp", and no request goes out.
        If Not IsNumeric(TextBox6.Text) Then Label11.Text = "Bad resp" : Exit Sub
        ' CShort rounds to even and throws OverflowException above 32767, so "2.5" asks for 2
        ' registers, while "40000" passes IsNumeric but raises an error here.
        NumRegsToRead = CShort(TextBox6.Text)
        StartAddress = Me.TextBox5.Text
        ' Clearing the status first keeps an old "Good resp" from staying on screen if the call
        ' below throws.
        Label11.Text = ""

        ReadResp = ModCom1.ReadPLC(StartAddress, ReadValues, NumRegsToRead, Dum)


        Me.TextBox1.Text = ReadValues(1)
        Me.TextBox2.Text = ReadValues(2)
        Me.TextBox3.Text = ReadValues(3)
        Me.TextBox4.Text = ReadValues(4)



        ' ReadResp is Int16, so True widens to -1 here. Only a return of -1 shows "Good resp"; 0,
        ' 1 or any other value shows "Bad resp".
        If ReadResp = True Then
            Label11.Text = "Good resp"

        Else
            Label11.Text = "Bad resp"
        End If

    End Sub

    Private Sub ReadPLCbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadPLCbtn.Click

        Call ReadPLC()


    End Sub

    Private Sub WritePLCbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WritePLCbtn.Click

        Call WritePLC()


    End Sub

    Private Sub WritePLC()
        Dim NumValuesToWrite As Int16
        Dim DumInt As Int16
        Dim WriteResp As Int16
        Dim StartAddress As String
        Dim WriteValues(10) As Integer 'Make this 1 based
        NumValuesToWrite = 1
        DumInt = 0

        StartAddress = Me.Text1.Text

        If Not IsNumeric(Me.Text4.Text) Then Label11.Text = "Bad resp" : Exit Sub
        ' CInt rounds, so "3.7" writes 4 and "2.5" writes 2, and text beyond Integer range throws.
        WriteValues(1) = CInt(Me.Text4.Text)

        WriteResp = ModCom1.WritePLC(StartAddress, WriteValues, NumValuesToWrite, DumInt)

        ' This uses the same -1 test as ReadPLC, so any other return is reported as "Bad resp".
        If WriteResp <> True Then
            Label11.Text = "Bad resp"
        Else
            Me.Label11.Text = "Good resp"
        End If


    End Sub


    Private Sub WriteFloat()
        Dim NumValuesToWrite As Int16
        Dim WordOrder As Int16
        Dim WriteResp As Int16
        Dim StartAddress As String
        Dim WriteValues(10) As Double 'Make this 1 based

        NumValuesToWrite = 1
        WordOrder = 0  'Signals to use default word order of ModCom. For backward compatabilty
        ' This replaces the 0 set just above, so the call passes ModCom1's low-byte-first float
        ' order.
        WordOrder = Me.ModCom1.WordOrder.ioFloatLowByteFirst
        StartAddress = Me.Text1.Text

        If Not IsNumeric(Me.Text4.Text) Then Label11.Text = "Bad resp" : Exit Sub
        ' CDbl keeps the fraction, so "3.7" is sent as 3.7 here, where WritePLC would send 4.
        WriteValues(1) = CDbl(Me.Text4.Text)

        WriteResp = ModCom1.WritePLC(StartAddress, WriteValues, NumValuesToWrite, WordOrder)

        If WriteResp <> True Then
            Label11.Text = "Bad resp"
        Else
            Me.Label11.Text = "Good resp"
        End If


    End Sub
    Private Sub WriteString()
        Dim WriteResp As Int16
        Dim StartAddress As String
        Dim StringToWrite As String
        Dim MaxLength As Int16


        ' MaxLength of 1 goes unchanged to WritePLCString, and Text4 is not validated, so empty
        ' text is sent as it stands.
        MaxLength = 1


        StartAddress = Me.Text1.Text

        StringToWrite = Me.Text4.Text


        WriteResp = ModCom1.WritePLCString(StartAddress, StringToWrite, MaxLength)

        If WriteResp <> True Then
            Label11.Text = "Bad resp"
        Else
            Me.Label11.Text = "Good resp"
        End If
    End Sub

    Private Sub ReadFloat()
        Dim ReadValues(10) As Double
        Dim StartAddress As String
        Dim NumRegsToRead As Int16
        Dim ReadResp As Int16
        Dim WordOrder As Int16

        ' This uses the same word order as WriteFloat, unlike ReadPLC, which passes 0.
        WordOrder = Me.ModCom1.WordOrder.ioFloatLowByteFirst

        If Not IsNumeric(TextBox6.Text) Then Label11.Text = "Bad resp" : Exit Sub
        NumRegsToRead = CShort(TextBox6.Text)
        StartAddress = Me.TextBox5.Text
        Label11.Text = ""

        ReadResp = ModCom1.ReadPLC(StartAddress, ReadValues, NumRegsToRead, WordOrder)

        Me.TextBox1.Text = CStr(ReadValues(1))
        Me.TextBox2.Text = CStr(ReadValues(2))
        Me.TextBox3.Text = CStr(ReadValues(3))
        Me.TextBox4.Text = CStr(ReadValues(4))
        If ReadResp = True Then
            Label11.Text = "Good resp"
        Else
            Label11.Text = "Bad resp"
        End If


    End Sub

    Private Sub ReadString()
        Dim ReadValueStr As String
        Dim StartAddress As String
        Dim NumRegsToRead As Int16
        Dim ReadResp As Int16
        ReadValueStr = ""


        If Not IsNumeric(TextBox6.Text) Then Label11.Text = "Bad resp" : Exit Sub
        NumRegsToRead = CShort(TextBox6.Text)
        StartAddress = Me.TextBox5.Text
        Label11.Text = ""

        ReadResp = ModCom1.ReadPLCString(StartAddress, ReadValueStr, NumRegsToRead)

        ' ReadValueStr starts empty, so TextBox1 shows blank unless the call filled it.
        Me.TextBox1.Text = ReadValueStr

        If ReadResp = True Then
            Label11.Text = "Good resp"

        Else
            Label11.Text = "Bad resp"
        End If
    End Sub



    Private Sub OpenPortBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenPortBtn.Click

        ModCom1.PortOpen = True

    End Sub

    Private Sub ReadFloatbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadFloatbtn.Click

        Call ReadFloat()

    End Sub

    Private Sub ReadStrBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadStrBtn.Click

        Call ReadString()
    End Sub

    Private Sub WriteFloatbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WriteFloatbtn.Click
        Call WriteFloat()

    End Sub

    Private Sub WriteStrbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WriteStrbtn.Click

        Call WriteString()

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Show opens the default Form1 instance without blocking and leaves this form open.
        Form1.Show()

    End Sub

End Class
