' Drives PLC communication through the ModCom1 and ModCom2 controls from ModComNet. Buttons open
' the ports and issue reads and writes, show up to four returned values in text boxes, and report
' a good or bad result in Label11. ModCom1's send, receive and completion events turn each message
' into a hex string and store it in form fields. Timer1 later copies those fields to labels, so
' the traffic display changes only on timer ticks. ReadPLCData takes a different path: it waits on
' DataCommBusy around ReadDevice and then fetches values through ReadData.
Imports ModComNet
Public Class Form1

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ModCom1.PortOpen = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim Val(300) As Double
        Dim mResChk As Short, mElemAddr As String, mRCode As Short
        Dim mElemQuan As Short

        mRCode = 0
        ' These implicit conversions from text to Short throw if the text is not numeric or lies
        ' outside -32768 to 32767.
        mElemQuan = TextBox6.Text
        mElemAddr = TextBox5.Text
        Label11.Text = ""
        ' ReadPLC fills Val and returns -1 for a good response, and any other value is reported as
        ' bad. Button4 repeats this read and differs only in passing ioFloatLowByteFirst in
        ' mRCode.
        mResChk = ModCom1.ReadPLC(mElemAddr, Val, mElemQuan, mRCode)
        ' Only elements 1 to 4 are shown, whatever quantity was requested.
        TextBox1.Text = Val(1)
        TextBox2.Text = Val(2)
        TextBox3.Text = Val(3)
        TextBox4.Text = Val(4)

        If (mResChk) = -1 Then
            Label11.Text = "Good resp"
        Else
            Label11.Text = "Bad resp"
        End If

    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged

    End Sub

    Private Sub ModCom2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub


    Private Sub Command3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command3.Click

        Dim Val(10) As Double
        Dim mResChk As Short, mElemAddr As String, mRCode As Short
        Dim mElemQuan As Short
        mElemQuan = 1
        mRCode = 0


        mElemAddr = Text1.Text
        ' The text is converted to Double. Only element 1 is sent, because mElemQuan is fixed at
        ' 1.
        Val(1) = Text4.Text
        mResChk = ModCom1.WritePLC(mElemAddr, Val, mElemQuan, mRCode)

        If Not (mResChk = -1) Then
            Label11.Text = "Bad resp"
        Else
            Label11.Text = "Good resp"

        End If

    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The event handlers only store strings in fields, and this tick moves them onto the
        ' labels.
        Label2.Text = commMsgSend
        Label3.Text = commMsgRec

        Label5.Text = commMsgRec4
        Label6.Text = commMsgRec5
        Label9.Text = commMsgRec9
        Label10.Text = commMsgRec10
        Label12.Text = commMsgRec12

    End Sub

    ''' <summary>
    ''' These fields hold the latest formatted message text from the ModCom events until Timer1
    ''' displays it.
    ''' </summary>
    Dim commMsgSend As String
    Dim commMsgRec As String
    Dim commMsgRec5 As String
    Dim commMsgRec9 As String
    Dim commMsgRec4 As String
    Dim commMsgRec10 As String
    Dim commMsgRec12 As String


    Private Sub ModCom1_CommComplete(ByVal MdataMess As Object, ByVal ModNumType As Integer, ByVal MessQuan As Short) Handles ModCom1.CommComplete
        Dim ModCommStr As String
        Dim i As Integer

        ModCommStr = ""
        For i = 0 To MessQuan - 1
            ' Each value becomes a space and then two hex digits. For example, 10 gives "A", then
            ' "0A", and 255 gives "0FF", then "FF". The result always starts with a space, and
            ' only the last two hex digits of any value are kept.
            ModCommStr = ModCommStr & " " & Strings.Right("0" & Hex(MdataMess(i)), 2)

        Next
        commMsgRec10 = ModCommStr

    End Sub

    Private Sub ModCom1_CommCompleteEx(ByVal CModData As Object, ByVal ModNumType As Integer, ByVal RegQuan As Short, ByVal ErrorStr As String, ByVal RespStatus As Short) Handles ModCom1.CommCompleteEx

        ' Both branches store ErrorStr. A zero RespStatus also records the type number, while a
        ' nonzero status records CModData(1) in commMsgRec4.
        commMsgRec5 = ErrorStr
        commMsgRec9 = CStr(ModNumType)

        If (RespStatus = 0) Then
            commMsgRec5 = ErrorStr
            commMsgRec9 = CStr(ModNumType)
        Else
            commMsgRec5 = ErrorStr
            commMsgRec4 = CModData(1)


        End If

    End Sub

    Private Sub ModCom2_CommEventModem(ByVal Eventstr As String, ByVal ModemData As Object, ByVal ModemDataStatus As Boolean)
        Dim Len2 As Integer

        Len2 = Len(ModemData(0))
        commMsgRec12 = Eventstr
    End Sub

    Private Sub ModCom1_CommRecBytes(ByVal MdataMess As Object, ByVal MessQuan As Short) Handles ModCom1.CommRecBytes
        Dim ModCommStr As String
        Dim i As Integer

        ModCommStr = ""
        For i = 0 To MessQuan - 1
            ModCommStr = ModCommStr & " " & Strings.Right("0" & Hex(MdataMess(i)), 2)

        Next
        ' Received bytes are formatted the same way as in CommComplete but go to Label3 instead of
        ' Label10.
        commMsgRec = ModCommStr

    End Sub

    Private Sub ModCom1_CommSendBytes(ByVal MdataMess As Object, ByVal MessQuan As Short) Handles ModCom1.CommSendBytes
        Dim ModCommStr As String
        Dim i As Integer

        ModCommStr = ""
        For i = 0 To MessQuan - 1
            ModCommStr = ModCommStr & " " & Strings.Right("0" & Hex(MdataMess(i)), 2)

        Next
        commMsgSend = ModCommStr

    End Sub

    Private Sub ModCom2_Load_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ModCom1.TriggerSendRecMessageEvent = True

    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim Val(10) As Double
        Dim mResChk As Short, mElemAddr As String, mRCode As Short
        Dim mElemQuan As Short

        ' Asks ReadPLC to use the low-byte-first float order instead of the 0 passed by Button2.
        mRCode = ModCom1.WordOrder.ioFloatLowByteFirst
        mElemQuan = TextBox6.Text
        mElemAddr = TextBox5.Text
        Label11.Text = ""
        mResChk = ModCom1.ReadPLC(mElemAddr, Val, mElemQuan, mRCode)
        TextBox1.Text = Val(1)
        TextBox2.Text = Val(2)
        TextBox3.Text = Val(3)
        TextBox4.Text = Val(4)

        If (mResChk) = -1 Then
            Label11.Text = "Good resp"
        Else
            Label11.Text = "Bad resp"
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim Val(10) As Double
        Dim mResChk As Short, mElemAddr As String, mRCode As Short
        Dim mElemQuan As Short

        mElemQuan = 1
        mRCode = 0
        ' This overwrites the 0 set just above, so the write uses the same float order as
        ' Button4's read.
        mRCode = ModCom1.WordOrder.ioFloatLowByteFirst

        mElemAddr = Text1.Text
        Val(1) = Text4.Text
        mResChk = ModCom1.WritePLC(mElemAddr, Val, mElemQuan, mRCode)

        If Not (mResChk = -1) Then
            Label11.Text = "Bad resp"
        Else
            Label11.Text = "Good resp"

        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim mStr As String, mResChk As Short, mElemAddr As String
        Dim mElemQuan As Short

        mStr = ""
        mElemQuan = TextBox6.Text
        mElemAddr = TextBox5.Text
        Label11.Text = ""
        ' The string result comes back through mStr, and the same -1 check decides the status
        ' text.
        mResChk = ModCom1.ReadPLCString(mElemAddr, mStr, mElemQuan)
        TextBox1.Text = mStr
        If (mResChk) = -1 Then
            Label11.Text = "Good resp"
        Else
            Label11.Text = "Bad resp"
        End If

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ModCom2.PortOpen = True
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim Val(100) As Long
        Dim mElemAddr$
        Dim mElemQuan As Integer

        mElemQuan = CInt(TextBox23.Text)
        mElemAddr = TextBox21.Text
        ' ModCom2 fills a Long array, and only element 1 is shown, so TextBox22 can then be edited
        ' and sent back by Button9.
        ModCom2.ReadModData(mElemAddr, Val, mElemQuan)

        TextBox22.Text = Val(1)
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim mElemAddr As Object, mElemVal As Int64

        mElemAddr = TextBox21.Text
        ' The text is converted to Int64 and throws if it is not a whole number in range.
        mElemVal = TextBox22.Text
        ModCom2.SetModData(mElemAddr, mElemVal)

    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

        ReadPLCData()
    End Sub
    ''' <summary>
    ''' Uses ReadDevice, ReadErrors and ReadData instead of filling an array in one call. Label1 and
    ''' Label11 are cleared first so that stale status does not remain.
    ''' </summary>
    Sub ReadPLCData()
        Dim Val(10) As Double
        Dim mResChk As Integer, mElemAddr As String
        Dim mElemQuan As Integer

        Label1.Text = ""
        Label11.Text = ""
        mElemQuan = TextBox6.Text
        mElemAddr = TextBox5.Text
        ' Pumps the message loop until any earlier transfer finishes, so the form stays responsive
        ' and ReadDevice does not overlap another request.
        While (ModCom1.DataCommBusy)
            System.Windows.Forms.Application.DoEvents()
        End While

        mResChk = ModCom1.ReadDevice(mElemAddr, mElemQuan, 0)
        ' The data and errors are only final once DataCommBusy drops after the request.
        While (ModCom1.DataCommBusy)
            System.Windows.Forms.Application.DoEvents()
        End While
        ' An empty error string counts as success. Otherwise the error text replaces Label2, which
        ' the next timer tick then overwrites with sent bytes.
        If ModCom1.ReadErrors() = "" Then

            TextBox1.Text = ModCom1.ReadData(1)
            TextBox2.Text = ModCom1.ReadData(2)
            TextBox3.Text = ModCom1.ReadData(3)
            TextBox4.Text = ModCom1.ReadData(4)
        Else
            Label2.Text = ModCom1.ReadErrors()
        End If
    End Sub
End Class
