' Turns changes on the configuration form's controls into register writes or raw frames for the
' device whose address is in Address_txt. Each row of toggle buttons keeps its on/off state in the
' button Text ("0" or "1"). On every click the handlers read the whole row back through
' Controls.Find and pack it into a bitmask, bit i for control i, before writing it.
' Type_txt.SelectedIndex chooses the registers, bit widths and frames. Clock helpers fill the date
' and time pickers or read the time from an NTP server.
Imports System.Net
Imports System.Net.Sockets
Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

    Private Sub update_btn_Click(sender As Object, e As EventArgs) Handles update_btn.Click
        UpdateCampi2()
    End Sub

    Private Sub En_check0_CheckedChanged(sender As Object, e As EventArgs) Handles En_check0.CheckedChanged, En_check1.CheckedChanged,
        En_check2.CheckedChanged, En_check3.CheckedChanged, En_check4.CheckedChanged, En_check5.CheckedChanged, En_check6.CheckedChanged, En_check7.CheckedChanged
        ' Bitmask of enabled channels: bit idx is set when En_check{idx} is checked. For example,
        ' with channels 0 and 2 checked it is 1 + 4 = 5. A channel's value, Br and sync inputs are
        ' enabled only while its box is checked.
        Dim enables As Integer = 0
        Dim idx As Integer
        For idx = 0 To 7
            ' Controls.Find searches nested containers and indexes the first match, so every
            ' En_check0 to 7, Value_txt, Br_check and Sync_txt must exist or this throws.
            Dim en_cntrl As CheckBox = Controls.Find("En_check" & idx, True)(0)
            If en_cntrl.Checked Then
                enables += 2 ^ idx
                CType(Controls.Find("Value_txt" & idx, True)(0), TextBox).Enabled = True
                CType(Controls.Find("Br_check" & idx, True)(0), CheckBox).Enabled = True
                CType(Controls.Find("Sync_txt" & idx, True)(0), TextBox).Enabled = True
            Else
                CType(Controls.Find("Value_txt" & idx, True)(0), TextBox).Enabled = False
                CType(Controls.Find("Br_check" & idx, True)(0), CheckBox).Enabled = False
                CType(Controls.Find("Sync_txt" & idx, True)(0), TextBox).Enabled = False
            End If
        Next
        ' The whole mask is rewritten on every change, never one bit at a time.
        WriteRegister(Address_txt.Text, 11, enables)
    End Sub

    Private Sub PwrUp_btn0_Click(sender As Object, e As EventArgs) Handles PwrUp_btn0.Click, PwrUp_btn1.Click, PwrUp_btn2.Click,
    PwrUp_btn3.Click, PwrUp_btn4.Click, PwrUp_btn5.Click, PwrUp_btn6.Click, PwrUp_btn7.Click, PwrUp_btn8.Click, PwrUp_btn9.Click,
    PwrUp_btn10.Click, PwrUp_btn11.Click, PwrUp_btn12.Click, PwrUp_btn13.Click, PwrUp_btn14.Click, PwrUp_btn15.Click
        ' The button's Text is its stored state, and the loops below read it back. Red marks "1".
        Dim sender2 = CType(sender, Button)
        If sender2.Text = "0" Then
            sender2.Text = "1"
            sender2.BackColor = Color.Red
        Else
            sender2.Text = "0"
            sender2.BackColor = Control.DefaultBackColor
        End If
        Dim i, pwrup, safe As Integer
        ' Type 53 handles 16 power-up bits on their own register. Other types pack only buttons 0
        ' to 7 of both rows, so clicks on buttons 8 to 15 change the display but not the written
        ' bytes.
        If Type_txt.SelectedIndex <> 53 Then
            Dim l As New List(Of Byte)
            pwrup = 0
            safe = 0
            For i = 0 To 7
                If CType(Controls.Find("PwrUp_btn" & i, True)(0), Button).Text = "1" Then
                    pwrup += 2 ^ i
                End If
                If CType(Controls.Find("Safe_btn" & i, True)(0), Button).Text = "1" Then
                    safe += 2 ^ i
                End If
            Next
            ' Each mask is at most 255, so it fits in a byte. The power-up byte comes first, then
            ' the safe byte, and both are written starting at register 11.
            l.Add(pwrup)
            l.Add(safe)
            WriteRegisters(Address_txt.Text, 11, l.ToArray)
        Else
            pwrup = 0
            For i = 0 To 15
                If CType(Controls.Find("PwrUp_btn" & i, True)(0), Button).Text = "1" Then
                    pwrup += 2 ^ i
                End If
            Next
            ' For example, buttons 0 and 15 on give 1 + 32768 = 32769 in register 13.
            WriteRegister(Address_txt.Text, 13, pwrup)
        End If

    End Sub

    Private Sub Safe_btn0_Click(sender As Object, e As EventArgs) Handles Safe_btn0.Click, Safe_btn1.Click, Safe_btn2.Click,
    Safe_btn3.Click, Safe_btn4.Click, Safe_btn5.Click, Safe_btn6.Click, Safe_btn7.Click, Safe_btn8.Click, Safe_btn9.Click,
    Safe_btn10.Click, Safe_btn11.Click, Safe_btn12.Click, Safe_btn13.Click, Safe_btn14.Click, Safe_btn15.Click
        Dim sender2 = CType(sender, Button)
        If sender2.Text = "0" Then
            sender2.Text = "1"
            sender2.BackColor = Color.Red
        Else
            sender2.Text = "0"
            sender2.BackColor = Control.DefaultBackColor
        End If
        Dim i, pwrup, safe As Integer
        ' Same packing as the power-up handler, so a click in either row rewrites both bytes for
        ' non-53 types.
        If Type_txt.SelectedIndex <> 53 Then
            Dim l As New List(Of Byte)
            pwrup = 0
            safe = 0
            For i = 0 To 7
                If CType(Controls.Find("PwrUp_btn" & i, True)(0), Button).Text = "1" Then
                    pwrup += 2 ^ i
                End If
                If CType(Controls.Find("Safe_btn" & i, True)(0), Button).Text = "1" Then
                    safe += 2 ^ i
                End If
            Next
            l.Add(pwrup)
            l.Add(safe)
            WriteRegisters(Address_txt.Text, 11, l.ToArray)
        Else
            Dim safeval = 0
            For i = 0 To 15
                If CType(Controls.Find("Safe_btn" & i, True)(0), Button).Text = "1" Then
                    safeval += 2 ^ i
                End If
            Next
            ' For type 53 the 16-bit safe mask goes to register 11, separate from power-up at 13.
            WriteRegister(Address_txt.Text, 11, safeval)
        End If

    End Sub

    Private Sub Status_btn0_Click(sender As Object, e As EventArgs) Handles Status_btn0.Click, Status_btn1.Click, Status_btn2.Click,
    Status_btn3.Click, Status_btn4.Click, Status_btn5.Click, Status_btn6.Click, Status_btn7.Click, Status_btn8.Click, Status_btn9.Click,
    Status_btn10.Click, Status_btn11.Click, Status_btn12.Click, Status_btn13.Click, Status_btn14.Click, Status_btn15.Click
        Dim idx As Integer
        Dim sndr = CType(sender, Button)
        Dim type As Integer = Type_txt.SelectedIndex
        If sndr.Text = "0" Then
            sndr.Text = "1"
            sndr.BackColor = Color.Red
        Else
            sndr.Text = "0"
            sndr.BackColor = Control.DefaultBackColor
        End If

        ' Three paths by device type: an 8-bit mask through ByteToInt, a 16-bit mask for type 53,
        ' or one frame per channel for the rest.
        Select Case type
            Case 1, 3, 5, 6, 7, 8, 9, 28, 30, 55, 56, 57
                Dim out0 As Integer
                Dim address As String
                out0 = 0
                For idx = 0 To 7
                    If CType(Controls.Find("Status_btn" & idx, True)(0), Button).Text = "1" Then
                        out0 += 2 ^ idx
                    End If
                Next
                ' Types 28 and 30 use register 30 and pass the mask as ByteToInt's second
                ' argument. The others use register 9 with the mask as the first argument.
                If type = 28 Or type = 30 Then
                    address = Address_txt.Text
                    WriteRegister(address, 30, ByteToInt(0, out0, False))
                Else
                    address = Address_txt.Text
                    WriteRegister(address, 9, ByteToInt(out0, 0, False))
                End If

            Case 53
                Dim val As Integer
                val = 0
                For idx = 0 To 15
                    If CType(Controls.Find("Status_btn" & idx, True)(0), Button).Text = "1" Then
                        val += 2 ^ idx
                    End If
                Next
                WriteRegister(Address_txt.Text, 9, val)
            Case Else
                ' Sends eight five-byte frames, one per channel, even if only one button changed.
                ' The third byte is 16 + idx, and the fourth is 255 when the button reads "1",
                ' else 0.
                For idx = 0 To 7
                    Dim l As New List(Of Byte)
                    l.Add(5)
                    l.Add(0)
                    l.Add(16 + idx)
                    If CType(Controls.Find("Status_btn" & idx, True)(0), Button).Text = "1" Then
                        l.Add(255)
                    Else
                        l.Add(0)
                    End If
                    l.Add(0)
                    Transmit(l, Address_txt.Text)
                Next
        End Select
    End Sub

    Private Sub Back_btn_Click(sender As Object, e As EventArgs) Handles Back_btn.Click
        AnalogIn_group.Visible = True
        Scale_group.Visible = False
    End Sub

    Private Sub ClearLatch_btn_Click(sender As Object, e As EventArgs) Handles ClearLatch_btn.Click
        Dim type As Integer = Type_txt.SelectedIndex

        ' buf(3) holds four zero bytes, written from register 32.
        If type = 28 Or type = 30 Or type = 29 Then
            Dim buf(3) As Byte
            WriteRegisters(Address_txt.Text, 32, buf)
            Exit Sub

        End If

        ' Each branch below sends a fixed frame for its group of types. Types not listed send
        ' nothing.
        If type = 24 Or type = 42 Then
            Dim cmd As New List(Of Byte)
            cmd.Add(&H10)
            cmd.Add(&H0)
            cmd.Add(&HB)
            cmd.Add(&H0)
            cmd.Add(&H2)
            cmd.Add(&H4)
            cmd.Add(&H0)
            cmd.Add(&H0)
            cmd.Add(&H0)
            cmd.Add(&H0)
            Transmit(cmd, Address_txt.Text)
            Exit Sub

        End If

        If type = 25 Or type = 41 Or type = 43 Then
            Dim cmd As New List(Of Byte)
            cmd.Add(&H6)
            cmd.Add(&H0)
            cmd.Add(&HD)
            cmd.Add(&H0)
            cmd.Add(&H0)
            Transmit(cmd, Address_txt.Text)
            Exit Sub

        End If

        If type = 22 Then
            Dim cmd As New List(Of Byte)
            cmd.Add(&HF)
            cmd.Add(&H0)
            cmd.Add(&H4)
            cmd.Add(&H0)
            cmd.Add(&H8)
            cmd.Add(&H1)
            cmd.Add(&H0)
            Transmit(cmd, Address_txt.Text)
            Exit Sub

        End If

        ' The branches for types 1, 3, 5 and for 6 to 9 and 55 to 57 send identical frames. These
        ' types are never in more than one list, so at most one frame goes out.
        If type = 1 Or type = 3 Or type = 5 Then
            Dim cmd As New List(Of Byte)
            cmd.Add(&HF)
            cmd.Add(&H0)
            cmd.Add(&H84)
            cmd.Add(&H0)
            cmd.Add(&H8)
            cmd.Add(&H1)
            cmd.Add(&H0)
            Transmit(cmd, Address_txt.Text)

        End If

        If type = 6 Or type = 7 Or type = 8 Or type = 9 Or type = 55 Or type = 56 Or type = 57 Then
            Dim cmd As New List(Of Byte)
            cmd.Add(&HF)
            cmd.Add(&H0)
            cmd.Add(&H84)
            cmd.Add(&H0)
            cmd.Add(&H8)
            cmd.Add(&H1)
            cmd.Add(&H0)
            Transmit(cmd, Address_txt.Text)
        End If

    End Sub
    Private Sub ClockSync(sender As Object, e As EventArgs) Handles RadButton2.Click, RadButton3.Click
        Dim sndr = CType(sender, Telerik.WinControls.UI.RadButton)
        Dim val As Date
        ' Tag 0 chooses local time and Tag 1 chooses UTC. Any other Tag leaves val at Date's
        ' default value.
        Select Case sndr.Tag

            Case 0
                val = DateTime.Now
            Case 1
                val = DateTime.UtcNow
        End Select
        ' Data takes only the date part, and Ora takes the full value.
        Data.Value = val.Date
        Ora.Value = val


    End Sub
    Private Function GetNetworkTime() As DateTime
        ' 48-byte NTP packet. The first byte 0x1B sets version 3, client mode. The same buffer is
        ' reused for the reply.
        Dim ntpData = New Byte(47) {}
        ntpData(0) = &H1B
        Dim addresses = Dns.GetHostEntry("pool.ntp.org").AddressList
        ' Uses the first resolved address on NTP port 123.
        Dim endPoint = New IPEndPoint(addresses(0), 123)
        Dim udpSocket = New Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp)

        Try
            ' Receive throws after 9000 ms without a reply. Finally closes the socket on that path
            ' too.
            udpSocket.ReceiveTimeout = 9000
            udpSocket.Connect(endPoint)
            udpSocket.Send(ntpData)
            udpSocket.Receive(ntpData)
        Finally
            udpSocket.Close()
        End Try

        ' The transmit timestamp sits at bytes 40 to 47: seconds since 1900, then a 32-bit
        ' fraction, both big-endian.
        Dim intPart As UInt32 = BitConverter.ToUInt32(ntpData, 40)
        Dim fractPart As UInt32 = BitConverter.ToUInt32(ntpData, 44)
        intPart = SwapEndianness(intPart)
        fractPart = SwapEndianness(fractPart)
        ' The fraction is scaled to milliseconds by fract * 1000 / 2^32. For example, 0x80000000
        ' adds 500 ms.
        Dim milli = (CLng(intPart) * 1000L) + (fractPart * 1000 / &H100000000L)
        Dim networkDateTime = (New DateTime(1900, 1, 1, 0, 0, 0, DateTimeKind.Utc)).AddMilliseconds(CLng(milli))
        ' Builds the time as UTC from the 1900 epoch, then converts it to local time.
        Return networkDateTime.ToLocalTime()
    End Function
    Private Function SwapEndianness(ByVal x As ULong) As UInt32
        ' Reverses the order of the low four bytes. For example, 0x11223344 becomes 0x44332211.
        Return CUInt(((x And &HFF) << 24) + ((x And &HFF00) << 8) + ((x And &HFF0000) >> 8) + ((x And &HFF000000) >> 24))
    End Function


    Private Sub Scale_btn_Click(sender As Object, e As EventArgs) Handles Scale_btn.Click
        ' Scale_group and AnalogIn_group are shown one at a time. Back_btn reverses this change.
        AnalogIn_group.Visible = False
        Scale_group.Visible = True
    End Sub

    Private Sub Output_btn0_Click(sender As Object, e As EventArgs) Handles Output_btn0.Click, Output_btn1.Click, Output_btn2.Click,
    Output_btn3.Click, Output_btn4.Click, Output_btn5.Click, Output_btn6.Click, Output_btn7.Click
        ' The button's Tag gives the channel number, which selects the matching Output_txt and
        ' offsets the register. For example, channel 3 on type 6 writes register 35.
        Dim ch As Integer = CType(sender, Telerik.WinControls.UI.RadButton).Tag
        Dim value As String = CType(Controls.Find("Output_txt" & ch, True)(0), TextBox).Text
        Select Case Type_txt.SelectedIndex
            ' The register base depends on the type: 14 here, 32 and 40 below. The text is passed
            ' to WriteRegister without being parsed.
            Case 19, 20, 21, 51, 52
                WriteRegister(Address_txt.Text, 14 + ch, value)
                Exit Sub
            Case 6, 7, 8, 9, 55, 56, 57
                WriteRegister(Address_txt.Text, 32 + ch, value)
            Case 38, 39, 40
                WriteRegister(Address_txt.Text, 40 + ch, value)
            Case 53, 54
        End Select
    End Sub
End Class
