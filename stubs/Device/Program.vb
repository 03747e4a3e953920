' Stand-in for the controller device, for running and testing the program here. It answers
' Modbus TCP (functions 1-6, 15, 16 and 0x14 EEPROM read/write) on 127.0.0.1 and the UDP
' discovery on port 30718, keeping registers, coils and EEPROM in memory. It keeps the
' downloaded program, readable back, and does not execute its blocks: a run to breakpoint stops
' at the first block flagged with a breakpoint, and a step follows the block's next-command bytes.
' Usage: DeviceStandIn.exe [--port 502] [--unit 1] [--name MIRALOR] [--mac 00-11-22-33-44-55]
'        [--ip 127.0.0.1]
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module Program

    ' Registers (functions 3 and 4 read the same memory), coil bits (functions 1 and 2 read the
    ' same bits) and EEPROM bytes. The program writes registers up to 1216 and EEPROM up to
    ' 0x40F0; the rest is room for the downloaded program.
    Private regs(2047) As Integer
    Private coils(2047) As Boolean
    Private eeprom(&H7FFF) As Byte
    Private mac As Byte() = {&H0, &H11, &H22, &H33, &H44, &H55}
    Private memLock As New Object
    Private Const ImageBase As Integer = &H200
    Private udpMain As Socket

    Sub Main(args As String())
        Dim port As Integer = 502
        Dim unit As Integer = 1
        Dim name As String = "MIRALOR"
        Dim ip As String = "127.0.0.1"

        For i As Integer = 0 To args.Length - 2 Step 2
            Select Case args(i)
                Case "--port" : port = CInt(args(i + 1))
                Case "--unit" : unit = CInt(args(i + 1))
                Case "--name" : name = args(i + 1)
                Case "--mac" : mac = args(i + 1).Split("-"c, ":"c).Select(Function(s) Convert.ToByte(s, 16)).ToArray()
                Case "--ip" : ip = args(i + 1)
            End Select
        Next

        ' Input register 0: run state, Stop at start. Registers 1-2: model bytes 09 0B 0A 08
        ' (firmware "9BA8"). Register 6 low byte: the unit address.
        regs(0) = &H65
        regs(1) = &H90B
        regs(2) = &HA08
        regs(6) = unit

        ' EEPROM 19: 0x55 Release. 128-131 IP, 132-135 mask. 156-171 name, zero padded.
        eeprom(19) = &H55
        IPAddress.Parse(ip).GetAddressBytes().CopyTo(eeprom, 128)
        eeprom(132) = 255 : eeprom(133) = 255 : eeprom(134) = 255 : eeprom(135) = 0
        Dim nameBytes As Byte() = System.Text.Encoding.GetEncoding(1252).GetBytes(name)
        Array.Copy(nameBytes, 0, eeprom, 156, Math.Min(nameBytes.Length, 16))

        ' Discovery: one socket on 127.0.0.1 (also used for replies) and one on the loopback
        ' broadcast address, so that both unicast and broadcast packets reach the device.
        udpMain = New Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp)
        udpMain.Bind(New IPEndPoint(IPAddress.Loopback, 30718))
        Dim udpBroadcast As New Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp)
        udpBroadcast.Bind(New IPEndPoint(IPAddress.Parse("127.255.255.255"), 30718))
        For Each s As Socket In {udpMain, udpBroadcast}
            Dim t As New Thread(AddressOf UdpLoop) With {.IsBackground = True}
            t.Start(s)
        Next

        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("Device stand-in listening on 127.0.0.1:" & port & " (Modbus TCP) and UDP 30718, unit " & unit)

        While True
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim t As New Thread(AddressOf ClientLoop) With {.IsBackground = True}
            t.Start(client)
        End While
    End Sub

    ' One connection: reads each request (7-byte header, then unit and PDU) and answers it in a
    ' single write, until the program closes the connection.
    Private Sub ClientLoop(state As Object)
        Dim client As TcpClient = CType(state, TcpClient)
        Try
            Dim stream As NetworkStream = client.GetStream()
            While True
                Dim head As Byte() = ReadExactly(stream, 7)
                If head Is Nothing Then Exit While
                Dim pdu As Byte() = ReadExactly(stream, head(4) * 256 + head(5) - 1)
                If pdu Is Nothing Then Exit While

                Dim reply As Byte()
                ' The device answers its own address (register 6 low byte) and 245 and 255,
                ' the sub-module and sync addresses the program writes to; there is no bus
                ' behind it, so any other unit gets "gateway target failed to respond".
                Dim unit As Integer = head(6)
                SyncLock memLock
                    If unit = (regs(6) And &HFF) Or unit = 245 Or unit = 255 Then
                        reply = Answer(pdu)
                    Else
                        reply = Fault(pdu(0), &HB)
                    End If
                End SyncLock

                Dim frame(6 + reply.Length) As Byte
                Array.Copy(head, frame, 4)
                frame(4) = (reply.Length + 1) \ 256
                frame(5) = (reply.Length + 1) Mod 256
                frame(6) = head(6)
                reply.CopyTo(frame, 7)
                stream.Write(frame, 0, frame.Length)
            End While
        Catch ex As Exception
        End Try
        client.Close()
    End Sub

    Private Function ReadExactly(stream As NetworkStream, count As Integer) As Byte()
        Dim buf(count - 1) As Byte
        Dim got As Integer = 0
        While got < count
            Dim n As Integer = stream.Read(buf, got, count - got)
            If n = 0 Then Return Nothing
            got += n
        End While
        Return buf
    End Function

    ' Answers one Modbus PDU from the memories. An address outside memory gives exception 2, an
    ' unknown function exception 1.
    Private Function Answer(pdu As Byte()) As Byte()
        Dim f As Byte = pdu(0)
        Select Case f
            Case 1, 2
                Dim start As Integer = Word(pdu, 1), n As Integer = Word(pdu, 3)
                If start + n > coils.Length Then Return Fault(f, 2)
                Dim r(1 + (n + 7) \ 8) As Byte
                r(0) = f
                r(1) = (n + 7) \ 8
                For i As Integer = 0 To n - 1
                    If coils(start + i) Then r(2 + i \ 8) = r(2 + i \ 8) Or CByte(1 << (i Mod 8))
                Next
                Return r

            Case 3, 4
                Dim start As Integer = Word(pdu, 1), n As Integer = Word(pdu, 3)
                If start + n > regs.Length Then Return Fault(f, 2)
                Dim r(1 + 2 * n) As Byte
                r(0) = f
                r(1) = (2 * n) And &HFF
                For i As Integer = 0 To n - 1
                    r(2 + 2 * i) = regs(start + i) \ 256
                    r(3 + 2 * i) = regs(start + i) Mod 256
                Next
                Return r

            Case 5
                Dim addr As Integer = Word(pdu, 1)
                If addr >= coils.Length Then Return Fault(f, 2)
                coils(addr) = pdu(3) <> 0
                Return pdu.Take(5).ToArray()

            Case 6
                Dim addr As Integer = Word(pdu, 1)
                If addr >= regs.Length Then Return Fault(f, 2)
                SetRegister(addr, Word(pdu, 3))
                Return pdu.Take(5).ToArray()

            Case 15
                ' The byte count (byte 5) must match the coils and the data sent: exception 3.
                Dim start As Integer = Word(pdu, 1), n As Integer = Word(pdu, 3)
                If pdu(5) <> (n + 7) \ 8 Or pdu.Length <> 6 + pdu(5) Then Return Fault(f, 3)
                If start + n > coils.Length Then Return Fault(f, 2)
                For i As Integer = 0 To n - 1
                    coils(start + i) = ((pdu(6 + i \ 8) >> (i Mod 8)) And 1) = 1
                Next
                Return pdu.Take(5).ToArray()

            Case 16
                Dim start As Integer = Word(pdu, 1), n As Integer = Word(pdu, 3)
                If pdu(5) <> 2 * n Or pdu.Length <> 6 + pdu(5) Then Return Fault(f, 3)
                If start + n > regs.Length Then Return Fault(f, 2)
                For i As Integer = 0 To n - 1
                    SetRegister(start + i, Word(pdu, 6 + 2 * i))
                Next
                Return pdu.Take(5).ToArray()

            Case &H14
                ' 14 02 A2 A1 A0 N: read N EEPROM bytes, reply 14 02 data (no count byte).
                ' 14 04 A2 A1 A0 N data: write, reply 14 04.
                Dim addr As Integer = pdu(2) * 65536 + pdu(3) * 256 + pdu(4)
                Dim n As Integer = pdu(5)
                If addr + n > eeprom.Length Then Return Fault(f, 2)
                If pdu(1) = 2 Then
                    Dim r(1 + n) As Byte
                    r(0) = f
                    r(1) = 2
                    Array.Copy(eeprom, addr, r, 2, n)
                    Return r
                ElseIf pdu(1) = 4 Then
                    Array.Copy(pdu, 6, eeprom, addr, Math.Min(n, pdu.Length - 6))
                    Return New Byte() {f, 4}
                End If
                Return Fault(f, 1)
        End Select
        Return Fault(f, 1)
    End Function

    Private Sub SetRegister(addr As Integer, value As Integer)
        Dim before As Integer = regs(addr)
        regs(addr) = value
        If addr = 0 Then
            ' Register 0 is the run state the program writes: 00 5A Run, 00 65 Stop, 00 66
            ' Halt, 00 5B run to breakpoint. Register 3 is the current command: the stand-in runs
            ' nothing, it only moves register 3 over the downloaded image (EEPROM from 0x200:
            ' command count, then 12-byte records with the next command in bytes 0-1 and the
            ' break flag in byte 11).
            Dim count As Integer = eeprom(ImageBase) + eeprom(ImageBase + 1) * 256
            Select Case value
                Case &H65
                    regs(3) = 0
                Case &H66
                    If before = &H66 OrElse before = &H5D Then
                        Dim rec As Integer = ImageBase + 4 + 12 * regs(3)
                        regs(3) = If(regs(3) < count, eeprom(rec) + eeprom(rec + 1) * 256, 0)
                    End If
                Case &H5B
                    regs(0) = &H5A
                    For i As Integer = 0 To count - 1
                        If eeprom(ImageBase + 4 + 12 * i + 11) = 1 Then
                            regs(3) = i
                            regs(0) = &H5D
                            Exit For
                        End If
                    Next
            End Select
        End If
    End Sub

    Private Function Word(p As Byte(), i As Integer) As Integer
        Return p(i) * 256 + p(i + 1)
    End Function

    Private Function Fault(f As Byte, code As Byte) As Byte()
        Return New Byte() {f Or &H80, code}
    End Function

    ' Discovery: "0001" gets the 24-byte reply; "0002" + MAC + IP + CRC-8 sets the IP of the
    ' device whose MAC matches (no reply).
    Private Sub UdpLoop(state As Object)
        Dim sock As Socket = CType(state, Socket)
        Dim buf(255) As Byte
        While True
            Dim from As EndPoint = New IPEndPoint(IPAddress.Any, 0)
            Dim n As Integer = sock.ReceiveFrom(buf, from)
            Dim cmd As String = System.Text.Encoding.ASCII.GetString(buf, 0, Math.Min(n, 4))
            SyncLock memLock
                If cmd = "0001" Then
                    ' 0-6 name, 7 unused, 8-13 MAC, 14-17 IP, 18-21 mask, 22 unit, 23 init
                    ' (the run state's low byte).
                    Dim r(23) As Byte
                    Array.Copy(eeprom, 156, r, 0, 7)
                    mac.CopyTo(r, 8)
                    Array.Copy(eeprom, 128, r, 14, 8)
                    r(22) = regs(6) And &HFF
                    r(23) = regs(0) And &HFF
                    udpMain.SendTo(r, from)
                ElseIf cmd = "0002" And n >= 15 Then
                    If buf.Skip(4).Take(6).SequenceEqual(mac) And Crc8(buf, 14) = buf(14) Then
                        Array.Copy(buf, 10, eeprom, 128, 4)
                    End If
                End If
            End SyncLock
        End While
    End Sub

    ' CRC-8 Dallas/Maxim: init 0, reflected polynomial 0x8C.
    Private Function Crc8(data As Byte(), count As Integer) As Byte
        Dim crc As Integer = 0
        For i As Integer = 0 To count - 1
            crc = crc Xor data(i)
            For b As Integer = 0 To 7
                If (crc And 1) = 1 Then crc = (crc >> 1) Xor &H8C Else crc >>= 1
            Next
        Next
        Return CByte(crc)
    End Function

End Module
