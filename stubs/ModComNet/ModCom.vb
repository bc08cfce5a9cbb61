' Stand-in for the outside ModCom Modbus control that the program's forms create; it is not that control.
' It holds only the members the program calls. Every request goes out as a Modbus RTU frame (unit id =
' Address, PDU, CRC-16) over a serial port or, where the setting MODCOM_<CommPort> is host:port, over TCP.
Public Class ModCom
    Inherits UserControl

    Public Enum EnModBusMode
        RTU
        TCP_Master
        RS_422_RS_485_MasterSlave
    End Enum

    Public Enum EnPLCType
        ModiconMOD0
        Siemens
    End Enum

    Public Enum EnRS485Mode
        None
        RTS_OnWhileTransmitting
    End Enum

    Public Enum WordOrder
        ioFloatLowByteFirst = 1
    End Enum

    ' Each frame sent or received, from index 0; raised only while TriggerSendRecMessageEvent is True.
    Public Event CommSendBytes(ByVal MdataMess As Object, ByVal MessQuan As Short)
    Public Event CommRecBytes(ByVal MdataMess As Object, ByVal MessQuan As Short)
    ' Raised when a ReadDevice ends: the answer's data bytes, then the values from index 1 with the outcome.
    Public Event CommComplete(ByVal MdataMess As Object, ByVal ModNumType As Integer, ByVal MessQuan As Short)
    Public Event CommCompleteEx(ByVal CModData As Object, ByVal ModNumType As Integer, ByVal RegQuan As Short, ByVal ErrorStr As String, ByVal RespStatus As Short)

    Public Property Address As Short = 1
    Public Property CommBaudRate As Integer = 9600
    Public Property CommDataBits As Short = 8
    Public Property CommDTREnable As Boolean
    Public Property CommHandshaking As Handshake
    Public Property CommParity As Parity
    Public Property CommPort As String = "COM1"
    Public Property CommRTSEnable As Boolean
    Public Property CommSettings As String
    Public Property CommStopBits As StopBits = StopBits.One
    Public Property DataCommBusy As Boolean
    Public Property ModBusMode As EnModBusMode
    Public Property NumOfReadRetries As Short
    Public Property NumOfWriteRetries As Short
    Public Property PLCType As EnPLCType
    Public Property RS485Mode As EnRS485Mode
    Public Property TriggerSendRecMessageEvent As Boolean

    Private ReadOnly Gate As New Object
    Private Serial As SerialPort
    Private Tcp As TcpClient
    Private Link As Stream
    Private DeviceData As Double() = {}
    Private DeviceErrors As String = ""
    Private ReadOnly SlaveData(65535) As Long

    ' True opens the link named by MODCOM_<CommPort>, else by CommPort; a link that cannot open stays closed.
    Public Property PortOpen As Boolean
        Get
            Return Link IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            SyncLock Gate
                If value = PortOpen Then Return
                If Not value Then
                    If Serial IsNot Nothing Then Serial.Close() Else Tcp.Close()
                    Serial = Nothing : Tcp = Nothing : Link = Nothing
                    Return
                End If
                Dim Target As String = If(Environment.GetEnvironmentVariable("MODCOM_" & CommPort), CommPort)
                Dim Colon As Integer = Target.LastIndexOf(":"c)
                Try
                    If Colon > 0 Then
                        Tcp = New TcpClient(Target.Substring(0, Colon), CInt(Target.Substring(Colon + 1)))
                        Tcp.ReceiveTimeout = 1000
                        Link = Tcp.GetStream()
                    Else
                        Serial = New SerialPort(Target, CommBaudRate, CommParity, CommDataBits, CommStopBits)
                        Serial.Handshake = CommHandshaking
                        Serial.DtrEnable = CommDTREnable
                        Serial.RtsEnable = CommRTSEnable AndAlso RS485Mode = EnRS485Mode.None
                        Serial.ReadTimeout = 1000
                        Serial.Open()
                        Link = Serial.BaseStream
                    End If
                Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is SocketException OrElse TypeOf ex Is UnauthorizedAccessException
                    Serial = Nothing : Tcp = Nothing : Link = Nothing
                End Try
            End SyncLock
        End Set
    End Property

    Public Function ReadPLC(ByVal Addr As String, ByVal Values() As Double, ByVal Quan As Integer, ByVal Code As Integer) As Integer
        Dim Fault As String = ""
        Dim Data As Byte() = ReadBytes(Addr, Quan * RegistersPerValue(Code), Fault)
        If Data Is Nothing Then Return 0
        Dim Read As Double() = Decode(Data, Quan, Code)
        For i As Integer = 1 To Math.Min(Quan, UBound(Values))
            Values(i) = Read(i)
        Next
        Return -1
    End Function

    ' Values(1..Quan) from an Integer or Double array.
    Public Function WritePLC(ByVal Addr As String, ByVal Values As Array, ByVal Quan As Integer, ByVal Code As Integer) As Integer
        Dim Data As New List(Of Byte)
        For i As Integer = 1 To Quan
            Dim Value As Double = CDbl(Values.GetValue(i))
            If Code = WordOrder.ioFloatLowByteFirst Then
                Dim Bits As Integer = BitConverter.ToInt32(BitConverter.GetBytes(CSng(Value)), 0)
                AddWord(Data, Bits)
                AddWord(Data, Bits >> 16)
            Else
                AddWord(Data, CInt(Value))
            End If
        Next
        Return WriteBytes(Addr, Data.ToArray())
    End Function

    ' Two characters a register, high byte first, up to the first 0.
    Public Function ReadPLCString(ByVal Addr As String, ByRef Text As String, ByVal Quan As Integer) As Integer
        Dim Fault As String = ""
        Dim Data As Byte() = ReadBytes(Addr, Quan, Fault)
        If Data Is Nothing Then Return 0
        Dim Chars As New System.Text.StringBuilder
        For Each Character As Byte In Data
            If Character = 0 Then Exit For
            Chars.Append(ChrW(Character))
        Next
        Text = Chars.ToString()
        Return -1
    End Function

    ' At most MaxLength registers; an odd last character is padded with 0.
    Public Function WritePLCString(ByVal Addr As String, ByVal Text As String, ByVal MaxLength As Integer) As Integer
        Dim Count As Integer = Math.Min((Len(Text) + 1) \ 2, MaxLength)
        Dim Data(2 * Count - 1) As Byte
        For i As Integer = 0 To Math.Min(Len(Text), 2 * Count) - 1
            Data(i) = CByte(AscW(Text(i)) And 255)
        Next
        Return WriteBytes(Addr, Data)
    End Function

    ' Starts the read of ReadPLC on another thread; DataCommBusy stays True until ReadErrors and ReadData hold its outcome.
    Public Function ReadDevice(ByVal Addr As String, ByVal Quan As Integer, ByVal Code As Integer) As Integer
        DataCommBusy = True
        Dim Worker As New Thread(Sub() ReadInBackground(Addr, Quan, Code))
        Worker.IsBackground = True
        Worker.Start()
        Return -1
    End Function

    Public Function ReadErrors() As String
        Return DeviceErrors
    End Function

    Public Function ReadData(ByVal Index As Integer) As Double
        If Index < 0 OrElse Index >= DeviceData.Length Then Return 0
        Return DeviceData(Index)
    End Function

    ' The control's own table of slave data.
    Public Function SetModData(ByVal Addr As Object, ByVal Value As Long) As Integer
        Dim Register As Integer = Parse(CStr(Addr))
        If Register < 0 Then Return 0
        SlaveData(Register) = Value
        Return -1
    End Function

    Public Function ReadModData(ByVal Addr As String, ByVal Values() As Long, ByVal Quan As Integer) As Integer
        Dim Register As Integer = Parse(Addr)
        If Register < 0 OrElse Register + Quan > SlaveData.Length Then Return 0
        For i As Integer = 1 To Math.Min(Quan, UBound(Values))
            Values(i) = SlaveData(Register + i - 1)
        Next
        Return -1
    End Function

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then PortOpen = False
        MyBase.Dispose(disposing)
    End Sub

    Private Sub ReadInBackground(ByVal Addr As String, ByVal Quan As Integer, ByVal Code As Integer)
        Dim Fault As String = ""
        Dim Data As Byte() = ReadBytes(Addr, Quan * RegistersPerValue(Code), Fault)
        If Data Is Nothing Then
            Data = New Byte() {}
            DeviceData = New Double(Quan) {}
        Else
            DeviceData = Decode(Data, Quan, Code)
        End If
        DeviceErrors = Fault
        RaiseEvent CommComplete(Data, Code, CShort(Data.Length))
        RaiseEvent CommCompleteEx(DeviceData, Code, CShort(Quan), Fault, CShort(If(Fault = "", -1, 0)))
        DataCommBusy = False
    End Sub

    ' "4nnnn" names holding register nnnn-1 (40001 is register 0); any other text gives -1.
    Private Shared Function Parse(ByVal Addr As String) As Integer
        Dim Text As String = Trim(Addr), Number As Integer
        If Not Text.StartsWith("4") OrElse Not Integer.TryParse(Text.Substring(1), Globalization.NumberStyles.None, Nothing, Number) _
            OrElse Number < 1 OrElse Number > 65536 Then Return -1
        Return Number - 1
    End Function

    Private Shared Function RegistersPerValue(ByVal Code As Integer) As Integer
        Return If(Code = WordOrder.ioFloatLowByteFirst, 2, 1)
    End Function

    Private Shared Sub AddWord(ByVal Data As List(Of Byte), ByVal Value As Integer)
        Data.Add(CByte((Value >> 8) And 255))
        Data.Add(CByte(Value And 255))
    End Sub

    ' Values(1..Quan) from the data bytes: signed 16-bit words, or floats whose first register holds the low 16 bits.
    Private Shared Function Decode(ByVal Data As Byte(), ByVal Quan As Integer, ByVal Code As Integer) As Double()
        Dim Words(Data.Length \ 2 - 1) As Integer
        For i As Integer = 0 To Words.Length - 1
            Words(i) = Data(2 * i) * 256 + Data(2 * i + 1)
        Next
        Dim Values(Quan) As Double
        For i As Integer = 1 To Quan
            If Code = WordOrder.ioFloatLowByteFirst Then
                Values(i) = BitConverter.ToSingle(BitConverter.GetBytes(Words(2 * i - 1) << 16 Or Words(2 * i - 2)), 0)
            Else
                Values(i) = If(Words(i - 1) > 32767, Words(i - 1) - 65536, Words(i - 1))
            End If
        Next
        Return Values
    End Function

    ' Function 3: the data bytes of Count holding registers, or Nothing with the reason in Fault.
    Private Function ReadBytes(ByVal Addr As String, ByVal Count As Integer, ByRef Fault As String) As Byte()
        Dim Register As Integer = Parse(Addr)
        If Register < 0 Then
            Fault = "Bad address " & Addr
            Return Nothing
        End If
        Dim Pdu As New List(Of Byte) From {3}
        AddWord(Pdu, Register)
        AddWord(Pdu, Count)
        Dim Answer As Byte() = Transact(Pdu.ToArray(), NumOfReadRetries, Fault)
        If Answer Is Nothing Then Return Nothing
        If Answer(2) <> 2 * Count Then
            Fault = "Bad byte count"
            Return Nothing
        End If
        Dim Data(2 * Count - 1) As Byte
        Array.Copy(Answer, 3, Data, 0, Data.Length)
        Return Data
    End Function

    ' Function 16: the data bytes into holding registers from Addr; -1 when the slave confirms, else 0.
    Private Function WriteBytes(ByVal Addr As String, ByVal Data As Byte()) As Integer
        Dim Register As Integer = Parse(Addr)
        If Register < 0 Then Return 0
        Dim Pdu As New List(Of Byte) From {16}
        AddWord(Pdu, Register)
        AddWord(Pdu, Data.Length \ 2)
        Pdu.Add(CByte(Data.Length And 255))
        Pdu.AddRange(Data)
        Return If(Transact(Pdu.ToArray(), NumOfWriteRetries, "") Is Nothing, 0, -1)
    End Function

    ' Sends the PDU as an RTU frame, again up to Retries more times while no valid answer comes; returns the
    ' answer frame, or Nothing with the reason in Fault.
    Private Function Transact(ByVal Pdu As Byte(), ByVal Retries As Integer, ByRef Fault As String) As Byte()
        Dim Frame As New List(Of Byte) From {CByte(Address And 255)}
        Frame.AddRange(Pdu)
        Dim Check As Integer = Crc16(Frame.ToArray(), Frame.Count)
        Frame.Add(CByte(Check And 255))
        Frame.Add(CByte(Check >> 8))
        SyncLock Gate
            For Attempt As Integer = 0 To Math.Max(0, Retries)
                If Link Is Nothing Then
                    Fault = "Port not open"
                    Return Nothing
                End If
                Try
                    Send(Frame.ToArray())
                    Dim Answer As Byte() = Receive()
                    Dim Last As Integer = Answer.Length - 2
                    If Crc16(Answer, Last) <> (Answer(Last) Or Answer(Last + 1) * 256) Then
                        Fault = "Bad CRC"
                    ElseIf Answer(0) <> Frame(0) OrElse (Answer(1) And 127) <> Pdu(0) Then
                        Fault = "Answer does not match the request"
                    ElseIf Answer(1) > 127 Then
                        Fault = "Exception response " & Answer(2)
                        Return Nothing
                    Else
                        Fault = ""
                        Return Answer
                    End If
                Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is TimeoutException
                    Fault = "No response"
                End Try
            Next
        End SyncLock
        Return Nothing
    End Function

    Private Sub Send(ByVal Frame As Byte())
        If Tcp IsNot Nothing Then
            Dim Waiting As Integer = Tcp.Available
            If Waiting > 0 Then Link.Read(New Byte(Waiting - 1) {}, 0, Waiting)
        Else
            Serial.DiscardInBuffer()
        End If
        If TriggerSendRecMessageEvent Then RaiseEvent CommSendBytes(Frame, CShort(Frame.Length))
        Dim RaiseRts As Boolean = Serial IsNot Nothing AndAlso RS485Mode = EnRS485Mode.RTS_OnWhileTransmitting
        If RaiseRts Then Serial.RtsEnable = True
        Link.Write(Frame, 0, Frame.Length)
        If RaiseRts Then
            Do While Serial.BytesToWrite > 0
                Thread.Sleep(1)
            Loop
            Serial.RtsEnable = False
        End If
    End Sub

    ' One answer frame: an exception (5 bytes), a function 3 answer (5 + byte count) or a write's echo (8).
    Private Function Receive() As Byte()
        Dim Answer(2) As Byte
        Fill(Answer, 0)
        Dim Length As Integer = If(Answer(1) > 127, 5, If(Answer(1) = 3, 5 + Answer(2), 8))
        ReDim Preserve Answer(Length - 1)
        Fill(Answer, 3)
        If TriggerSendRecMessageEvent Then RaiseEvent CommRecBytes(Answer, CShort(Answer.Length))
        Return Answer
    End Function

    Private Sub Fill(ByVal Buffer As Byte(), ByVal From As Integer)
        Do While From < Buffer.Length
            Dim Count As Integer = Link.Read(Buffer, From, Buffer.Length - From)
            If Count = 0 Then Throw New IOException("The link closed")
            From += Count
        Loop
    End Sub

    Private Shared Function Crc16(ByVal Data As Byte(), ByVal Count As Integer) As Integer
        Dim Crc As Integer = &HFFFF
        For i As Integer = 0 To Count - 1
            Crc = Crc Xor Data(i)
            For Bit As Integer = 1 To 8
                Crc = If((Crc And 1) <> 0, (Crc >> 1) Xor &HA001, Crc >> 1)
            Next
        Next
        Return Crc
    End Function
End Class
