' Event handlers that read values from the form's controls, pack them into bytes or integers, and
' write them to the device whose address is in Address_txt through WriteRegister, WriteRegisters
' or WriteEprom. Type_txt.SelectedIndex chooses the register numbers and bit layouts; indices not
' listed in a handler usually write nothing. Analog input settings are first checked by
' controlla_dispositivo and are sent only if the check passes. A background loop started by
' start_btn calls UpdateCampi2 repeatedly. That loop shares the singleupdate flag and the
' threadUpdate thread with stop_btn and FormClosing, which end it with Thread.Abort.
Imports System.Threading
Imports System.Xml
Imports Telerik.WinControls.UI
Partial Public Class frmConfig
    Inherits Form

    ''' <summary>
    ''' Writes the first four characters of Nomemod_txt to register 3, swapping each pair. For
    ''' example, "ABCD" is sent as the converted bytes of B, A, D, C. Any characters after the
    ''' fourth are ignored.
    ''' </summary>
    Private Sub Modulo_btn_Click(sender As Object, e As EventArgs) Handles Modulo_btn.Click
        ' Len gives 0 for an empty box, so any name shorter than four characters stops here with a
        ' message, before anything is written.
        If Len(Nomemod_txt.Text) < 4 Then
            MsgBox(GetResource("827"))
            Return
        End If
        Dim reg As New List(Of Byte)
        reg.Add(leggi_tabella_valori_byte(Mid(Nomemod_txt.Text, 2, 1)))
        reg.Add(leggi_tabella_valori_byte(Mid(Nomemod_txt.Text, 1, 1)))
        reg.Add(leggi_tabella_valori_byte(Mid(Nomemod_txt.Text, 4, 1)))
        reg.Add(leggi_tabella_valori_byte(Mid(Nomemod_txt.Text, 3, 1)))
        WriteRegisters(Address_txt.Text, 3, reg.ToArray)
    End Sub
    ''' <summary>
    ''' Sends the clock as eight bytes to register 22, and only for indices 2, 3, 4, 5, 7 and 8. The
    ''' layout is a leading zero, then second, minute and hour from the Ora picker, then weekday,
    ''' day, month and two-digit year from the Data picker. Each value is passed through HexToVal
    ''' first. Index 6 and every other index write nothing.
    ''' </summary>
    Private Sub RTCC_btn_Click(sender As Object, e As EventArgs) Handles RTCC_btn.Click
        Select Case Type_txt.SelectedIndex
            Case 2, 3, 4, 5, 7, 8
                Dim reg As New List(Of Byte)
                reg.Add(&H0)
                reg.Add(HexToVal(Ora.Value.Second))
                reg.Add(HexToVal(Ora.Value.Minute))
                reg.Add(HexToVal(Ora.Value.Hour))
                ' DayOfWeek counts from 0 for Sunday, so adding 1 gives 1 for Sunday through 7 for
                ' Saturday.
                reg.Add(HexToVal(CInt(Data.Value.DayOfWeek) + 1))
                reg.Add(HexToVal(Data.Value.Day))
                reg.Add(HexToVal(Data.Value.Month))
                ' Subtracting 2000 leaves the year within the century: 2025 becomes 25. Only the
                ' years 2000 to 2099 give a value from 0 to 99.
                reg.Add(HexToVal(Val(Data.Value.Year) - 2000))
                WriteRegisters(Address_txt.Text, 22, reg.ToArray)
            Case 6
            Case Else
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' Writes the timeout value and a word of watchdog and power-up flags. Config2 starts at 0, and
    ''' each checked box adds one bit. The first group of indices writes the timeout to register 8
    ''' and puts the flags in bits 0 to 2 of register 9. Indices 24 and 42 use the same registers
    ''' but put the flags in bits 8 to 10. All other indices write the timeout to register 12 and
    ''' the flags to register 10.
    ''' </summary>
    Private Sub Timeout_btn_Click(sender As Object, e As EventArgs) Handles Timeout_btn.Click
        Dim Config2 As Int16
        Select Case Type_txt.SelectedIndex
            Case 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 23, 44, 45, 46, 47, 48, 49, 50, 51, 52
                ' Val returns 0 for empty or non-numeric text, so a blank box writes a timeout of
                ' 0.
                WriteRegister(Address_txt.Text, 8, Val(Timeout_txt.Text))
                If EnWatchDog_check.Checked Then Config2 = Config2 + &H1

                If WatchDog_check.Checked Then Config2 = Config2 + &H2

                If PowerUp_check.Checked Then Config2 = Config2 + &H4

                WriteRegister(Address_txt.Text, 9, Config2)
            Case 24, 42
                WriteRegister(Address_txt.Text, 8, Val(Timeout_txt.Text))
                If EnWatchDog_check.Checked Then Config2 = Config2 + &H100

                If WatchDog_check.Checked Then Config2 = Config2 + &H200

                If PowerUp_check.Checked Then Config2 = Config2 + &H400

                WriteRegister(Address_txt.Text, 9, Config2)
            Case Else
                WriteRegister(Address_txt.Text, 12, Val(Timeout_txt.Text))
                If EnWatchDog_check.Checked Then Config2 = Config2 + &H100

                If WatchDog_check.Checked Then Config2 = Config2 + &H200

                If PowerUp_check.Checked Then Config2 = Config2 + &H400

                ' Only indices 25, 43 and 53 add the alarm bit, and only 53 adds a second alarm
                ' bit. Example: with all boxes checked on index 53, the total is
                ' 0x100+0x200+0x400+0x800+0x1000 = 0x1F00.
                If Type_txt.SelectedIndex = 25 Or Type_txt.SelectedIndex = 43 Or Type_txt.SelectedIndex = 53 Then
                    If Alarm_check.Checked Then Config2 = Config2 + &H800

                    If Type_txt.SelectedIndex = 53 Then
                        If Alarm1_check.Checked Then Config2 = Config2 + &H1000

                    End If
                End If
                WriteRegister(Address_txt.Text, 10, Config2)
        End Select
    End Sub
    ''' <summary>
    ''' Only indices 26 and 27 write to register 11. The value is the sum of 0x100 when the POS
    ''' toggle is checked, the contrast bar times 256, and the brightness bar. Example: toggle
    ''' checked, contrast 3 and brightness 10 give 256 + 768 + 10 = 1034.
    ''' </summary>
    Private Sub Display_btn_Click(sender As Object, e As EventArgs) Handles Display_btn.Click
        Select Case Type_txt.SelectedIndex
            Case 26, 27
                Dim reg As Int32 = 0
                If CType(POS_btn, RadToggleButton).IsChecked Then
                    reg += &H100
                End If
                reg += (CType(BarContrasto, RadScrollBar).Value) * 256
                reg += (CType(BarLuminosita, RadScrollBar).Value) * 1
                Dim buffer As Byte() = IntToByte(reg)
                WriteRegister(Address_txt.Text, 11, reg)
                Exit Select
            Case Else
                Exit Sub
        End Select
    End Sub
    ''' <summary>
    ''' Runs only after the user confirms with OK. It then writes the network settings to EEPROM in
    ''' three blocks: 20 bytes at 128, 17 bytes at 156 and 4 bytes at 185. After that it reads
    ''' controller.xml to decide whether to change the address used by later writes.
    ''' </summary>
    Private Sub RadButton4_Click(sender As Object, e As EventArgs) Handles RadButton4.Click
        If MsgBox(GetResource("828"), MsgBoxStyle.OkCancel, "WARNING") = MsgBoxResult.Ok Then

            Dim reg As New List(Of Byte)
            Dim indirizzo As String = ""
            'SCRITTURA IP ADDRESS

            For i = 1 To 4
                ' With searchAllChildren set to True, Find looks through nested containers. Taking
                ' element (0) throws if no control has that name. Each octet becomes one byte
                ' through Val, so text over 255 fails the conversion to Byte.
                Dim Ip As TextBox = CType(Me.Controls.Find("IPAddress_txt" & i, True)(0), TextBox)
                indirizzo += Ip.Text & "."
                reg.Add(Val(Ip.Text))
            Next
            'SCRITTURA SUBNET 
            For i = 1 To 4
                Dim Ip As TextBox = CType(Me.Controls.Find("SubnetMask_txt" & i, True)(0), TextBox)
                reg.Add(Val(Ip.Text))
            Next

            'SCRITTURA GATEWAY
            For i = 1 To 4
                Dim Ip As TextBox = CType(Me.Controls.Find("Gateway_txt" & i, True)(0), TextBox)
                reg.Add(Val(Ip.Text))
            Next

            'SCRITTURA DNS1
            For i = 1 To 4
                Dim Ip As TextBox = CType(Me.Controls.Find("DNS1_txt" & i, True)(0), TextBox)
                reg.Add(Val(Ip.Text))
            Next

            'SCRITTURA DNS2
            For i = 1 To 4
                Dim Ip As TextBox = CType(Me.Controls.Find("DNS2_txt" & i, True)(0), TextBox)
                reg.Add(Val(Ip.Text))
            Next

            ' The 20 bytes are four octets each of IP address, subnet mask, gateway, DNS1 and
            ' DNS2, in that order, with each group's boxes taken as 1 to 4.
            WriteEprom(Address_txt.Text, 128, reg.ToArray)

            'SCRITTURA NETBIOS NAME DA 156 

            reg = New List(Of Byte)
            ' The name always fills exactly 16 bytes: longer text is cut off and shorter text is
            ' padded with zeros. Example: "PLC1" gives four converted bytes and twelve zeros, and
            ' the DHCP byte then makes 17 bytes.
            For i = 1 To 16
                If i <= Len(NetBiosName_txt.Text) Then
                    reg.Add(leggi_tabella_valori_byte(Mid(NetBiosName_txt.Text, i, 1)))
                Else
                    reg.Add(0)
                End If
            Next
            'SCRITTURA DHCP
            If DHCP_check.Checked Then
                reg.Add(1)
            Else
                reg.Add(0)
            End If

            WriteEprom(Address_txt.Text, 156, reg.ToArray)

            'scrittura timeout della socket

            reg = New List(Of Byte)
            ' The socket timeout is stored as up to four characters, each converted on its own,
            ' not as a number. Example: "300" gives three converted characters and one zero.
            For i = 1 To 4
                If i <= Len(SocketTimeout_txt.Text) Then
                    reg.Add(leggi_tabella_valori_byte(Mid(SocketTimeout_txt.Text, i, 1)))
                Else
                    reg.Add(0)
                End If
            Next
            WriteEprom(Address_txt.Text, 185, reg.ToArray)


            Dim xmlDocument As New XmlDocument()
            Dim filedest As String
            ' The directory setting is joined to the file name directly, so it must end with a
            ' path separator. Load throws if the file is missing.
            filedest = My.Settings.DirectoryXml & "controller.xml"
            xmlDocument.Load(filedest)
            ' The descendant axis from the document node returns the first Address element in
            ' document order, however deeply it is nested.
            Dim ele As XmlElement = CType(xmlDocument.SelectSingleNode("descendant::Address"), XmlElement)
            ' Every handler reads Address_txt.Text. Replacing it with AddressProg_txt therefore
            ' sends all later writes to that address, and only when the current address equals the
            ' one stored in the XML.
            If Address_txt.Text = ele.GetAttribute("value") Then
                Address_txt.Text = AddressProg_txt.Text
            End If

        End If
    End Sub
    ''' <summary>
    ''' Builds the port 0 settings. For the first index list, the value is the baud tag plus parity
    ''' (0x00, 0x10, 0x20 or 0x30) plus 0x80 for the second stop bit, but only while that combo is
    ''' visible, plus 0x48. It goes to register 5, and the delay goes to register 7. Example: a baud
    ''' tag of 3, parity index 2 and stop index 1 give 3+0x20+0x80+0x48 = 0xEB.
    ''' </summary>
    Private Sub Port0_btn_Click(sender As Object, e As EventArgs) Handles Port0_btn.Click
        Dim cfg As Int32
        Select Case Type_txt.SelectedIndex
            Case 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 21, 22, 23, 24, 25, 41, 42, 43, 44, 45, 46, 47, 48, 49, 50, 51, 52, 53, 54
                cfg = CType(BaudRate0_combo.SelectedItem.Tag, Int32)
                If Par0_combo.SelectedIndex = 0 Then cfg = cfg + 0
                If Par0_combo.SelectedIndex = 1 Then cfg = cfg + &H10
                If Par0_combo.SelectedIndex = 2 Then cfg = cfg + &H20
                If Par0_combo.SelectedIndex = 3 Then cfg = cfg + &H30

                If Stopbit0_combo.Visible Then
                    If Stopbit0_combo.SelectedIndex = 0 Then cfg = cfg + 0
                    If Stopbit0_combo.SelectedIndex = 1 Then cfg = cfg + &H80
                End If

                WriteRegister(Address_txt.Text, 5, cfg + &H48)
                WriteRegister(Address_txt.Text, 7, Val(Delay0_txt.Text))
                Exit Select
            Case 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 26, 27, 55, 56, 57
                ' For the second index list, the baud, parity and stop-bit tags are simply added
                ' together. The settings byte and delay byte are then sent twice, as four bytes
                ' starting at register 18.
                cfg = CType(BaudRate0_combo.SelectedItem.Tag, Int32)

                cfg += Par0_combo.SelectedItem.Tag
                cfg += Stopbit0_combo.SelectedItem.Tag
                Dim buffer As New List(Of Byte)
                ' Adding an Int32 to a List(Of Byte) converts it, so a combined tag value over 255
                ' throws an OverflowException.
                buffer.Add(cfg)
                buffer.Add(Val(Delay0_txt.Text))
                buffer.Add(cfg)
                buffer.Add(Val(Delay0_txt.Text))
                WriteRegisters(Address_txt.Text, 18, buffer.ToArray)
                Exit Select
        End Select
        ' This runs after the Select for every index, including those in neither list. Register 12
        ' always receives the timeout, even when no port settings were written.
        WriteRegister(Address_txt.Text, 12, Val(Timeout_txt.Text))
    End Sub
    ''' <summary>
    ''' Port 1 has no index check. The three tags are summed into register 5 and the Timeout1 value
    ''' goes to register 7.
    ''' </summary>
    Private Sub Port1_btn_Click(sender As Object, e As EventArgs) Handles Port1_btn.Click
        Dim cfg As Int32 = 0
        cfg = CType(BaudRate1_combo.SelectedItem.Tag, Int32)

        cfg += Par1_combo.SelectedItem.Tag
        cfg += Stopbit1_combo.SelectedItem.Tag

        WriteRegister(Address_txt.Text, 5, cfg)
        WriteRegister(Address_txt.Text, 7, Val(Timeout1_txt.Text))
    End Sub
    ''' <summary>
    ''' Writes the analog input types only if controlla_dispositivo accepts the current combination.
    ''' The byte layout and register depend on the index.
    ''' </summary>
    Private Sub AnalogIn_btn_Click(sender As Object, e As EventArgs) Handles AnalogIn_btn.Click
        Dim modello As Integer = Type_txt.SelectedIndex
        If controlla_dispositivo(modello) = False Then Exit Sub
        Select Case Type_txt.SelectedIndex
            Case 9 ' Switch
                ' Index 9 puts combo 1 in the high byte and combo 0 in the low byte of register
                ' 1216. Example: values 2 and 5 give 517.
                Dim cfg = TypeIn_combo1.SelectedItem.Value * 256 + TypeIn_combo0.SelectedItem.Value
                WriteRegister(Address_txt.Text, 1216, cfg)
            Case 17, 18, 45, 47, 48, 49, 50
                Dim buffer As New List(Of Byte)
                ' Each byte holds two inputs: the even-numbered combo in the low nibble and the
                ' next one in the high nibble. The byte pairs are stored swapped (2/3 before 0/1).
                ' Example: combo2 = 1 and combo3 = 2 give 0x21. CByte throws if a combined value
                ' exceeds 255.
                buffer.Add(CByte(TypeIn_combo2.SelectedItem.Value + (TypeIn_combo3.SelectedItem.Value * 16)))
                buffer.Add(CByte(TypeIn_combo0.SelectedItem.Value + (TypeIn_combo1.SelectedItem.Value * 16)))
                buffer.Add(CByte(TypeIn_combo6.SelectedItem.Value + (TypeIn_combo7.SelectedItem.Value * 16)))
                buffer.Add(CByte(TypeIn_combo4.SelectedItem.Value + (TypeIn_combo5.SelectedItem.Value * 16)))
                WriteRegisters(Address_txt.Text, 10, buffer.ToArray)
            Case 44, 46 ' 0 - 10Vcc o 0-20mA
                Dim buffer As New List(Of Byte)
                buffer.Add(CByte(TypeIn_combo2.SelectedItem.Value + (TypeIn_combo3.SelectedItem.Value * 16)))
                buffer.Add(CByte(TypeIn_combo0.SelectedItem.Value + (TypeIn_combo1.SelectedItem.Value * 16)))
                WriteRegisters(Address_txt.Text, 10, buffer.ToArray)
            Case 10, 11, 12, 13, 14, 15, 16
                WriteRegister(Address_txt.Text, 10, CInt(TypeIn_combo0.SelectedItem.Value))
            Case 6, 7, 8, 55, 56, 57
                Dim buffer As New List(Of Byte)
                ' Combo 1 is written before combo 0, the same swapped order used in the other
                ' two-byte layouts.
                buffer.Add(TypeIn_combo1.SelectedItem.Value)
                buffer.Add(TypeIn_combo0.SelectedItem.Value)
                WriteRegisters(Address_txt.Text, 34, buffer.ToArray)
            Case 27
                Dim buffer As New List(Of Byte)
                buffer.Add(0)
                buffer.Add(TypeIn_combo0.SelectedItem.Value)
                WriteRegisters(Address_txt.Text, 34, buffer.ToArray)
            ' The eight values are written as swapped pairs (1, 0, 3, 2, and so on). The literal
            ' 245 is the target address, so this write ignores Address_txt.
            Case 32, 34, 35, 36, 37 'TERMOREGOLATORI ----------------------------------------------------------------
                Dim buffer As New List(Of Byte)
                buffer.Add(CType(TypeIn_combo1.SelectedItem.Value, Byte))
                buffer.Add(CType(TypeIn_combo0.SelectedItem.Value, Byte))
                buffer.Add(CType(TypeIn_combo3.SelectedItem.Value, Byte))
                buffer.Add(CType(TypeIn_combo2.SelectedItem.Value, Byte))
                buffer.Add(CType(TypeIn_combo5.SelectedItem.Value, Byte))
                buffer.Add(CType(TypeIn_combo4.SelectedItem.Value, Byte))
                buffer.Add(CType(TypeIn_combo7.SelectedItem.Value, Byte))
                buffer.Add(CType(TypeIn_combo6.SelectedItem.Value, Byte))
                WriteRegisters(245, 30, buffer.ToArray)
            Case 31, 33 'TERMOREGOLATORI ----------------------------------------------------------------
                Dim buffer As New List(Of Byte)
                ' Indices 31 and 33 use four inputs. Each value is preceded by a zero byte, and
                ' the eight bytes go to the same fixed address and register as the case above.
                buffer.Add(0)
                buffer.Add(CType(TypeIn_combo0.SelectedItem.Value, Byte))
                buffer.Add(0)
                buffer.Add(CType(TypeIn_combo1.SelectedItem.Value, Byte))
                buffer.Add(0)
                buffer.Add(CType(TypeIn_combo2.SelectedItem.Value, Byte))
                buffer.Add(0)
                buffer.Add(CType(TypeIn_combo3.SelectedItem.Value, Byte))
                WriteRegisters(245, 30, buffer.ToArray)
            Case Else
                Exit Sub
        End Select
    End Sub
    ''' <summary>
    ''' Returns False and shows a message when the non-zero selections for models 17, 46, 49, 18, 50
    ''' or 44 are not all of one kind. Every other model returns True. A selection of 0 is skipped
    ''' and not counted in n_selezioniate. Any other value is counted, even if it belongs to no
    ''' category. Example: for model 17, selections 1, 1, 2, 0 give two 0–10V, one 4–20mA and n = 3,
    ''' so the check fails.
    ''' </summary>
    Private Function controlla_dispositivo(ByVal modello As Integer) As Boolean
        Dim type_0_10V As Byte = 0
        Dim type_4_20mA As Byte = 0
        Dim PT100 As Byte = 0
        Dim NTC10K As Byte = 0
        Dim n_selezioniate As Byte = 0
        Dim ritorno As Boolean
        'chek degli errori:

        If modello = 17 Or modello = 18 Or modello = 44 Or modello = 46 Or modello = 49 Or modello = 50 Then
            'CONTROLLO TIPOLOGIA SENSORE

            If modello = 17 Or modello = 46 Or modello = 49 Then
                ' Models 17, 46 and 49 read combos 0 to 3. Only 17 and 49 also read combos 4 to 7
                ' in the next loop.
                For i = 0 To 3
                    Dim selezionato As Int32 = CType(CType(Me.Controls.Find("TypeIn_combo" & i, True)(0), RadDropDownList).SelectedItem.Value, Int32)
                    Select Case selezionato
                        Case 0
                            Continue For
                        Case 1, 8, 9, 10, 11, 12, 13, 14, 15
                            type_0_10V += 1
                        Case 2
                            type_4_20mA += 1
                        Case 3, 4
                            PT100 += 1
                        ' Codes 5, 6 and 7 count toward n_selezioniate but toward no category, so
                        ' any selection of them makes the check fail.
                        Case 5 ' Contact Input
                        Case 6 ' PILA ad alcalina (non ancora implementato)
                        Case 7 ' contatore
                    End Select
                    n_selezioniate += 1
                Next
            End If
            If modello = 17 Or modello = 49 Then
                For i = 4 To 7
                    Dim selezionato As Int32 = CType(CType(Me.Controls.Find("TypeIn_combo" & i, True)(0), RadDropDownList).SelectedItem.Value, Int32)
                    Select Case selezionato
                        Case 0
                            Continue For
                        Case 1, 8, 9, 10, 11, 12, 13, 14, 15
                            type_0_10V += 1
                        Case 2
                            type_4_20mA += 1
                        Case 3, 4
                            PT100 += 1
                        Case 5 ' Contact Input
                        Case 6 ' PILA ad alcalina (non ancora implementato)
                        Case 7 ' contatore
                    End Select
                    n_selezioniate += 1
                Next
            End If
            If modello = 18 Or modello = 50 Then
                For i = 0 To 7
                    ' Models 18 and 50 read all eight combos with their own code mapping. Codes 3
                    ' and 4 are counted but belong to no category.
                    Dim selezionato As Int32 = CType(CType(Me.Controls.Find("TypeIn_combo" & i, True)(0), RadDropDownList).SelectedItem.Value, Int32)
                    Select Case selezionato
                        Case 0
                            Continue For
                        Case 1, 5, 6 'HR AI V mA TC
                            type_0_10V += 1
                        Case 2, 7, 8
                            type_4_20mA += 1
                        Case 3
                        Case 4
                    End Select

                    n_selezioniate += 1
                Next
            End If
            If modello = 44 Then
                For i = 0 To 3
                    Dim selezionato As Int32 = CType(CType(Me.Controls.Find("TypeIn_combo" & i, True)(0), RadDropDownList).SelectedItem.Value, Int32)
                    Select Case selezionato
                        Case 0
                            Continue For
                        Case 1, 3, 5, 6
                            type_0_10V += 1
                        Case 2, 4, 7, 8
                            type_4_20mA += 1
                    End Select
                    n_selezioniate += 1
                Next
            End If
        End If
        ' In VB And binds tighter than Or, so this reads as three alternatives: all 0–10V, all
        ' 4–20mA, or all PT100. With every selection 0, n is 0 and the first alternative holds.
        If (modello = 17 Or modello = 46 Or modello = 49) AndAlso Not (type_0_10V = n_selezioniate And type_4_20mA = 0 And PT100 = 0 Or type_0_10V = 0 And type_4_20mA = n_selezioniate And PT100 = 0 Or type_0_10V = 0 And type_4_20mA = 0 And PT100 = n_selezioniate) Then 'Analog IO o AO
            If modello = 17 Then
                MsgBox(GetResource("855"), MsgBoxStyle.Exclamation)
            Else
                MsgBox(GetResource("856"), MsgBoxStyle.Exclamation)
            End If

            ritorno = False

        ElseIf (modello = 18 Or modello = 50) AndAlso Not (type_0_10V = n_selezioniate And type_4_20mA = 0 Or type_0_10V = 0 And type_4_20mA = n_selezioniate) Then ' Analog 4i4o

            MsgBox(GetResource("857"), MsgBoxStyle.Exclamation)
            ritorno = False

        ElseIf modello = 44 AndAlso Not (type_0_10V = n_selezioniate And type_4_20mA = 0 Or type_0_10V = 0 And type_4_20mA = n_selezioniate) Then 'analog 2i2o

            MsgBox(GetResource("858"), MsgBoxStyle.Exclamation)
            ritorno = False

        Else
            ritorno = True
        End If
        Return ritorno
    End Function
    Private Sub ScaleEdit_btn_Click(sender As Object, e As EventArgs) Handles ScaleEdit_btn.Click

    End Sub

    ''' <summary>
    ''' singleupdate and threadUpdate are the state shared with stop_btn and FormClosing. Start and
    ''' Update stay disabled until stop_btn enables them again.
    ''' </summary>
    Private Sub start_btn_Click(sender As Object, e As EventArgs) Handles start_btn.Click
        singleupdate = True
        btn_led.BackColor = Color.Orange
        threadUpdate = New Thread(AddressOf updatecontinuo)
        start_btn.Enabled = False
        update_btn.Enabled = False
        threadUpdate.Start()
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and loops while singleupdate is True, pausing between passes for
    ''' the number of milliseconds read from LoopSpeed_txt.
    ''' </summary>
    Private Sub updatecontinuo()

        Try
            Do While singleupdate

                ' Invoke runs UpdateCampi2 on the UI thread and blocks until it finishes, so polls
                ' never overlap. The LED and the loop speed are read and set there too.
                Me.Invoke(New MethodInvoker(AddressOf UpdateCampi2))
                Dim loopSpeed As String = ""
                ' This delegate also runs on the UI thread. It swaps the LED between orange and
                ' green on each pass as a heartbeat, and it reads the loop speed, because controls
                ' must be touched on the UI thread.
                Me.Invoke(New MethodInvoker(Sub()
                                                If btn_led.BackColor = Color.Orange Then
                                                    btn_led.BackColor = Color.LawnGreen
                                                ElseIf btn_led.BackColor = Color.LawnGreen Then
                                                    btn_led.BackColor = Color.Orange
                                                End If
                                                loopSpeed = LoopSpeed_txt.Text
                                            End Sub))
                If loopSpeed <> "" Then
                    ' ToInt16 throws for text that is not numeric or is over 32767. The general
                    ' Catch below then turns the LED red and the loop ends. singleupdate stays
                    ' True, so Stop still re-enables the buttons. Sleep(0) only gives up the rest
                    ' of the time slice.
                    Thread.Sleep(System.Convert.ToInt16(loopSpeed))
                Else
                    Thread.Sleep(0)
                End If

            Loop
        Catch ex As ThreadAbortException
            ' Stop and closing end the loop this way; Stop turns the LED red itself.
        Catch ex As Exception
            Me.Invoke(New MethodInvoker(Sub() btn_led.BackColor = Color.Red))
        End Try

    End Sub

    ''' <summary>
    ''' Acts only while polling is active. Abort raises ThreadAbortException inside updatecontinuo,
    ''' which that method catches quietly.
    ''' </summary>
    Private Sub stop_btn_Click(sender As Object, e As EventArgs) Handles stop_btn.Click
        If singleupdate = True Then
            singleupdate = False
            If threadUpdate IsNot Nothing Then
                threadUpdate.Abort()
            End If
            btn_led.BackColor = Color.Red
            start_btn.Enabled = True
            update_btn.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Ends the polling thread in the same way as Stop, but does not update any controls because
    ''' the form is closing.
    ''' </summary>
    Private Sub FormConfig_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If singleupdate = True Then
            singleupdate = False
            If threadUpdate IsNot Nothing Then
                threadUpdate.Abort()
            End If
        End If

    End Sub
    Private Sub eth0_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Gateway_txt1.KeyPress, Gateway_txt2.KeyPress, Gateway_txt3.KeyPress, Gateway_txt4.KeyPress, IPAddress_txt1.KeyPress, IPAddress_txt2.KeyPress, IPAddress_txt3.KeyPress, IPAddress_txt4.KeyPress, SubnetMask_txt1.KeyPress, SubnetMask_txt2.KeyPress, SubnetMask_txt3.KeyPress, SubnetMask_txt4.KeyPress, DNS1_txt1.KeyPress, DNS1_txt2.KeyPress, DNS1_txt3.KeyPress, DNS1_txt4.KeyPress, DNS2_txt1.KeyPress, DNS2_txt2.KeyPress, DNS2_txt3.KeyPress, DNS2_txt4.KeyPress
        ' A single handler serves all twenty octet boxes, and each event creates its own
        ' Validazione instance.
        Dim val As New Validazione
        val.tb_KeyPress(sender, e)
    End Sub
    Private Sub eth0_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Gateway_txt4.Validating, Gateway_txt3.Validating, Gateway_txt2.Validating, Gateway_txt1.Validating, IPAddress_txt4.Validating, IPAddress_txt3.Validating, IPAddress_txt2.Validating, IPAddress_txt1.Validating, SubnetMask_txt4.Validating, SubnetMask_txt3.Validating, SubnetMask_txt2.Validating, SubnetMask_txt1.Validating, DNS1_txt4.Validating, DNS1_txt3.Validating, DNS1_txt2.Validating, DNS1_txt1.Validating, DNS2_txt4.Validating, DNS2_txt3.Validating, DNS2_txt2.Validating, DNS2_txt1.Validating
        Dim val As New Validazione
        val.tb_Validating(sender, e)
    End Sub
End Class
