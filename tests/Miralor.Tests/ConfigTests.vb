Imports System.Windows.Forms

''' <summary>The Config window against the device stand-in, as the ribbon opens it.</summary>
<Collection("device")>
Public Class ConfigTests

    ''' <summary>
    ''' The DeviceFixture that xUnit injects from the "device" collection. Every class in that
    ''' collection shares this one instance, and their tests do not run in parallel. That matters
    ''' because the connection lives in Generic's shared fields, such as isConnected and TcpClient.
    ''' </summary>
    Private ReadOnly device As DeviceFixture

    Public Sub New(device As DeviceFixture)
        Me.device = device
    End Sub

    ''' <summary>
    ''' Builds the state the ribbon expects before Config opens: fresh data files, the main window
    ''' offline, a TCP connection to the fixture at address 1, and the controller entry for the same
    ''' host and port. ClickMenu takes its command from the sender's Tag, so a bare Button tagged
    ''' "Config" acts as the ribbon button. The pump lets the window appear before it is returned.
    ''' </summary>
    Private Function OpenConfig() As frmConfig
        TestEnv.FreshData()
        Dim main = Ui.StartOffline()
        Assert.Equal("Connected", Generic.Connect(Miralor.Device.ConnectionType.SocketTcp, "127.0.0.1", device.Port.ToString(), "2000", "", "", "1"))
        Generic.XMLController("127.0.0.1", device.Port.ToString(), "2000", 1, "9BA8", "TCP")
        main.ClickMenu(New Button With {.Tag = "Config"}, EventArgs.Empty)
        Ui.Pump()
        Return main.frmConfig
    End Function

    <Fact>
    Public Sub TheWindowShowsWhatTheDeviceHolds()
        Ui.Run(Sub()
                   ' Written before the window opens so that its first read shows this value,
                   ' which appears below as item 8 of the Type selector.
                   Generic.WriteRegister("1", 9, &H500)
                   Dim f = OpenConfig()
                   Assert.True(f.Visible)
                   Assert.Equal(8, f.Type_txt.SelectedIndex)
                   Assert.Equal("1", f.AddressProg_txt.Text)
                   Assert.Equal("9BA8", f.IDmod_txt.Text)
                   Assert.Equal("MIRALOR", f.NetBiosName_txt.Text)
                   Assert.Equal({"127", "0", "0", "1"}, {f.IPAddress_txt1.Text, f.IPAddress_txt2.Text, f.IPAddress_txt3.Text, f.IPAddress_txt4.Text})
                   Assert.Equal({"1", "0", "1"}, {f.Status_btn0.Text, f.Status_btn1.Text, f.Status_btn2.Text})

                   ' Continuous refresh touches the controls only on their own thread.
                   Control.CheckForIllegalCrossThreadCalls = True
                   Try
                       f.LoopSpeed_txt.Text = "10"
                       f.start_btn.PerformClick()
                       Ui.Pump(1000)
                       ' After a second at loop speed 10, the LED shows either of the two running
                       ' colours, depending on when the last refresh landed.
                       Assert.Contains(f.btn_led.BackColor, {Drawing.Color.Orange, Drawing.Color.LawnGreen})
                       f.stop_btn.PerformClick()
                       Ui.Pump()
                       Assert.Equal(Drawing.Color.Red, f.btn_led.BackColor)
                   Finally
                       ' The flag is process-wide, so it is put back even when an assertion fails.
                       Control.CheckForIllegalCrossThreadCalls = False
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub WriteButtonsPutTheirValuesInTheDevice()
        Ui.Run(Sub()
                   Dim f = OpenConfig()
                   f.Nomemod_txt.Text = "AB12"
                   f.Modulo_btn.PerformClick()
                   ' Each register holds two characters, with the first in the low byte: "AB12"
                   ' reads back as register 3 = 'B','A' and register 4 = '2','1', each register
                   ' high byte first.
                   Assert.Equal(New Byte() {&H42, &H41, &H32, &H31}, Generic.ReadRegister("1", 3, 2).ToArray())

                   Dim quando As New Date(2024, 3, 15, 13, 45, 30)
                   f.Data.Value = quando
                   f.Ora.Value = quando
                   f.RTCC_btn.PerformClick()
                   ' The clock is stored one BCD field per byte after a leading zero: seconds
                   ' &H30, minutes &H45, hour &H13, weekday 6 for this Friday, day &H15, month
                   ' &H3, year &H24.
                   Assert.Equal(New Byte() {0, &H30, &H45, &H13, &H6, &H15, &H3, &H24}, Generic.ReadRegister("1", 22, 4).ToArray())

                   ' Both fields are blanked first, so the assertions prove that Update refills
                   ' them from the device rather than keeping the typed values.
                   f.Nomemod_txt.Text = ""
                   f.Ora.Value = New Date(2000, 1, 1)
                   f.update_btn.PerformClick()
                   Assert.Equal("AB12", f.Nomemod_txt.Text)
                   Assert.Equal(quando, f.Ora.Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheScanMasterFindsTheDeviceAddresses()
        Ui.Run(Sub()
                   Dim f = OpenConfig()
                   f.RadPageView1.SelectedPage = f.Comm_page
                   f.btn_scan.PerformClick()
                   Dim s = Global.Miralor.My.MyProject.Forms.frmScanMaster
                   Assert.True(s.Visible)
                   s.txt_first_add.Text = "0"
                   s.txt_last_add.Text = "255"
                   s.txt_start_reg.Text = "0"
                   s.txt_num_reg.Text = "1"
                   s.btn_scan.PerformClick()
                   ' The log is split on both line-break characters with empty entries dropped, so
                   ' the comparison holds whatever newline the log writes.
                   Dim lines = s.txt_result.Text.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                   Assert.Equal({"Searching...", "--> Master at address 1", "--> Slave found at address 245", "--> Slave found at address 255"}, lines)
                   Assert.True(s.btn_scan.Enabled)

                   ' A peer that closes the connection answers nothing, so no slave is found and
                   ' the scan goes on to the end.
                   Dim peer As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
                   peer.Start()
                   ' Replacing the shared client sends the next scan to this peer instead of the
                   ' fixture.
                   Generic.TcpClient = New Net.Sockets.TcpClient("127.0.0.1", CType(peer.LocalEndpoint, Net.IPEndPoint).Port)
                   peer.AcceptTcpClient().Close()
                   peer.Stop()
                   s.txt_result.Clear()
                   s.txt_first_add.Text = "7"
                   s.txt_last_add.Text = "9"
                   s.btn_scan.PerformClick()
                   Assert.Equal({"Searching...", " 0"}, s.txt_result.Text.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheAddressFieldTakesLatinDigitsUpTo255AndTypesOverASelection()
        Ui.Run(Sub()
                   Dim f = OpenConfig()
                   f.Address_txt.Text = "256"
                   ' ValidateChildren returns False when a field's validation cancels, here for
                   ' 256, one over the highest address.
                   Assert.False(f.ValidateChildren())
                   Assert.Equal(Drawing.Color.LightPink, f.Address_txt.BackColor)
                   f.Address_txt.Text = "255"
                   Assert.True(f.ValidateChildren())
                   ' Digits of another script (Arabic-Indic 2 and 5) pass the keys but are refused as an address.
                   f.Address_txt.Text = ChrW(&H662) & ChrW(&H665)
                   Assert.False(f.ValidateChildren())
                   ' A digit typed over the selected full address replaces it.
                   f.Address_txt.Text = "255"
                   f.Address_txt.SelectAll()
                   Dim key As New KeyPressEventArgs("7"c)
                   ' OnKeyPress is protected, so reflection feeds the key in as typing would.
                   ' Handled staying False means the key is accepted.
                   GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.Address_txt, {key})
                   Assert.False(key.Handled)
               End Sub)
    End Sub

End Class
