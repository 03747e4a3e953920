' Pushes output settings, watchdog flags and a new bus address from this form to the connected
' board through the shared register and EEPROM helpers (WriteRegister, WriteRegisters, readEprom,
' WriteEprom). The configuration handler picks its path from two things: the clicked button's Tag,
' which is the output family, and the board layout chosen in Type_txt. It then packs the values of
' the TypeOut_combo, SafeValue_txt and PowerUp_txt controls into bytes for fixed register or
' EEPROM locations. Most writes target the board whose address is in Address_txt, so that field is
' state shared by every handler here. Once a new address is accepted, the address handler rewrites
' that field, rebuilds ultimoDeviceCollegato and passes the result to XMLController.
Imports System.Net.Sockets
Imports System.IO
Imports System.IO.Ports
Imports System.Xml
Imports Telerik.WinControls.UI
Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles both SetAll_btn and TypeOut_btn. The sender's Tag selects the outer case and
    ''' Type_txt's selected index selects the layout inside it. A Tag or index not listed matches no
    ''' case and nothing is written. Text boxes are parsed with CInt, so an empty or non-numeric
    ''' entry throws before the write that needs it.
    ''' </summary>
    Private Sub SetAll_btn_Click(sender As Object, e As EventArgs) Handles SetAll_btn.Click, TypeOut_btn.Click
        'CONFIGURAZIONE MASCHERE DEL DEVICE CONNESSO

        Dim card As Integer
        ' The cast requires the sender to be a RadButton whose Tag converts to Integer; otherwise
        ' an exception is raised here.
        card = CType(CType(sender, RadButton).Tag, Integer)
        Dim cell As Integer
        cell = Type_txt.SelectedIndex

        Select Case card
            Case 0  'SCHEDE CON SOLI OUT DIGITALI
                Select Case cell
                    ' Builds a bitmask from combos 0 to 7. Each combo set to its second item
                    ' (index 1) sets the bit of its own number, and any other selection leaves
                    ' that bit clear. For example, combos 0 and 3 at index 1 give 1 + 8 = 9, which
                    ' is written to register 13.
                    Case 19, 20, 21
                        Dim valB As Integer = 0
                        For indice = 0 To 7
                            If CType(Me.Controls.Find("TypeOut_combo" & indice, True)(0), RadDropDownList).SelectedIndex = 1 Then
                                valB += 2 ^ indice
                            Else
                                valB += 0
                            End If
                        Next
                        WriteRegister(Me.Address_txt.Text, 13, valB)
                    ' Collects one byte per combo from each selected item's Value, in swapped
                    ' pairs (1 then 0, 3 then 2, and so on): 2 bytes for index 38, 4 for 39 and 8
                    ' for 40. A combo with nothing selected has SelectedItem Nothing, so reading
                    ' Value throws. This write goes to address 245, register 30, not to the
                    ' address in Address_txt.
                    Case 38, 39, 40
                        Dim outputTypes As New List(Of Byte)
                        If cell = 38 Then
                            'CONFI IMPULSIVO 8 OUT
                            outputTypes.Add(CType(TypeOut_combo1.SelectedItem.Value, Byte))
                            outputTypes.Add(CType(TypeOut_combo0.SelectedItem.Value, Byte))
                        ElseIf cell = 39 Then
                            'CONFI IMPULSIVO 16 OUT 
                            outputTypes.Add(CType(TypeOut_combo1.SelectedItem.Value, Byte))
                            outputTypes.Add(CType(TypeOut_combo0.SelectedItem.Value, Byte))
                            outputTypes.Add(CType(TypeOut_combo3.SelectedItem.Value, Byte))
                            outputTypes.Add(CType(TypeOut_combo2.SelectedItem.Value, Byte))

                        ElseIf cell = 40 Then
                            'CONFI IMPULSIVO 8 IN 8 OUT 
                            outputTypes.Add(CType(TypeOut_combo1.SelectedItem.Value, Byte))
                            outputTypes.Add(CType(TypeOut_combo0.SelectedItem.Value, Byte))
                            outputTypes.Add(CType(TypeOut_combo3.SelectedItem.Value, Byte))
                            outputTypes.Add(CType(TypeOut_combo2.SelectedItem.Value, Byte))
                            outputTypes.Add(CType(TypeOut_combo5.SelectedItem.Value, Byte))
                            outputTypes.Add(CType(TypeOut_combo4.SelectedItem.Value, Byte))
                            outputTypes.Add(CType(TypeOut_combo7.SelectedItem.Value, Byte))
                            outputTypes.Add(CType(TypeOut_combo6.SelectedItem.Value, Byte))
                        End If
                        WriteRegisters(245, 30, outputTypes.ToArray())
                    ' Uses the same bitmask as the 19 to 21 case but over combos 0 to 3 only, so
                    ' the value written to register 13 lies between 0 and 15.
                    Case 51, 52
                        Dim valB As Integer = 0
                        For indice = 0 To 3
                            If CType(Me.Controls.Find("TypeOut_combo" & indice, True)(0), RadDropDownList).SelectedIndex = 1 Then
                                valB += 2 ^ indice
                            Else
                                valB += 0
                            End If
                        Next
                        WriteRegister(Me.Address_txt.Text, 13, valB)
                End Select
            Case 1    'SCHEDE CON SOLI OUT ANALOGICHE
                Select Case cell
                    ' These layouts store their values in EEPROM, not registers. The flag at
                    ' EEPROM location 19 is read first: if it is 85, it is set to 86 before
                    ' writing, and the Finally block writes 85 back even when a write or a CInt
                    ' parse throws. A failed read (Nothing) shows an error and exits before
                    ' anything is written.
                    Case 6, 7, 8, 9, 55, 56, 57
                        '4OUT da 0 - 20mA
                        '4OUT da 4 - 20mA
                        '3OUT 0 - 10V
                        '3OUT -10/+10 V
                        Dim rd1 As New List(Of Byte)
                        rd1 = readEprom(Me.Address_txt.Text, 19, 1)
                        If rd1 Is Nothing Then
                            MessageBox.Show(GetResource("825"), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        Else
                            Select Case rd1.Item(0)
                                Case "85"  'SE LA SCHEDA E' IN RELEASE ALLORA LA PRIMA COSA DA FARE E' PORLA IN DEBUG

                                    Dim setRelease(0) As Byte
                                    setRelease(0) = 86
                                    WriteEprom(Me.Address_txt.Text, 19, setRelease)
                            End Select
                        End If


                        ' Four 16-bit values go out, two bytes each. Index 9 uses locations 32,
                        ' 34, 28 and 30 for SafeValue 0 and 1 and PowerUp 0 and 1, keeping
                        ' IntToByte's byte order. Every other index here uses 7554, 7556, 7550 and
                        ' 7552 and swaps the two bytes. Only channels 0 and 1 are written,
                        ' whatever the output count.
                        Try
                            Dim datiEprom As New List(Of Byte)
                            Dim bArray() As Byte = IntToByte(CInt(SafeValue_txt0.Text))
                            If cell = 9 Then
                                datiEprom.Add(bArray(0)) : datiEprom.Add(bArray(1))
                                WriteEprom(Me.Address_txt.Text, 32, datiEprom.ToArray())
                            Else
                                datiEprom.Add(bArray(1)) : datiEprom.Add(bArray(0))
                                WriteEprom(Me.Address_txt.Text, 7554, datiEprom.ToArray())
                            End If


                            ' The list is cleared before reuse so that each WriteEprom call
                            ' carries exactly two bytes.
                            datiEprom.Clear()
                            bArray = IntToByte(CInt(SafeValue_txt1.Text))
                            If cell = 9 Then
                                datiEprom.Add(bArray(0)) : datiEprom.Add(bArray(1))
                                WriteEprom(Me.Address_txt.Text, 34, datiEprom.ToArray())
                            Else
                                datiEprom.Add(bArray(1)) : datiEprom.Add(bArray(0))
                                WriteEprom(Me.Address_txt.Text, 7556, datiEprom.ToArray())

                            End If

                            datiEprom.Clear()
                            '---------------------------
                            bArray = IntToByte(CInt(PowerUp_txt0.Text))
                            If cell = 9 Then
                                datiEprom.Add(bArray(0)) : datiEprom.Add(bArray(1))
                                WriteEprom(Me.Address_txt.Text, 28, datiEprom.ToArray())
                            Else
                                datiEprom.Add(bArray(1)) : datiEprom.Add(bArray(0))
                                WriteEprom(Me.Address_txt.Text, 7550, datiEprom.ToArray())

                            End If


                            datiEprom.Clear()
                            bArray = IntToByte(CInt(PowerUp_txt1.Text))
                            If cell = 9 Then
                                datiEprom.Add(bArray(0)) : datiEprom.Add(bArray(1))
                                WriteEprom(Me.Address_txt.Text, 30, datiEprom.ToArray())
                            Else
                                datiEprom.Add(bArray(1)) : datiEprom.Add(bArray(0))
                                WriteEprom(Me.Address_txt.Text, 7552, datiEprom.ToArray())

                            End If

                        Finally
                            ' rd1 cannot be Nothing here, because that case exits before the Try.
                            ' Only a board that read 85 is written back; a board that was already
                            ' at 86 is left at 86.
                            If rd1.Item(0) = "85" Then
                                Dim setRelease(0) As Byte
                                setRelease(0) = 85
                                WriteEprom(Me.Address_txt.Text, 19, setRelease)
                            End If
                        End Try

                    ' Writes SafeValue_txt0 and SafeValue_txt1 as consecutive values with their
                    ' bytes swapped, 4 bytes in one call starting at register 22.
                    Case 19
                        '1OUT 0 - 10V
                        '1OUT 4 - 20mA
                        Dim wa = New List(Of Byte)
                        For indice = 0 To 1
                            Dim bArray() As Byte = IntToByte(CInt(CType(Me.Controls.Find("SafeValue_txt" & indice, True)(0), TextBox).Text))
                            wa.Add(bArray(1)) : wa.Add(bArray(0))
                        Next
                        WriteRegisters(Me.Address_txt.Text, 22, wa.ToArray())
                    ' Same scheme as index 19, but with SafeValue_txt0 to SafeValue_txt3, so 8
                    ' bytes are written starting at register 22.
                    Case 20   '2OUT 0 - 10V
                        '2OUT 4 - 20mA
                        Dim wa = New List(Of Byte)
                        For indice = 0 To 3
                            Dim bArray() As Byte = IntToByte(CInt(CType(Me.Controls.Find("SafeValue_txt" & indice, True)(0), TextBox).Text))
                            wa.Add(bArray(1)) : wa.Add(bArray(0))
                        Next
                        WriteRegisters(Me.Address_txt.Text, 22, wa.ToArray())
                    ' Eight values, 16 bytes from register 22. Every text box from SafeValue_txt0
                    ' to SafeValue_txt7 must exist on the form, or Find returns an empty array and
                    ' indexing it with (0) throws.
                    Case 21
                        '4OUT 0 - 10V
                        '4OUT 4 - 20mA
                        Dim wa = New List(Of Byte)
                        For indice = 0 To 7
                            Dim bArray() As Byte = IntToByte(CInt(CType(Me.Controls.Find("SafeValue_txt" & indice, True)(0), TextBox).Text))
                            wa.Add(bArray(1)) : wa.Add(bArray(0))
                        Next
                        WriteRegisters(Me.Address_txt.Text, 22, wa.ToArray())

                    ' The PWM layouts write safe values starting at register 56 and power-up
                    ' values starting at register 48, two swapped bytes per channel: 2 channels
                    ' here, then 4 and 8 below. Safe values are sent first, so if a power-up entry
                    ' fails to parse, the safe values are already written.
                    Case 38   ' 2 OUT PWM
                        Dim wa = New List(Of Byte)
                        For indice = 0 To 1
                            Dim bArray() As Byte = IntToByte(CInt(CType(Me.Controls.Find("SafeValue_txt" & indice, True)(0), TextBox).Text))
                            wa.Add(bArray(1)) : wa.Add(bArray(0))
                        Next
                        WriteRegisters(Me.Address_txt.Text, 56, wa.ToArray())
                        Dim wp = New List(Of Byte)
                        For indice = 0 To 1
                            Dim bArray() As Byte = IntToByte(CInt(CType(Me.Controls.Find("PowerUp_txt" & indice, True)(0), TextBox).Text))
                            wp.Add(bArray(1)) : wp.Add(bArray(0))
                        Next
                        WriteRegisters(Me.Address_txt.Text, 48, wp.ToArray())
                    ' Same two-step write with 4 channels: 8 bytes to register 56, then 8 bytes to
                    ' register 48.
                    Case 39   '4 OUT PWM
                        Dim wa = New List(Of Byte)
                        For indice = 0 To 3
                            Dim bArray() As Byte = IntToByte(CInt(CType(Me.Controls.Find("SafeValue_txt" & indice, True)(0), TextBox).Text))
                            wa.Add(bArray(1)) : wa.Add(bArray(0))
                        Next
                        WriteRegisters(Me.Address_txt.Text, 56, wa.ToArray())
                        Dim wp = New List(Of Byte)
                        For indice = 0 To 3
                            Dim bArray() As Byte = IntToByte(CInt(CType(Me.Controls.Find("PowerUp_txt" & indice, True)(0), TextBox).Text))
                            wp.Add(bArray(1)) : wp.Add(bArray(0))
                        Next
                        WriteRegisters(Me.Address_txt.Text, 48, wp.ToArray())

                    ' Same two-step write with 8 channels, 16 bytes to each of registers 56 and
                    ' 48; all eight SafeValue and PowerUp boxes must be present.
                    Case 40   '8 OUT PWM
                        Dim wa = New List(Of Byte)
                        For indice = 0 To 7
                            Dim bArray() As Byte = IntToByte(CInt(CType(Me.Controls.Find("SafeValue_txt" & indice, True)(0), TextBox).Text))
                            wa.Add(bArray(1)) : wa.Add(bArray(0))
                        Next
                        WriteRegisters(Me.Address_txt.Text, 56, wa.ToArray())
                        Dim wp = New List(Of Byte)
                        For indice = 0 To 7
                            Dim bArray() As Byte = IntToByte(CInt(CType(Me.Controls.Find("PowerUp_txt" & indice, True)(0), TextBox).Text))
                            wp.Add(bArray(1)) : wp.Add(bArray(0))
                        Next
                        WriteRegisters(Me.Address_txt.Text, 48, wp.ToArray())

                    ' Each channel's target register depends on its own combo. At index 0, safe
                    ' value n goes to register 38 + n and power-up n to 22 + n; at index 1 they go
                    ' to 46 + n and 30 + n. For example, channel 2 at index 1 writes
                    ' SafeValue_txt2 to 48 and PowerUp_txt2 to 32. At any other index, such as -1
                    ' with nothing selected, neither value is written for that channel, though its
                    ' text is still parsed.
                    Case 51, 52
                        Dim ar As New List(Of Byte)
                        Dim barray() As Byte = IntToByte(CInt(CType(Me.Controls.Find("SafeValue_txt0", True)(0), TextBox).Text))
                        ar.Add(barray(1))
                        ar.Add(barray(0))
                        If TypeOut_combo0.SelectedIndex = 0 Then
                            WriteRegisters(Me.Address_txt.Text, 38, ar.ToArray())
                        End If
                        If TypeOut_combo0.SelectedIndex = 1 Then
                            WriteRegisters(Me.Address_txt.Text, 46, ar.ToArray())
                        End If
                        '----------
                        Dim ar1 As New List(Of Byte)
                        Dim barray1() As Byte = IntToByte(CInt(CType(Me.Controls.Find("SafeValue_txt1", True)(0), TextBox).Text))
                        ar1.Add(barray1(1))
                        ar1.Add(barray1(0))
                        If TypeOut_combo1.SelectedIndex = 0 Then
                            WriteRegisters(Me.Address_txt.Text, 39, ar1.ToArray())
                        End If
                        If TypeOut_combo1.SelectedIndex = 1 Then
                            WriteRegisters(Me.Address_txt.Text, 47, ar1.ToArray())
                        End If
                        '----------
                        Dim ar2 As New List(Of Byte)
                        Dim barray2() As Byte = IntToByte(CInt(CType(Me.Controls.Find("SafeValue_txt2", True)(0), TextBox).Text))
                        ar2.Add(barray2(1))
                        ar2.Add(barray2(0))
                        If TypeOut_combo2.SelectedIndex = 0 Then
                            WriteRegisters(Me.Address_txt.Text, 40, ar2.ToArray())
                        End If
                        If TypeOut_combo2.SelectedIndex = 1 Then
                            WriteRegisters(Me.Address_txt.Text, 48, ar2.ToArray())
                        End If
                        '----------
                        Dim ar3 As New List(Of Byte)
                        Dim barray3() As Byte = IntToByte(CInt(CType(Me.Controls.Find("SafeValue_txt3", True)(0), TextBox).Text))
                        ar3.Add(barray3(1))
                        ar3.Add(barray3(0))
                        If TypeOut_combo3.SelectedIndex = 0 Then
                            WriteRegisters(Me.Address_txt.Text, 41, ar3.ToArray())
                        End If
                        If TypeOut_combo3.SelectedIndex = 1 Then
                            WriteRegisters(Me.Address_txt.Text, 49, ar3.ToArray())
                        End If
                        '----------------------
                        '----------------------
                        Dim ar4 As New List(Of Byte)
                        ' Power-up values use the same per-channel choice, and are sent only after
                        ' all four safe values.
                        Dim barray4() As Byte = IntToByte(CInt(CType(Me.Controls.Find("PowerUp_txt0", True)(0), TextBox).Text))
                        ar4.Add(barray4(1))
                        ar4.Add(barray4(0))
                        If TypeOut_combo0.SelectedIndex = 0 Then
                            WriteRegisters(Me.Address_txt.Text, 22, ar4.ToArray())
                        End If
                        If TypeOut_combo0.SelectedIndex = 1 Then
                            WriteRegisters(Me.Address_txt.Text, 30, ar4.ToArray())
                        End If

                        '----------
                        Dim ar5 As New List(Of Byte)
                        Dim barray5() As Byte = IntToByte(CInt(CType(Me.Controls.Find("PowerUp_txt1", True)(0), TextBox).Text))
                        ar5.Add(barray5(1))
                        ar5.Add(barray5(0))
                        If TypeOut_combo1.SelectedIndex = 0 Then
                            WriteRegisters(Me.Address_txt.Text, 23, ar5.ToArray())
                        End If
                        If TypeOut_combo1.SelectedIndex = 1 Then
                            WriteRegisters(Me.Address_txt.Text, 31, ar5.ToArray())
                        End If
                        '----------
                        Dim ar6 As New List(Of Byte)
                        Dim barray6() As Byte = IntToByte(CInt(CType(Me.Controls.Find("PowerUp_txt2", True)(0), TextBox).Text))
                        ar6.Add(barray6(1))
                        ar6.Add(barray6(0))
                        If TypeOut_combo2.SelectedIndex = 0 Then
                            WriteRegisters(Me.Address_txt.Text, 24, ar6.ToArray())
                        End If
                        If TypeOut_combo2.SelectedIndex = 1 Then
                            WriteRegisters(Me.Address_txt.Text, 32, ar6.ToArray())
                        End If
                        '----------
                        Dim ar7 As New List(Of Byte)
                        Dim barray7() As Byte = IntToByte(CInt(CType(Me.Controls.Find("PowerUp_txt3", True)(0), TextBox).Text))
                        ar7.Add(barray7(1))
                        ar7.Add(barray7(0))
                        If TypeOut_combo3.SelectedIndex = 0 Then
                            WriteRegisters(Me.Address_txt.Text, 25, ar7.ToArray())
                        End If
                        If TypeOut_combo3.SelectedIndex = 1 Then
                            WriteRegisters(Me.Address_txt.Text, 33, ar7.ToArray())
                        End If


                End Select
            Case 50  ' SCHEDA TLS
                '-nessuna impostazione-
        End Select

    End Sub

    ''' <summary>
    ''' Sends value 0 to register 0 at address 255 rather than at the address in Address_txt, so the
    ''' result does not depend on which board is selected.
    ''' </summary>
    Private Sub Sync_btn_Click(sender As Object, e As EventArgs) Handles Sync_btn.Click
        'SINCORNIZZAZIONE
        WriteRegister(255, 0, 0)
    End Sub

    ''' <summary>
    ''' Runs when any of the three boxes changes. It rewrites register 10 with all three flags at
    ''' once, so the two unchanged boxes keep their current state. EnWatchDog adds 1, WatchDog 2 and
    ''' PowerUp 4; for example, EnWatchDog and PowerUp checked give 5.
    ''' </summary>
    Private Sub EnWatchDog_check_CheckedChanged(sender As Object, e As EventArgs) Handles PowerUp_check.CheckedChanged, WatchDog_check.CheckedChanged, EnWatchDog_check.CheckedChanged
        'ABILITAZIONE WATCHDOG
        Dim val As Integer = 0
        If EnWatchDog_check.Checked = True Then
            val += 1
        End If
        If WatchDog_check.Checked = True Then
            val += 2
        End If
        If PowerUp_check.Checked = True Then
            val += 4
        End If
        WriteRegister(Me.Address_txt.Text, 10, ByteToInt(CType(val, Byte), 0, False))
    End Sub



    ''' <summary>
    ''' Moves the board to a new bus address. If the old address is the one recorded in
    ''' controller.xml, it also reconnects at the new address and refreshes the status bar, log and
    ''' ultimoDeviceCollegato. Entries outside 1 to 247 are rejected with a message only when the
    ''' language is italian or english; other language values show nothing. Val reads leading digits
    ''' only, so 12ab is taken as 12, and an empty box gives 0 and is rejected.
    ''' </summary>
    Private Sub Address_btn_Click(sender As Object, e As EventArgs) Handles Address_btn.Click
        'IMPOSTAZIONE INDIRIZZO SCHEDA
        If Val(Me.AddressProg_txt.Text) < 1 Or Val(Me.AddressProg_txt.Text) > 247 Then
            If Generic.language = "italian" Then
                MsgBox("L'indirizzo modbus deve essere incluso tra 1 e 247")
            End If
            If Generic.language = "english" Then
                MsgBox("Address must be included between 1 And 247")
            End If
        Else

            ' Keeps the old address so it can be compared with the one in controller.xml after
            ' Address_txt has been overwritten.
            Dim indirizzoVecchio As String = Me.Address_txt.Text
            Dim xxd As New XmlDocument
            ' With no resolver, loading the file does not fetch external resources that it
            ' references.
            xxd.XmlResolver = Nothing
            Dim path = My.Settings.DirectoryXml + "controller.xml"
            xxd.Load(path)
            ' The XmlElement cast and the GetAttribute call below assume the file holds an Address
            ' element with a value attribute.
            Dim AddressState As XmlElement = xxd.SelectSingleNode("descendant:: Address")
            ' Writes the new address into register 6 of the board at the old address. A Nothing
            ' result means the write failed, and then the form is left unchanged with no message.
            If WriteRegister(Me.Address_txt.Text, 6, Val(Me.AddressProg_txt.Text)) Is Nothing Then
            Else
                Me.Address_txt.Text = Me.AddressProg_txt.Text
                ' Reconnection happens only when the old address equals the one saved in
                ' controller.xml; otherwise only Address_txt changes. TCP uses fixed framing
                ' values, while serial reuses those stored in ultimoDeviceCollegato. With any
                ' other ConnectionType, ris stays Nothing and the block below is skipped.
                If indirizzoVecchio = AddressState.GetAttribute("value") Then
                    Dim ris As String
                    If ConnectionType = Device.ConnectionType.SocketTcp Then
                        ris = Connect(Device.ConnectionType.SocketTcp, ultimoDeviceCollegato.Ip, ultimoDeviceCollegato.Porta, "2000", "", "", Me.Address_txt.Text, 8, StopBits.One, Parity.None, Handshake.None)
                    ElseIf ConnectionType = Device.ConnectionType.Seriale Then
                        ris = Connect(Device.ConnectionType.Seriale, ultimoDeviceCollegato.Ip, ultimoDeviceCollegato.Porta, "2000", ultimoDeviceCollegato.SerialPortName, ultimoDeviceCollegato.SerialPortBaudRate, Me.Address_txt.Text, ultimoDeviceCollegato.SerialPortDataBits, ultimoDeviceCollegato.SerialPortStopBits, ultimoDeviceCollegato.SerialPortParity, ultimoDeviceCollegato.SerialPortHandshake)
                    End If
                    If ris = "Connected" Then
                        Dim id = ""
                        Dim address As String = Me.Address_txt.Text
                        Dim wr As String = ReadRegister(address, 1, 2).ToString
                        Dim risposta As List(Of Byte)
                        ' Builds the id from the four bytes read at register 1 (count 2), in hex
                        ' with no leading zero, so each byte adds one or two characters. The id is
                        ' then compared with 9560 and 9570 and passed to XMLController.
                        risposta = ReadRegister(address, 1, 2)
                        id = Hex(risposta(0)).ToString + Hex(risposta(1)).ToString + Hex(risposta(2)).ToString + Hex(risposta(3)).ToString
                        Dim status As New List(Of Byte)
                        ' A failed EEPROM read gives an empty string, which shows Errore in status
                        ' bar position 2, just like any value other than 85 or 86.
                        Dim rdRelease As List(Of Byte) = readEprom(address, 19, 1)
                        Dim readRelease As String = If(rdRelease Is Nothing, "", CStr(rdRelease.Item(0)))
                        Dim stato As List(Of Byte)
                        Dim stat As String
                        Select Case readRelease
                            Case "85"
                                writeStatusBar("Release", 2)
                            Case "86"
                                writeStatusBar("Debug", 2)
                            Case Else
                                writeStatusBar("Errore", 2)
                        End Select
                        stato = New List(Of Byte)
                        ' Joins the two state bytes as unpadded decimal text. For example, bytes 0
                        ' and 255 give 0255 (Run), and bytes 0 and 101 give 0101 (Stop). At least
                        ' two bytes must come back, or Item(1) throws.
                        stato = ReadRegister(address, 0, 1)
                        stat = stato.Item(0).ToString + stato.Item(1).ToString
                        Select Case stat
                            Case "0255", "090"
                                writeStatusBar("Run", 3)
                            Case "0101"
                                writeStatusBar("Stop", 3)
                            Case "0102"
                                writeStatusBar("Halt", 3)
                            Case "093"
                                writeStatusBar("RunTB Stop", 3)
                            Case Else
                                writeStatusBar("Errore", 3)
                        End Select
                        ' The connection result is shown both in a message box and in status bar
                        ' position 1.
                        MessageBox.Show(ris)
                        writeStatusBar(ris, 1)
                        ' A new Device replaces the last one so that later connections use the new
                        ' address: TipoConnessione 0 rebuilds a TCP device, and 1 rebuilds a
                        ' serial device that keeps its port settings. When the id is 9560 or 9570,
                        ' the name is passed empty; otherwise the previous name is kept.
                        If ultimoDeviceCollegato.TipoConnessione = 0 Then
                            If id = "9560" Or id = "9570" Then
                                ultimoDeviceCollegato = New Device(Device.ConnectionType.SocketTcp, address, ultimoDeviceCollegato.Ip, ultimoDeviceCollegato.Porta, "", "", 0, 0, Parity.None, StopBits.None, Handshake.None, "")
                            Else
                                ultimoDeviceCollegato = New Device(Device.ConnectionType.SocketTcp, address, ultimoDeviceCollegato.Ip, ultimoDeviceCollegato.Porta, "", "", 0, 0, Parity.None, StopBits.None, Handshake.None, ultimoDeviceCollegato.Name)
                            End If
                            Dim comuniStr = (String.Format("{0} - {1} - ID:{2}", ultimoDeviceCollegato.Name, ultimoDeviceCollegato.Ip, ultimoDeviceCollegato.Id))
                            writelog(String.Format("{0}: {1}", comuniStr, ris))
                            writeStatusBar(comuniStr, 0)
                        ElseIf ultimoDeviceCollegato.TipoConnessione = 1 Then
                            If id = "9560" Or id = "9570" Then
                                ultimoDeviceCollegato = New Device(Device.ConnectionType.Seriale, address, ultimoDeviceCollegato.Ip, ultimoDeviceCollegato.Porta, "", ultimoDeviceCollegato.SerialPortName, ultimoDeviceCollegato.SerialPortBaudRate, ultimoDeviceCollegato.SerialPortDataBits, ultimoDeviceCollegato.SerialPortParity, ultimoDeviceCollegato.SerialPortStopBits, ultimoDeviceCollegato.SerialPortHandshake, "")
                            Else
                                ultimoDeviceCollegato = New Device(Device.ConnectionType.Seriale, address, ultimoDeviceCollegato.Ip, ultimoDeviceCollegato.Porta, "", ultimoDeviceCollegato.SerialPortName, ultimoDeviceCollegato.SerialPortBaudRate, ultimoDeviceCollegato.SerialPortDataBits, ultimoDeviceCollegato.SerialPortParity, ultimoDeviceCollegato.SerialPortStopBits, ultimoDeviceCollegato.SerialPortHandshake, ultimoDeviceCollegato.Name)
                            End If
                            ' The serial branch reports the port name where the TCP branch reports
                            ' the IP.
                            Dim comuniStr = (String.Format("{0} - {1} - ID:{2}", ultimoDeviceCollegato.Name, ultimoDeviceCollegato.SerialPortName, ultimoDeviceCollegato.Id))
                            writelog(String.Format("{0}: {1}", comuniStr, ris))
                            writeStatusBar(comuniStr, 0)
                        End If
                        ' Passes IP, port, the new address and the id to XMLController. This runs
                        ' for either connection type, but only after a reconnect that returned
                        ' Connected.
                        XMLController(ultimoDeviceCollegato.Ip, ultimoDeviceCollegato.Porta, "1000", address, id, "")
                    End If

                End If
            End If
        End If

    End Sub

End Class
