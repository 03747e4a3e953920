Imports System.IO

''' <summary>The Modbus terminal against the device stand-in, Options and the log.</summary>
<Collection("device")>
Public Class TerminalAndOptionsTests

    Private ReadOnly device As DeviceFixture

    Public Sub New(device As DeviceFixture)
        Me.device = device
    End Sub

    ''' <summary>
    ''' Starts from fresh data, connects over TCP to the fixture's port with timeout "2000" and
    ''' address "1", and requires "Connected" before it opens a terminal for address "1".
    ''' </summary>
    Private Function OpenTerminal() As frmModbusTerminal
        TestEnv.FreshData()
        Generic.language = "english"
        Assert.Equal("Connected", Generic.Connect(Miralor.Device.ConnectionType.SocketTcp, "127.0.0.1", device.Port.ToString(), "2000", "", "", "1"))
        Dim t As New frmModbusTerminal("1")
        t.Show()
        Return t
    End Function

    <Fact>
    Public Sub TerminalWritesTwoRegistersWithFunction16AndReadsThemBackWithFunction3()
        Ui.Run(Sub()
                   Dim t = OpenTerminal()
                   ' Index 8 selects function 16: the footer's second byte, 10 hex, is 16.
                   t.ComboBox_Function.SelectedIndex = 8
                   t.TextBox_start.Text = "400"
                   t.TextBox_number.Text = "2"
                   ' A byte count of 4 covers 2 registers of 2 bytes each.
                   t.TextBox_CNT.Text = "4"
                   ' The bytes 00 07 and 01 02 form the registers 7 and 258.
                   t.TextBox_Data7.Text = "0" : t.TextBox_Data8.Text = "7" : t.TextBox_Data9.Text = "1" : t.TextBox_Data10.Text = "2"
                   t.Button_Send.PerformClick()
                   ' The Modbus reply reads: address 01, function 10 hex (16), start 01 90 hex
                   ' (400), quantity 00 02.
                   Assert.Equal("01 10 01 90 00 02 ", t.TextBox_Footer.Text)
                   ' Reading the registers back outside the terminal shows the write reached the
                   ' device.
                   Assert.Equal(New Byte() {0, 7, 1, 2}, Generic.ReadRegister("1", 400, 2).ToArray())

                   ' Index 3 selects function 3, and the same start and count are reused for the
                   ' read.
                   t.ComboBox_Function.SelectedIndex = 3
                   t.btn_set.PerformClick()
                   t.btn_set_same.PerformClick()
                   t.Button_Send.PerformClick()
                   ' Reply: address 01, function 03, byte count 04, then 00 07 (7) and 01 02 (1 ×
                   ' 256 + 2 = 258).
                   Assert.Equal("01 03 04 00 07 01 02 ", t.TextBox_Footer.Text)
                   Assert.Equal("7", t.Txt_data_0.Text)
                   Assert.Equal("258", t.Txt_data_1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub AnEmptyNumberOfPointsIsRefused()
        Ui.Run(Sub()
                   Dim t = OpenTerminal()
                   t.ComboBox_Function.SelectedIndex = 3
                   t.TextBox_number.Text = ""
                   t.btn_set.PerformClick()
                   ' An empty count must bring up resource "465" and leave Send disabled.
                   Assert.Contains(Generic.GetResource("465"), String.Join(" ", Ui.Messages))
                   Assert.False(t.Button_Send.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub OptionsOkWritesSettingsXmlAndTheLogFolder()
        Ui.Run(Sub()
                   TestEnv.FreshData()
                   ' The folder ends with "/", matching how TestEnv stores its directory settings,
                   ' so it can be compared directly with DirectoryLogFiles.
                   Dim folder = Path.Combine(Path.GetTempPath(), "miralor-tests", Guid.NewGuid().ToString("N")) & "/"
                   Ui.WhenShown(Of frmSettings)(Sub(s)
                                                    ' Fresh data starts with log-to-file on and the
                                                    ' panel overlay off. The test flips both and sets a
                                                    ' new log folder.
                                                    Assert.True(s.cbLogToFile.Checked)
                                                    Assert.False(s.cbLogPanelOverlay.Checked)
                                                    s.cbLogToFile.Checked = False
                                                    s.cbLogPanelOverlay.Checked = True
                                                    s.tbLogPath.Text = folder
                                                    s.btnOk.PerformClick()
                                                End Sub)
                   ' OK must close the dialog with DialogResult.OK, and both options and the
                   ' folder must then read back as set.
                   Assert.Equal(Windows.Forms.DialogResult.OK, New frmSettings().ShowDialog())
                   Assert.False(Generic.f_letturaOpzioniBoolean("logtofile"))
                   Assert.True(Generic.f_letturaOpzioniBoolean("overlaplogpanel"))
                   Assert.Equal(folder, Global.Miralor.My.MySettings.Default.DirectoryLogFiles)
               End Sub)
    End Sub

    <Fact>
    Public Sub WritelogWithLogToFileAppendsToTodaysFileAndThePanel()
        Ui.Run(Sub()
                   TestEnv.FreshData()
                   ' Generic.LogToFile is cleared before writing. The fresh options have logtofile
                   ' on, as the Options test's first assertion shows.
                   Generic.LogToFile = Nothing
                   Generic.writelog("Compiled")
                   Generic.writelog("ReadRegister failed")
                   ' Today's file is named "log" plus the year, month and day as eight digits,
                   ' plus ".txt", in the log folder.
                   Dim file = Path.Combine(Global.Miralor.My.MySettings.Default.DirectoryLogFiles, "log" & Date.Now.ToString("yyyyMMdd") & ".txt")
                   Dim lines = IO.File.ReadAllLines(file)
                   Assert.Equal(2, lines.Length)
                   ' Each line is a prefix, a colon, then the message. Exactly two lines mean the
                   ' file started empty.
                   Assert.EndsWith(":ReadRegister failed", lines(1))
                   ' Both messages reach the file, yet the panel check expects its last node to
                   ' hold the first message.
                   Dim panel = Global.Miralor.My.MyProject.Forms.frmDiagram.radtreeview_log.Nodes
                   Assert.Equal("Compiled", panel(panel.Count - 1).Text)
               End Sub)
    End Sub

End Class
