Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' What the model shown in Type_txt has, set by MostraModello: modelloMostrato is the index it
    ''' was set for; controllore marks the models with port 0 at register 18, port 1, Ethernet and
    ''' the IP table, moduloA those with port 0 at registers 5 and 7; the counts are the channels
    ''' (rows) of each page.
    ''' </summary>
    Private modelloMostrato As Integer = -2
    Private controllore, moduloA, tipiUscita As Boolean
    Private nAnIn, nAnOut, nDigIn, nDigOut As Integer

    Private Sub Type_txt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Type_txt.SelectedIndexChanged
        MostraModello()
    End Sub

    ''' <summary>
    ''' Shows the pages, groups and rows of the selected model: the ones its write handlers send
    ''' (the case lists of frmConfig.5/6/7/8.vb). Also fills the type lists of the analog
    ''' channels with the device codes those handlers read from SelectedItem.Value.
    ''' </summary>
    Private Sub MostraModello()
        Dim t As Integer = Type_txt.SelectedIndex
        modelloMostrato = t
        controllore = (t >= 0 And t <= 9) Or t = 26 Or t = 27 Or t >= 55
        moduloA = (t >= 10 And t <= 25) Or (t >= 41 And t <= 54)
        Select Case t
            Case 6 To 9, 55 To 57 : nAnIn = 2
            Case 10 To 16, 27 : nAnIn = 1
            Case 17, 18, 45, 47 To 50, 32, 34 To 37 : nAnIn = 8
            Case 31, 33, 44, 46 : nAnIn = 4
            Case Else : nAnIn = 0
        End Select
        Select Case t
            Case 6 To 9, 55 To 57, 19, 38 : nAnOut = 2
            Case 20, 39, 51, 52 : nAnOut = 4
            Case 21, 40 : nAnOut = 8
            Case Else : nAnOut = 0
        End Select
        Select Case t
            Case 53 : nDigOut = 16
            Case 0 To 9, 22, 24, 25, 28, 30, 41 To 43, 55 To 57 : nDigOut = 8
            Case Else : nDigOut = 0
        End Select
        Select Case t
            Case 1, 3, 5 To 9, 22, 55 To 57 : nDigIn = 4
            Case 25, 28 To 30, 41, 43 : nDigIn = 8
            Case 24, 42 : nDigIn = 16
            Case Else : nDigIn = 0
        End Select

        Dim pagine As New List(Of RadPageViewPage) From {System_page}
        If controllore Then pagine.Add(Ethernet_page)
        If controllore Or moduloA Then pagine.Add(Comm_page)
        If nAnIn > 0 Then pagine.Add(AnalogIn_page)
        If nAnOut > 0 Then pagine.Add(AnalogOut_page)
        If nDigIn > 0 Then pagine.Add(DigitalIn_page)
        If nDigOut > 0 Then pagine.Add(DigitalOut_page)
        If controllore Then pagine.Add(TableIP_page)
        RadPageView1.Pages.Clear()
        For Each p As RadPageViewPage In pagine
            RadPageView1.Pages.Add(p)
        Next

        RTCC_group.Visible = t >= 2 And t <= 8
        Display_group.Visible = t = 26 Or t = 27
        Alarm_check.Visible = t = 25 Or t = 43 Or t = 53
        Alarm1_check.Visible = t = 53
        Port1_group.Visible = controllore
        ' Port0_btn adds the stop bit only while this combo is visible.
        Stopbit0_combo.Visible = controllore Or t >= 41
        Label35.Visible = controllore Or t >= 41
        DigitalOutput_group_2.Visible = nDigOut > 8

        ' TypeOut_btn sends the output types of these models only.
        Dim tipiOut As String() = Nothing
        Select Case t
            Case 19 To 21, 51, 52 : tipiOut = {"0-10V", "4-20mA"}
            Case 38 To 40 : tipiOut = {"PWM", "Impulse"}
        End Select
        tipiUscita = tipiOut IsNot Nothing
        TypeOut_btn.Visible = tipiUscita
        For n As Integer = 0 To 15
            If n < 8 Then
                Mostra(n < nAnIn, n, "In_lbl", "TypeIn_combo", "En_check", "Value_txt", "Br_check", "Sync_txt")
                Mostra(n < nAnOut, n, "Out_panel")
                Mostra(n < nDigOut, n, "DigOut_group")
                Mostra(tipiUscita, n, "TypeOut_combo")
                Riempi(Campo("TypeIn_combo" & n), {"Off", "0-10V", "4-20mA", "PT100", "PT1000", "Contact", "Battery", "Counter"})
                Riempi(Campo("TypeOut_combo" & n), tipiOut)
            End If
            Mostra(n < nDigIn, n, "DigIn_group", "LatchIn_group", "Fall_LatchIn_group")
        Next
    End Sub

    Private Sub Mostra(visibile As Boolean, n As Integer, ParamArray nomi() As String)
        For Each nome As String In nomi
            Campo(nome & n).Visible = visibile
        Next
    End Sub

    ''' <summary>
    ''' Finds a control by Name in the pages, whether or not the model shows them (Controls.Find on
    ''' the form misses the pages taken out of RadPageView1).
    ''' </summary>
    Private Function Campo(nome As String) As Control
        For Each p As RadPageViewPage In {System_page, Ethernet_page, Comm_page, AnalogIn_page, AnalogOut_page, DigitalIn_page, DigitalOut_page, TableIP_page}
            Dim c As Control() = p.Controls.Find(nome, True)
            If c.Length > 0 Then Return c(0)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Item i has Value i, the code the write handlers send for it.
    ''' </summary>
    Private Sub Riempi(combo As RadDropDownList, testi As String())
        combo.Items.Clear()
        If testi Is Nothing Then Return
        For i As Integer = 0 To testi.Length - 1
            combo.Items.Add(New RadListDataItem With {.Text = testi(i), .Value = i})
        Next
        combo.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Selects the item whose Tag (the designer's port lists) or else Value is the code read.
    ''' </summary>
    Private Sub Seleziona(combo As RadDropDownList, codice As Integer)
        For i As Integer = 0 To combo.Items.Count - 1
            If Val(If(combo.Items(i).Tag, combo.Items(i).Value)) = codice Then combo.SelectedIndex = i
        Next
    End Sub

    ''' <summary>
    ''' Shows a digital output button as its Click handler leaves it: "1" on red, "0" plain.
    ''' </summary>
    Private Sub Accendi(nome As String, acceso As Boolean)
        Dim b As Control = Campo(nome)
        b.Text = If(acceso, "1", "0")
        b.BackColor = If(acceso, Color.Red, Control.DefaultBackColor)
    End Sub

    Private Function Parola(r As List(Of Byte), n As Integer) As Integer
        Return r(2 * n) * 256 + r(2 * n + 1)
    End Function

    Private Function Bcd(b As Byte) As Integer
        Return (b >> 4) * 10 + (b And 15)
    End Function

    ''' <summary>
    ''' Characters through the program's table, up to the first zero byte.
    ''' </summary>
    Private Function Testo(b As List(Of Byte), inizio As Integer, quanti As Integer) As String
        Dim s As String = ""
        For i As Integer = inizio To inizio + quanti - 1
            If b(i) = 0 Then Exit For
            s &= leggi_tabella_valori_ascii(b(i))
        Next
        Return s
    End Function

    ''' <summary>
    ''' Reads n coils from start with function 1; coil start is bit 0 of the result.
    ''' </summary>
    Private Function Bobine(ind As String, start As Integer, n As Integer) As Integer
        Dim b As Byte() = Transmit(New List(Of Byte) From {1, start \ 256, start Mod 256, 0, n}, ind)
        Dim v As Integer = 0
        If b IsNot Nothing Then
            For i As Integer = 0 To b.Length - 1
                v += CInt(b(i)) << (8 * i)
            Next
        End If
        Return v
    End Function

    ''' <summary>
    ''' Detaches (or attaches again) the check box handlers that write to the device, so that
    ''' setting the boxes from what was read writes nothing back.
    ''' </summary>
    Private Sub Scrittura(attiva As Boolean)
        For Each c As CheckBox In {En_check0, En_check1, En_check2, En_check3, En_check4, En_check5, En_check6, En_check7}
            If attiva Then AddHandler c.CheckedChanged, AddressOf En_check0_CheckedChanged Else RemoveHandler c.CheckedChanged, AddressOf En_check0_CheckedChanged
        Next
        For Each c As CheckBox In {EnWatchDog_check, WatchDog_check, PowerUp_check}
            If attiva Then AddHandler c.CheckedChanged, AddressOf EnWatchDog_check_CheckedChanged Else RemoveHandler c.CheckedChanged, AddressOf EnWatchDog_check_CheckedChanged
        Next
    End Sub

    ''' <summary>
    ''' Reads the device at Address_txt for the model in Type_txt and fills every field the write
    ''' handlers send, from the registers and EEPROM bytes they write. Registers 0-63 (one read)
    ''' hold all the registers of the device's own address that they use. Digital inputs and
    ''' latches have no write handler; they are read next to what ClearLatch_btn clears: coils
    ''' 0x80 (22: coil 0) inputs 0-3, +4 rise latches, +8 fall latches; registers 10, 11, 12 (24,
    ''' 42); register 14 inputs and 13 latches, rise low byte (25, 41, 43); registers 31, 32, 33
    ''' (28-30).
    ''' </summary>
    Public Sub UpdateCampi2()
        If modelloMostrato <> Type_txt.SelectedIndex Then MostraModello()
        Dim t As Integer = Type_txt.SelectedIndex
        Dim ind As String = Address_txt.Text
        Dim r As List(Of Byte) = ReadRegister(ind, 0, 64)
        If r Is Nothing Then Exit Sub
        Scrittura(False)
        Try
            'Prog: model id (registers 1-2), name (3-4, characters swapped in pairs), address (6)
            IDmod_txt.Text = Hex(r(2)) & Hex(r(3)) & Hex(r(4)) & Hex(r(5))
            Nomemod_txt.Text = Testo(New List(Of Byte) From {r(7), r(6), r(9), r(8)}, 0, 4)
            AddressProg_txt.Text = r(13)

            'Watchdog timeout and flags, as Timeout_btn writes them
            Dim flags As Integer
            Select Case t
                Case 10 To 21, 23, 44 To 52
                    Timeout_txt.Text = Parola(r, 8) : flags = Parola(r, 9)
                Case 24, 42
                    Timeout_txt.Text = Parola(r, 8) : flags = Parola(r, 9) >> 8
                Case Else
                    Timeout_txt.Text = Parola(r, 12) : flags = Parola(r, 10) >> 8
            End Select
            EnWatchDog_check.Checked = (flags And 1) <> 0
            WatchDog_check.Checked = (flags And 2) <> 0
            PowerUp_check.Checked = (flags And 4) <> 0
            Alarm_check.Checked = (flags And 8) <> 0
            Alarm1_check.Checked = (flags And 16) <> 0
            Fmtdata_txt.SelectedIndex = If((Parola(r, 10) And &H4000) <> 0, 1, 0)

            'Clock: registers 22-25, BCD 00 ss mm hh dow dd MM yy
            If t >= 2 And t <= 8 Then
                Try
                    Dim d As New Date(2000 + Bcd(r(51)), Bcd(r(50)), Bcd(r(49)), Bcd(r(47)), Bcd(r(46)), Bcd(r(45)))
                    Data.Value = d
                    Ora.Value = d
                Catch ex As ArgumentOutOfRangeException
                End Try
            End If

            'Display: register 11, brightness low byte, contrast plus the POS bit high byte
            If t = 26 Or t = 27 Then
                BarLuminosita.Value = Math.Min(r(23), 15)
                BarContrasto.Value = Math.Max(0, Math.Min(r(22) - If(POS_btn.IsChecked, 1, 0), 15))
            End If

            'Ports: controllers 0 at register 18 (config, delay) and 1 at 5 and 7; modules 0 at 5 and 7
            If controllore Then
                Seleziona(BaudRate0_combo, r(36) And 7)
                Seleziona(Par0_combo, r(36) And &H60)
                Seleziona(Stopbit0_combo, r(36) And 8)
                Delay0_txt.Text = r(37)
                Seleziona(BaudRate1_combo, r(11) And 7)
                Seleziona(Par1_combo, r(11) And &H60)
                Seleziona(Stopbit1_combo, r(11) And 8)
                Timeout1_txt.Text = Parola(r, 7)
            ElseIf moduloA Then
                Dim cfg As Integer = (Parola(r, 5) - &H48) And &HFF
                BaudRate0_combo.SelectedIndex = cfg And 7
                Par0_combo.SelectedIndex = (cfg >> 4) And 3
                Stopbit0_combo.SelectedIndex = cfg >> 7
                Delay0_txt.Text = Parola(r, 7)
            End If

            'Ethernet: EEPROM 128-147 addresses, 156-171 name, 172 DHCP, 185-188 socket timeout
            If controllore Then
                Dim e As List(Of Byte) = readEprom(ind, 128, 61)
                If e IsNot Nothing Then
                    Dim nomi As String() = {"IPAddress_txt", "SubnetMask_txt", "Gateway_txt", "DNS1_txt", "DNS2_txt"}
                    For i As Integer = 0 To 19
                        Campo(nomi(i \ 4) & (i Mod 4 + 1)).Text = e(i)
                    Next
                    NetBiosName_txt.Text = Testo(e, 28, 16)
                    DHCP_check.Checked = e(44) = 1
                    SocketTimeout_txt.Text = Testo(e, 57, 4)
                End If
                'IP table: EEPROM &H4000, 30 bytes a row
                For n As Integer = 0 To 7
                    Dim l As List(Of Byte) = readEprom(ind, &H4000 + 30 * n, 30)
                    If l Is Nothing Then Exit For
                    Campo("NodeIDtab" & n).Text = l(0)
                    Campo("IPaddresstab" & n).Text = Testo(l, 1, 25)
                    Campo("Porttab" & n).Text = l(26) + l(27) * 256
                    Campo("AddressDevicetab" & n).Text = l(28)
                Next
            End If

            'Analog in: types as AnalogIn_btn writes them, enables in register 11
            Dim tipi(7) As Integer
            Select Case t
                Case 9
                    Dim s As List(Of Byte) = ReadRegister(ind, 1216, 1)
                    If s IsNot Nothing Then tipi(1) = s(0) : tipi(0) = s(1)
                Case 17, 18, 44 To 50
                    For i As Integer = 0 To 7
                        tipi(i) = (r(20 + ((i \ 2) Xor 1)) >> (4 * (i Mod 2))) And 15
                    Next
                Case 10 To 16
                    tipi(0) = Parola(r, 10)
                Case 6 To 8, 27, 55 To 57
                    tipi(1) = r(68) : tipi(0) = r(69)
                Case 31 To 37
                    Dim s As List(Of Byte) = ReadRegister(245, 30, 4)
                    For i As Integer = 0 To nAnIn - 1
                        If s IsNot Nothing Then tipi(i) = If(nAnIn = 8, s(i Xor 1), s(2 * i + 1))
                    Next
            End Select
            For i As Integer = 0 To nAnIn - 1
                Seleziona(Campo("TypeIn_combo" & i), tipi(i))
                Dim acceso As Boolean = (Parola(r, 11) >> i And 1) = 1
                CType(Campo("En_check" & i), CheckBox).Checked = acceso
                Campo("Value_txt" & i).Enabled = acceso
                Campo("Br_check" & i).Enabled = acceso
                Campo("Sync_txt" & i).Enabled = acceso
            Next

            'Analog out: types (TypeOut_btn), values (Output_btn), safe and power-up values (SetAll_btn)
            Dim sp As List(Of Byte) = Nothing
            Select Case t
                Case 9 : sp = readEprom(ind, 28, 8)
                Case 6 To 8, 55 To 57 : sp = readEprom(ind, 7550, 8)
                Case 38 To 40 : sp = ReadRegister(245, 30, nAnOut \ 2)
            End Select
            For i As Integer = 0 To nAnOut - 1
                If tipiUscita Then
                    If t < 38 Or t > 40 Then
                        tipi(i) = Parola(r, 13) >> i And 1
                    ElseIf sp IsNot Nothing Then
                        tipi(i) = sp(i Xor 1)
                    End If
                    Seleziona(Campo("TypeOut_combo" & i), tipi(i))
                End If
            Next
            For i As Integer = 0 To nAnOut - 1
                Dim uscita As Integer = 0, sicuro As Integer = 0, accensione As Integer = 0
                Select Case t
                    Case 6 To 9, 55 To 57
                        uscita = Parola(r, 32 + i)
                        If sp IsNot Nothing Then
                            accensione = If(t = 9, sp(2 * i) + sp(2 * i + 1) * 256, Parola(sp, i))
                            sicuro = If(t = 9, sp(4 + 2 * i) + sp(5 + 2 * i) * 256, Parola(sp, 2 + i))
                        End If
                    Case 19 To 21
                        uscita = Parola(r, 14 + i) : sicuro = Parola(r, 22 + i)
                    Case 38 To 40
                        uscita = Parola(r, 40 + i) : sicuro = Parola(r, 56 + i) : accensione = Parola(r, 48 + i)
                    Case 51, 52
                        uscita = Parola(r, 14 + i) : sicuro = Parola(r, 38 + 8 * tipi(i) + i) : accensione = Parola(r, 22 + 8 * tipi(i) + i)
                End Select
                Campo("Output_txt" & i).Text = uscita
                Campo("SafeValue_txt" & i).Text = sicuro
                Campo("PowerUp_txt" & i).Text = accensione
            Next

            'Digital in and latches
            Dim ingressi, salita, discesa As Integer
            Select Case t
                Case 1, 3, 5 To 9, 22, 55 To 57
                    Dim c As Integer = Bobine(ind, If(t = 22, 0, &H80), 12)
                    ingressi = c And 15 : salita = c >> 4 And 15 : discesa = c >> 8
                Case 24, 42
                    ingressi = Parola(r, 10) : salita = Parola(r, 11) : discesa = Parola(r, 12)
                Case 25, 41, 43
                    ingressi = Parola(r, 14) : salita = r(27) : discesa = r(26)
                Case 28 To 30
                    ingressi = Parola(r, 31) : salita = Parola(r, 32) : discesa = Parola(r, 33)
            End Select
            For i As Integer = 0 To nDigIn - 1
                CType(Campo("DigIn" & i), RadRadioButton).IsChecked = (ingressi >> i And 1) = 1
                CType(Campo("Latch" & i), RadRadioButton).IsChecked = (salita >> i And 1) = 1
                CType(Campo("Fall_Latch" & i), RadRadioButton).IsChecked = (discesa >> i And 1) = 1
            Next

            'Digital out: status as Status_btn writes it, power-up and safe as PwrUp_btn and Safe_btn
            Dim stato, pwrup, safe As Integer
            Select Case t
                Case 1, 3, 5 To 9, 55 To 57 : stato = r(18)
                Case 28, 30 : stato = r(61)
                Case 53 : stato = Parola(r, 9)
                Case Else : If nDigOut > 0 Then stato = Bobine(ind, 16, 8)
            End Select
            If t = 53 Then
                pwrup = Parola(r, 13) : safe = Parola(r, 11)
            Else
                pwrup = r(22) : safe = r(23)
            End If
            For i As Integer = 0 To nDigOut - 1
                Accendi("Status_btn" & i, (stato >> i And 1) = 1)
                Accendi("PwrUp_btn" & i, (pwrup >> i And 1) = 1)
                Accendi("Safe_btn" & i, (safe >> i And 1) = 1)
            Next
        Finally
            Scrittura(True)
        End Try
    End Sub
End Class
