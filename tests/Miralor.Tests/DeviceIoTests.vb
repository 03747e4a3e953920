''' <summary>Generic's Modbus I/O against the device stand-in over TCP, and the CRC routines.</summary>
<Collection("device")>
Public Class DeviceIoTests

    Private ReadOnly device As DeviceFixture

    Public Sub New(device As DeviceFixture)
        Me.device = device
    End Sub

    ''' <summary>
    ''' Starts from fresh data files and returns Connect's status text, such as "Connected" or
    ''' "Socket Timeout".
    ''' </summary>
    Private Function Connect(port As Integer) As String
        TestEnv.FreshData()
        Return Generic.Connect(Miralor.Device.ConnectionType.SocketTcp, "127.0.0.1", port.ToString(), "2000", "", "", "1")
    End Function

    <Fact>
    Public Sub RegistersAndEepromWrittenAreReadBack()
        Ui.Run(Sub()
                   Assert.Equal("Connected", Connect(device.Port))
                   Generic.WriteRegister("1", 300, 1000)
                   ' 1000 is &H03E8, read back high byte first as {3, 232}.
                   Assert.Equal(New Byte() {3, 232}, Generic.ReadRegister("1", 300, 1).ToArray())
                   Generic.WriteRegisters("1", 301, New Byte() {0, 7, 1, 2})
                   Assert.Equal(New Byte() {0, 7, 1, 2}, Generic.ReadRegister("1", 301, 2).ToArray())
                   Generic.WriteEprom("1", 200, New Byte() {9, 8, 7})
                   Assert.Equal(New Byte() {9, 8, 7}, Generic.readEprom("1", 200, 3).ToArray())
               End Sub)
    End Sub

    <Fact>
    Public Sub AnExceptionReplyGivesNothingAndKeepsTheConnection()
        Ui.Run(Sub()
                   Assert.Equal("Connected", Connect(device.Port))
                   ' This read of register 60000 fails: ReadRegister returns Nothing and sets
                   ' ErrorTransmitConfig, while isConnected stays True.
                   Assert.Null(Generic.ReadRegister("1", 60000, 1))
                   Assert.True(Generic.ErrorTransmitConfig)
                   Assert.True(Generic.isConnected)
               End Sub)
    End Sub

    <Fact>
    Public Sub NothingListeningIsASocketTimeout()
        ' Binding to port 0 makes the system pick a free port. Stopping the listener at once
        ' leaves that port with nothing listening, so Connect can only time out.
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        Ui.Run(Sub()
                   Assert.Equal("Socket Timeout", Connect(port))
                   Assert.False(Generic.isConnected)
               End Sub)
    End Sub

    <Fact>
    Public Sub CrcRoutinesGiveTheKnownValues()
        Dim framed = Compilatore.COMAppendCRC16(New Byte() {1, 3, 0, 0, 0, 1})
        ' The CRC is appended low byte first: calcola_crc gives &H0A84 for the same six bytes,
        ' which becomes &H84 then &HA.
        Assert.Equal(New Byte() {1, 3, 0, 0, 0, 1, &H84, &HA}, framed)
        Assert.True(Compilatore.COMCheckCRC16(framed))
        ' Changing one CRC byte must make the check fail.
        framed(7) = &HB
        Assert.False(Compilatore.COMCheckCRC16(framed))
        Assert.Equal(&HA84US, New Compilatore().calcola_crc({1, 3, 0, 0, 0, 1}, 6))
        ' The character tables are loaded before Crc8 is called; "123456789" is the usual CRC
        ' check string.
        Tabella_caratteri.carica_tabelle()
        Assert.Equal(CByte(&HA1), Compilatore.Crc8("123456789"))
    End Sub

End Class
