''' <summary>Run, Stop and Halt/Step from the ribbon against the device stand-in.</summary>
<Collection("device")>
Public Class DeviceControlTests

    ''' <summary>
    ''' The shared device fixture from the "device" collection, which StartConnected connects to.
    ''' </summary>
    Private ReadOnly device As DeviceFixture

    Public Sub New(device As DeviceFixture)
        Me.device = device
    End Sub

    ''' <summary>
    ''' Same setup as for the Config window, without opening any window: fresh data, main window
    ''' offline, connected over TCP at address 1, with its controller entry.
    ''' </summary>
    Private Function StartConnected() As frmDiagram
        TestEnv.FreshData()
        Dim main = Ui.StartOffline()
        Assert.Equal("Connected", Generic.Connect(Miralor.Device.ConnectionType.SocketTcp, "127.0.0.1", device.Port.ToString(), "2000", "", "", "1"))
        Generic.XMLController("127.0.0.1", device.Port.ToString(), "2000", 1, "9BA8", "TCP")
        Return main
    End Function

    ''' <summary>
    ''' ClickMenu dispatches on the sender's Tag, so a Button carrying the command name acts as the
    ''' ribbon button.
    ''' </summary>
    Private Sub Ribbon(main As frmDiagram, command As String)
        main.ClickMenu(New Button With {.Tag = command}, EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub RunStopAndStepSetTheDeviceState()
        Ui.Run(Sub()
                   Dim main = StartConnected()
                   Ribbon(main, "Run")
                   ' Each command leaves its own code in the low byte of register 0; ReadRegister
                   ' returns it high byte first.
                   Assert.Equal(New Byte() {0, &H5A}, Generic.ReadRegister("1", 0, 1).ToArray())
                   Ribbon(main, "Stop")
                   Assert.Equal(New Byte() {0, &H65}, Generic.ReadRegister("1", 0, 1).ToArray())
                   Ribbon(main, "Halt/Step")
                   Assert.Equal(New Byte() {0, &H66}, Generic.ReadRegister("1", 0, 1).ToArray())
               End Sub)
    End Sub

    <Fact>
    Public Sub CommandsWithoutAConnectionAreRefused()
        Ui.Run(Sub()
                   TestEnv.FreshData()
                   Dim main = Ui.StartOffline()
                   ' Forced off after start-up so that the refusal does not depend on whatever
                   ' connection an earlier test left in Generic.
                   Generic.isConnected = False
                   Ribbon(main, "Run")
                   ' The pump gives the refusal message time to be shown and captured in
                   ' Ui.Messages.
                   Ui.Pump(300)
                   Assert.Contains(Ui.Messages, Function(m) m.Contains(Generic.GetResource("810")))
               End Sub)
    End Sub

    <Fact>
    Public Sub DebugReleaseDisconnectAndReconnectFromTheRibbon()
        Ui.Run(Sub()
                   TestEnv.FreshData()
                   Dim main = Ui.StartOffline()
                   ' Queued before Search is clicked, because the search dialog opens during the
                   ' click. The handler types the fixture's address and confirms.
                   Ui.WhenShown(Of frmSearch)(Sub(s)
                                                  s.txt_IP.Text = "127.0.0.1"
                                                  s.txt_port.Text = device.Port.ToString()
                                                  s.radbutton_ok.PerformClick()
                                              End Sub)
                   Ribbon(main, "Search")
                   Assert.True(Generic.isConnected)
                   Ribbon(main, "Debug")
                   ' Debug and Release each store their own byte at EEPROM address 19: &H56 here,
                   ' &H55 after Release.
                   Assert.Equal(CByte(&H56), Generic.readEprom("1", 19, 1)(0))
                   Ribbon(main, "Disconnect")
                   Assert.False(Generic.isConnected)
                   Assert.Equal("Disconnected", main.statusbar_general.Items(1).Text)
                   Ribbon(main, "Connect")
                   Assert.True(Generic.isConnected)
                   ' After a disconnect and a new Connect, the status bar again reports the Debug
                   ' mode that was set before.
                   Assert.Equal("Debug", main.statusbar_general.Items(2).Text)
                   Ribbon(main, "Release")
                   Assert.Equal(CByte(&H55), Generic.readEprom("1", 19, 1)(0))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheWatchWindowReadsItsRegistersAndKeepsThemInWatchXml()
        Ui.Run(Sub()
                   Dim main = StartConnected()
                   Generic.WriteRegister("1", 12, 4321)
                   ' %R20-21 shown as a Long holding -2^31 (low word first), %R22-23 as a Float holding 0.
                   Generic.WriteRegisters("1", 20, {0, 0, &H80, 0, 0, 0, 0, 0})
                   ' The grid rows are bound to RegisterLine items, so setting the type on the
                   ' bound item decides how rows 20 and 22 are shown below.
                   CType(main.datagridview_register.Rows(20).DataBoundItem, RegisterLine).RegisterType = RegisterLine.RegisterAddressType.Long_
                   CType(main.datagridview_register.Rows(22).DataBoundItem, RegisterLine).RegisterType = RegisterLine.RegisterAddressType.Float
                   main.WatchButton.PerformClick()
                   ' Single fails if the Watch window is open twice or not at all.
                   Dim watch = Application.OpenForms.OfType(Of frmWatch)().Single()
                   For Each r In {12, 20, 22}
                       ' The register combo lists registers by number, so index r picks %R r, as
                       ' the saved addresses below confirm.
                       watch.ComboBox_SelectReg.SelectedIndex = r
                       watch.Button_AddReg.PerformClick()
                   Next
                   watch.StartRead_btn.PerformClick()
                   ' Reading runs for 1.5 s before it is stopped, which leaves time for the values
                   ' to reach column 1 of the grid.
                   Ui.Pump(1500)
                   watch.stop_btn.PerformClick()
                   Assert.Equal({"4321", "-2147483648", "0"}, {12, 20, 22}.Select(Function(r) CStr(main.datagridview_register.Rows(r).Cells(1).Value)))
                   watch.Close()
                   ' Read after the window has closed; the file lists the watched addresses in the
                   ' order they were added.
                   Dim saved = XDocument.Load(Global.Miralor.My.MySettings.Default.DirectoryXml & "Watch.xml")
                   Assert.Equal({"%R12", "%R20", "%R22"}, saved.Root.Elements().Select(Function(x) x.Element("Address").Value))
               End Sub)
    End Sub

End Class
