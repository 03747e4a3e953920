' Routes every ribbon and menu command of the diagram form through one handler that dispatches on
' the sender's Tag string. The handler covers document commands (open, new, close, save, print),
' device commands sent over the current connection (debug/release mode, run, halt, stop, download,
' connect, disconnect), and single-instance tool windows owned by this form. Device commands
' depend on the shared isConnected flag and on the address stored in controller.xml. The
' background threads threadRunTB and threadAnimate are shared with the rest of the form: most
' device commands abort threadRunTB before sending, and the out flag tells the animate loop when
' it should stop.
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports System.IO
Imports System.Net.Sockets
Imports System.Xml
Imports System.Threading
Imports Telerik.WinControls.UI.FilteringRowElement
Imports Telerik.WinControls.UI.Docking
Imports MindFusion.Diagramming.WinForms
Imports MindFusion.Diagramming
Imports MindFusion.Licensing
Imports Microsoft.Win32
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports System.IO.Ports
Imports MindFusion.Common
Imports System.Xml.Serialization

Partial Public Class frmDiagram
    Inherits System.Windows.Forms.Form


#Region "Click Event"

    Public Sub ClickMenu(sender As Object, e As System.EventArgs)
        ' When out is True and the animate thread is still alive, every command is ignored,
        ' including another Animate click, until that thread has ended.
        If out = True Then

            If Not threadAnimate Is Nothing Then

                If threadAnimate.IsAlive = True Then
                    Exit Sub
                End If

            End If
        End If
        ' Tag is read late-bound from the clicked element and compared as a string; a tag that
        ' matches no Case does nothing.
        Select Case sender.Tag
            Case "Open"
                OpenDiagram()
            Case "Close"
                'scollego prima la seriale
                If ConnectionType = ConnectionType.Seriale AndAlso Generic.SerialPort IsNot Nothing Then
                    Generic.SerialPort.Close()
                End If
                ' Unsaved changes are handled with a three-way prompt: Yes saves and aborts if
                ' SaveDiagram returns 0, Cancel aborts, and No falls through and discards the
                ' changes.
                If tabbeddiagramview_graph.Document.Dirty = True Then

                    Dim valore As String = MsgBox(Generic.GetResource("822"), MsgBoxStyle.YesNoCancel)
                    If valore = MsgBoxResult.Yes Then
                        If SaveDiagram() = 0 Then Exit Sub
                    ElseIf valore = MsgBoxResult.Cancel Then
                        Exit Sub

                    End If
                End If

                ' All pages are removed and the register usage table is emptied before a single
                ' fresh "main" page is added, so nothing from the old document survives. pathFile
                ' is cleared so the new document is not tied to the old file. LoadFrmDiagram then
                ' reruns the form's load logic.
                tabbeddiagramview_graph.Document.Pages().Clear()

                PulisciTabellaRegistriInUso()

                Dim PagePrincipale As New DiagramPage
                PagePrincipale.Title = "main"
                tabbeddiagramview_graph.Document.Pages().Add(PagePrincipale)
                pathFile = ""
                LoadFrmDiagram(Me, EventArgs.Empty)

            Case "Save"
                SaveDiagram()
            Case "New"

                If tabbeddiagramview_graph.Document.Dirty = True Then

                    Dim valore As String = MsgBox(Generic.GetResource("822"), MsgBoxStyle.YesNoCancel)

                    If valore = MsgBoxResult.Yes Then
                        If SaveDiagram() = 0 Then Exit Sub
                    ElseIf valore = MsgBoxResult.Cancel Then
                        Exit Sub
                    ElseIf valore = MsgBoxResult.No Then

                        ' Me.Text is used as a file path here. If it names an existing file, that
                        ' file is parsed as XML, and a parse or read failure resets the window
                        ' title.
                        Dim fileNameDocumento As String = Me.Text
                        Dim doc As New XmlDocument()
                        doc.XmlResolver = Nothing
                        Try
                            If File.Exists(fileNameDocumento) Then
                                doc.Load(fileNameDocumento)
                            End If
                        Catch ex As Exception
                            FileClose()
                            Me.Text = "MiraLor"
                        End Try

                    End If
                End If

                ' The new document is built in a fixed order: clear pages and registers, add
                ' "main", attach handlers to the diagram, load default.xml into it, then copy the
                ' page title into the diagram Tag. ClearData(True) and cont = 0 reset the form's
                ' per-document state afterwards.
                tabbeddiagramview_graph.Document.Pages().Clear()
                PulisciTabellaRegistriInUso()

                Dim PagePrincipale As New DiagramPage
                PagePrincipale.Title = "main"
                tabbeddiagramview_graph.Document.Pages().Add(PagePrincipale)
                Handler(tabbeddiagramview_graph.Diagram)
                pathFile = ""
                Dim fileName As String = My.Settings.DirectoryXml & "default.xml"
                tabbeddiagramview_graph.Diagram.LoadFromXml(fileName)
                CType(tabbeddiagramview_graph.CurrentPage(), Diagram).Tag = tabbeddiagramview_graph.CurrentPage.Title
                ClearData(True)
                cont = 0
            Case "Exit"
                Me.Close()
            Case "Option"
                optionsButton_click()
            Case "Debug"
                If isConnected = False Then
                    MessageBox.Show(Generic.GetResource("810"))
                    Exit Sub
                Else
                    ' The device address is the value attribute of the first Address element
                    ' anywhere in controller.xml. A missing element makes the cast yield Nothing,
                    ' and GetAttribute then throws.
                    Dim docDevice As New XmlDocument
                    docDevice.XmlResolver = Nothing
                    Dim doc As String = My.Settings.DirectoryXml & "controller.xml"
                    docDevice.Load(doc)
                    Dim address As String = CType(docDevice.SelectSingleNode("descendant::Address"), XmlElement).GetAttribute("value")
                    ' One byte is written at EEPROM location 19. Debug writes &H56 (86) and
                    ' Release writes &H55 (85), which are the values Connect reads back from the
                    ' same location as "86" and "85".
                    Dim data1(0) As Byte
                    data1(0) = &H56
                    Call WriteEprom(address, 19, data1)
                    Dim l As String = "Debug"
                    ' Status bar panel 2 shows the Debug/Release mode, while panel 3 shows the run
                    ' state, panel 1 the connection result and panel 0 the device description.
                    writeStatusBar(l, 2)


                End If
            Case "Release"
                If isConnected = False Then
                    MessageBox.Show(Generic.GetResource("810"))
                    Exit Sub
                Else
                    Dim docDevice As New XmlDocument
                    docDevice.XmlResolver = Nothing
                    Dim doc As String = My.Settings.DirectoryXml & "controller.xml"
                    docDevice.Load(doc)
                    Dim address As String = CType(docDevice.SelectSingleNode("descendant::Address"), XmlElement).GetAttribute("value")
                    Dim data1(0) As Byte
                    data1(0) = &H55
                    Call WriteEprom(address, 19, data1)
                    Dim l As String = "Release"
                    writeStatusBar(l, 2)
                    Dim r As String = "Run"
                    writeStatusBar(r, 3)


                End If
            Case "Run"


                ' A running RunTB thread is aborted before Run is sent, so the device is not
                ' driven by two run modes at once. Halt/Step, Animate, Download and Stop do the
                ' same.
                If Not threadRunTB Is Nothing Then

                    If threadRunTB.IsAlive = True Then
                        threadRunTB.Abort()
                    End If
                End If


                If isConnected = False Then
                    MessageBox.Show(Generic.GetResource("810"))
                    Exit Sub
                Else
                    Run()
                    Dim r As String = "Run"
                    writeStatusBar(r, 3)

                End If
            Case "RunTB"
                If isConnected = False Then
                    MessageBox.Show(Generic.GetResource("810"))
                    Exit Sub
                Else
                    ' Only one RunTB thread may run at a time. A second click while it is alive is
                    ' ignored, and shadow markers are cleared before a new run starts.
                    If threadRunTB Is Nothing OrElse threadRunTB.IsAlive = False Then
                        PulisciOmbra()

                        ' At least one breakpoint is required; with zero breakpoints a message is
                        ' shown and no thread is started.
                        Dim c = ContaBreakpoint()
                        If c < 1 Then
                            MessageBox.Show(Generic.GetResource("811"))
                            Exit Sub
                        End If

                        ' RunTB runs on its own thread so the form stays responsive; this click
                        ' handler does not wait for it.
                        threadRunTB = New Thread(New ThreadStart(AddressOf RunTB))
                        threadRunTB.Start()
                        Dim r As String = "RunTB"
                        writeStatusBar(r, 3)

                    Else
                        Exit Sub
                    End If

                End If
            Case "Halt/Step"

                If Not threadRunTB Is Nothing Then

                    If threadRunTB.IsAlive = True Then
                        threadRunTB.Abort()
                    End If
                End If


                If isConnected = False Then
                    MessageBox.Show(Generic.GetResource("810"))
                    Exit Sub
                Else
                    HaltStep()
                    Dim r As String = "Halt"
                    writeStatusBar(r, 3)

                End If

            Case "Animate"
                If Not threadRunTB Is Nothing Then

                    If threadRunTB.IsAlive = True Then
                        threadRunTB.Abort()
                    End If
                End If
                If isConnected = False Then
                    MessageBox.Show(Generic.GetResource("810"))
                    Exit Sub
                Else
                    ' Animate toggles. If an animate thread is alive, the branch sets out = True
                    ' so the thread can stop, restores the caption from resource "32" and
                    ' re-enables the other buttons. Otherwise it starts a new thread with out =
                    ' False, the caption from "32s" and every ribbon button except Animate
                    ' disabled.
                    If Not threadAnimate Is Nothing Then

                        If threadAnimate.IsAlive Then
                            out = True
                            sender.text = Generic.GetResource("32")
                            sender.ToolTipText = Generic.GetResource("32")
                            RefreshButton.Enabled = True
                            WatchButton.Enabled = True
                            For Each tabitem As RibbonTab In ribbonbar_toolbar.CommandTabs
                                For Each groupitem As Telerik.WinControls.UI.RadRibbonBarGroup In tabitem.Items
                                    ' Each group item is cast to RadButtonElement by the For Each,
                                    ' so every item in a ribbon group must be a button element or
                                    ' the loop throws InvalidCastException.
                                    For Each Item As RadButtonElement In groupitem.Items
                                        If Item.Tag <> "Animate" Then

                                            Item.Enabled = True

                                        End If

                                    Next
                                Next
                            Next


                        Else
                            out = False
                            sender.text = Generic.GetResource("32s")
                            sender.ToolTipText = Generic.GetResource("32s")
                            RefreshButton.Enabled = False
                            WatchButton.Enabled = False
                            For Each tabitem As RibbonTab In ribbonbar_toolbar.CommandTabs
                                For Each groupitem As Telerik.WinControls.UI.RadRibbonBarGroup In tabitem.Items
                                    For Each Item As RadButtonElement In groupitem.Items
                                        If Item.Tag <> "Animate" Then

                                            Item.Enabled = False

                                        End If

                                    Next
                                Next
                            Next


                            threadAnimate = New Thread(New ThreadStart(AddressOf Animate))
                            threadAnimate.Start()
                        End If

                    Else
                        ' This branch repeats the start path for the case where no animate thread
                        ' has ever been created.
                        out = False
                        sender.text = Generic.GetResource("32s")
                        sender.ToolTipText = Generic.GetResource("32s")
                        RefreshButton.Enabled = False
                        WatchButton.Enabled = False

                        For Each tabitem As RibbonTab In ribbonbar_toolbar.CommandTabs
                            For Each groupitem As Telerik.WinControls.UI.RadRibbonBarGroup In tabitem.Items
                                For Each Item As RadButtonElement In groupitem.Items

                                    If Item.Tag <> "Animate" Then

                                        Item.Enabled = False

                                    End If

                                Next
                            Next
                        Next



                        threadAnimate = New Thread(New ThreadStart(AddressOf Animate))
                        threadAnimate.Start()
                    End If


                End If


            Case "Download"

                If Not threadRunTB Is Nothing Then

                    If threadRunTB.IsAlive = True Then
                        threadRunTB.Abort()
                    End If
                End If

                If isConnected = False Then
                    MessageBox.Show(Generic.GetResource("810"))
                    Exit Sub
                Else
                    Dim result As New frmDownload(0)  '0 download view, 1 chiudi form
                    ' Firmware 9560 and 9570 get no logger option, and they are not pinged.
                    ' Firmware 9BB0, 9BB3 and 9BA6 always download the logger. Any other
                    ' firmware leaves the checkbox as the dialog set it.
                    If devFirmware = "9560" Or devFirmware = "9570" Then
                        result.Logger_checkbox.Enabled = False
                        result.Logger_checkbox.Checked = False
                    ElseIf devFirmware = "9BB0" Or devFirmware = "9BB3" Or devFirmware = "9BA6" Then
                        result.Logger_checkbox.Enabled = False
                        result.Logger_checkbox.Checked = True
                    End If
                    ' For the two firmware values that skip the ping, Status is True through
                    ' OrElse short-circuiting, so Ping is never called. A failed ping clears
                    ' isConnected before returning.
                    Dim Status As Boolean = devFirmware = "9560" OrElse devFirmware = "9570" OrElse My.Computer.Network.Ping(Generic.ultimoDeviceCollegato.Ip)
                    If Status = False Then
                        MessageBox.Show(Generic.GetResource("810"))
                        isConnected = False
                        Return
                    End If
                    ' The dialog is modal, and GiveResult is read only after it closes. The value
                    ' is kept in scelatadownload for other code and is also switched on locally.
                    result.ShowDialog()
                    scelatadownload = result.GiveResult
                    Dim scelataResult As Integer = result.GiveResult


                    ' Result 1 downloads the application, 2 the scheduler, and 3 both in that
                    ' order. The device is pinged again before each download, so in case 3 a
                    ' failed second ping leaves the application downloaded but not the scheduler.
                    ' Any other value, for example a cancelled dialog, downloads nothing.
                    Select Case scelataResult
                        Case 1
                            Status = devFirmware = "9560" OrElse devFirmware = "9570" OrElse My.Computer.Network.Ping(Generic.ultimoDeviceCollegato.Ip)
                            If Status = False Then
                                MessageBox.Show(Generic.GetResource("810"))
                                isConnected = False
                                Return
                            End If
                            DownloadApplication()

                            ' After an application download, comment nodes are added back to every
                            ' page. A Nothing collection is passed, so AggiungiNodiCommento works
                            ' out the nodes itself.
                            For Each pagina As MindFusion.Diagramming.Diagram In tabbeddiagramview_graph.Document.Pages
                                Dim listanodocommento As MindFusion.Diagramming.DiagramNodeCollection = Nothing
                                AggiungiNodiCommento(pagina, listanodocommento)
                            Next

                        Case 2
                            Status = devFirmware = "9560" OrElse devFirmware = "9570" OrElse My.Computer.Network.Ping(Generic.ultimoDeviceCollegato.Ip)
                            If Status = False Then
                                MessageBox.Show(Generic.GetResource("810"))
                                isConnected = False
                                Return
                            End If
                            DownloadScheduler()

                        Case 3
                            Status = devFirmware = "9560" OrElse devFirmware = "9570" OrElse My.Computer.Network.Ping(Generic.ultimoDeviceCollegato.Ip)
                            If Status = False Then
                                MessageBox.Show(Generic.GetResource("810"))
                                isConnected = False
                                Return
                            End If
                            DownloadApplication()
                            Status = devFirmware = "9560" OrElse devFirmware = "9570" OrElse My.Computer.Network.Ping(Generic.ultimoDeviceCollegato.Ip)
                            If Status = False Then
                                MessageBox.Show(Generic.GetResource("810"))
                                isConnected = False
                                Return
                            End If
                            DownloadScheduler()

                            For Each pagina As MindFusion.Diagramming.Diagram In tabbeddiagramview_graph.Document.Pages
                                Dim listanodocommento As MindFusion.Diagramming.DiagramNodeCollection = Nothing
                                AggiungiNodiCommento(pagina, listanodocommento)
                            Next
                        Case Else
                    End Select
                End If

            Case "Stop"


                If Not threadRunTB Is Nothing Then

                    If threadRunTB.IsAlive = True Then
                        threadRunTB.Abort()
                    End If
                End If


                If isConnected = False Then
                    MessageBox.Show(Generic.GetResource("810"))
                    Exit Sub
                Else
                    ' The current RunTB thread is aborted first, so a breakpoint run cannot resume
                    ' after the stop command.
                    StopDevice()
                    Dim r As String = "Stop"
                    writeStatusBar(r, 3)


                End If

            Case "Search"
                ' Choosing a device can change the available blocks and registers, so the toolbar,
                ' shapes and registers are reloaded once the modal search closes.
                Dim search As New frmSearch
                search.ShowDialog()
                LoadToolbar()
                LoadShapesFromXml()
                LoadRegister()
            Case "Variables"
                ' Tool windows follow a single-instance pattern. While the form is still owned by
                ' this form it is brought to the front; once it has been closed it is no longer in
                ' OwnedForms, so a new instance is created and shown with this form as owner.
                If OwnedForms.Contains(frmVariabili) Then
                    frmVariabili.BringToFront()
                Else

                    frmVariabili = New frmVariabili()
                    frmVariabili.Show(Me)
                End If
            Case "Modbus"
                If isConnected = False Then
                    MessageBox.Show(Generic.GetResource("810"))
                    Exit Sub
                End If
                Dim doc1 As New XmlDocument()
                doc1.XmlResolver = Nothing
                Dim path As String = My.Settings.DirectoryXml & "controller.xml"
                doc1.Load(path)


                ' Only Address elements directly under the device root are read. A value that is
                ' Nothing or empty compares equal to Nothing in VB string comparison and is
                ' skipped. With several addresses, the first opens the terminal and later ones
                ' only bring it to the front.
                Dim list As XmlNodeList = doc1.SelectNodes("device/Address")
                Dim control As String = ""

                For Each item As XmlElement In list
                    If item.GetAttribute("value") <> Nothing Then
                        control = item.GetAttribute("value")
                        If OwnedForms.Contains(frmModbusTerminal) Then
                            frmModbusTerminal.BringToFront()
                        Else
                            frmModbusTerminal = New frmModbusTerminal(control)
                            frmModbusTerminal.Show(Me)
                        End If

                    End If
                Next

            Case "Scheduler"
                If OwnedForms.Contains(frmScheduler) Then
                    frmScheduler.BringToFront()
                Else
                    frmScheduler = New frmScheduler()
                    frmScheduler.Show(Me)
                End If

            Case "Config"
                If isConnected = False Then
                    MessageBox.Show(Generic.GetResource("810"))
                    Exit Sub
                End If
                ' The wait cursor covers construction of frmConfig, which can take time; it is
                ' reset once the window is shown or raised.
                Cursor.Current = Cursors.WaitCursor
                If OwnedForms.Contains(frmConfig) Then
                    frmConfig.BringToFront()
                Else
                    frmConfig = New frmConfig()
                    frmConfig.Show(Me)
                End If
                Cursor.Current = Cursors.Default
            Case "Print"
                ' Margins are in hundredths of an inch, so 50 is half an inch on each side. The
                ' preview shows the print dialog before printing.
                tabbeddiagramview_graph.PrintOptions.Margins = New System.Drawing.Printing.Margins(50, 50, 50, 50)
                tabbeddiagramview_graph.PrintOptions.HeaderFormat = "Page: %T"
                tabbeddiagramview_graph.PreviewOptions.DisplayPrintDialog = True
                tabbeddiagramview_graph.PrintPreviewEx()
            Case "Display"
                If OwnedForms.Contains(frmDisplay) Then
                    frmDisplay.BringToFront()
                Else
                    frmDisplay = New frmDisplay()
                    frmDisplay.Show(Me)
                End If
            Case "Tables"
                Dim docTable As New XmlDocument
                docTable.XmlResolver = Nothing
                Dim listaTabelle As New List(Of Tables)

                Dim doc As String = My.Settings.DirectoryXml & "Tables.xml"
                docTable.Load(doc)

                ' Tables.xml is deserialized as a list of Tables. Only the first entry becomes the
                ' current table; if the list is empty, table keeps its previous value.
                Dim reader As New XmlSerializer(GetType(List(Of Tables)))
                Dim file As New System.IO.StreamReader(My.Settings.DirectoryXml & "Tables.xml")
                listaTabelle = CType(reader.Deserialize(file), List(Of Tables))
                file.Close()

                If listaTabelle.Count > 0 Then
                    table = listaTabelle.Item(0)
                End If

                If OwnedForms.Contains(frmTables) Then
                    frmTables.BringToFront()
                Else
                    frmTables = New frmTables(table, "")
                    frmTables.Show(Me)
                End If

            Case "Connect"

                ' With no device remembered yet, Connect behaves like Search and opens the device
                ' search dialog instead of connecting.
                If ultimoDeviceCollegato Is Nothing Then


                    Dim search As New frmSearch
                    search.ShowDialog()
                    LoadToolbar()
                    LoadShapesFromXml()
                    LoadRegister()


                Else

                    Dim ris As String
                    ' The remembered device is reconnected with its stored settings. TCP passes an
                    ' empty port name and fixed serial defaults (8 data bits, one stop bit, no
                    ' parity, no handshake), while serial uses the device's own serial parameters.
                    ' If the type is neither, ris stays Nothing and no branch below matches.
                    If Generic.ConnectionType = Device.ConnectionType.SocketTcp Then
                        ris = Generic.Connect(Device.ConnectionType.SocketTcp, Generic.ultimoDeviceCollegato.Ip, Generic.ultimoDeviceCollegato.Porta, "2000", "", "", ultimoDeviceCollegato.Id, 8, StopBits.One, Parity.None, Handshake.None)
                    ElseIf ConnectionType = Device.ConnectionType.Seriale Then
                        ris = Generic.Connect(Device.ConnectionType.Seriale, Generic.ultimoDeviceCollegato.Ip, Generic.ultimoDeviceCollegato.Porta, "2000", Generic.ultimoDeviceCollegato.SerialPortName, Generic.ultimoDeviceCollegato.SerialPortBaudRate, Generic.ultimoDeviceCollegato.Id, Generic.ultimoDeviceCollegato.SerialPortDataBits, Generic.ultimoDeviceCollegato.SerialPortStopBits, Generic.ultimoDeviceCollegato.SerialPortParity, Generic.ultimoDeviceCollegato.SerialPortHandshake)
                    End If

                    If ris = "Connected" Then
                        Dim model As String = ""
                        Dim ID_Periferica As String = Generic.ultimoDeviceCollegato.Id
                        Dim test As String = Generic.ReadRegister(ID_Periferica, &H1, 2).ToString
                        Dim temp As List(Of Byte) = New List(Of Byte)
                        temp = Generic.ReadRegister(ID_Periferica, &H1, 2)
                        ' The model string is the hex of the first four bytes joined together. Hex
                        ' drops leading zeros, so bytes &H9, &H5, &H6, &H1 give "9561", which is
                        ' then mapped to "9560".
                        model = Hex(temp(0)).ToString & Hex(temp(1)).ToString & Hex(temp(2)).ToString & Hex(temp(3)).ToString
                        If model = "9561" Then
                            model = "9560"
                        End If
                        ' The first byte read from EEPROM location 19 is turned into its decimal
                        ' string, so the value written by Release (&H55) reads as "85".
                        Dim casodebug As String = CType(Generic.readEprom(ID_Periferica, 19, 1)(0), String)
                        Select Case casodebug

                            Case "85"
                                Dim r As String = "Release"
                                writeStatusBar(r, 2)


                            Case "86"
                                Dim r As String = "Debug"
                                writeStatusBar(r, 2)

                            Case Else
                                Dim r As String = "Errore"
                                writeStatusBar(r, 2)

                        End Select

                        Dim stato_attuale As String = ""
                        Dim stato As List(Of Byte) = New List(Of Byte)
                        stato = Generic.ReadRegister(ID_Periferica, &H0, 1)
                        ' The first two bytes of register 0 are joined as decimal strings with no
                        ' separator. For example, bytes 0 and 102 give "0102", which is shown as
                        ' Halt, and 0 and 255 give "0255", shown as Run. Any pair not listed shows
                        ' "Errore".
                        stato_attuale = stato(0).ToString & stato(1).ToString
                        Select Case stato_attuale

                            Case "0255", "090"
                                Dim r As String = "Run"
                                writeStatusBar(r, 3)

                            Case "0101"
                                Dim r As String = "Stop"
                                writeStatusBar(r, 3)

                            Case "0102"
                                Dim r As String = "Halt"
                                writeStatusBar(r, 3)

                            Case "093"
                                Dim r As String = "RunTB Stop"
                                writeStatusBar(r, 3)

                            Case Else
                                Dim r As String = "Errore"
                                writeStatusBar(r, 3)

                        End Select

                        MessageBox.Show(ris)
                        Dim t As String = ris
                        writeStatusBar(t, 1)
                        Dim status As String
                        ' TipoConnessione 0 describes the device by IP and 1 by serial port name;
                        ' panel 0 and the log both use this text.
                        If Generic.ultimoDeviceCollegato.TipoConnessione = 0 Then
                            status = String.Format("{0} - {1} - ID:{2}", Generic.ultimoDeviceCollegato.Name, Generic.ultimoDeviceCollegato.Ip, Generic.ultimoDeviceCollegato.Id)
                        ElseIf Generic.ultimoDeviceCollegato.TipoConnessione = 1 Then
                            status = String.Format("{0} - {1} - ID:{2}", Generic.ultimoDeviceCollegato.Name, Generic.ultimoDeviceCollegato.SerialPortName, Generic.ultimoDeviceCollegato.Id)
                        End If


                        writelog(String.Format("{0}: {1}", status, ris))
                        Dim l As String = status
                        writeStatusBar(l, 0)
                        ' The connection details are written back to controller.xml, and the last
                        ' argument is always "TCP/IP", whatever the connection type.
                        XMLController(Generic.ultimoDeviceCollegato.Ip, Generic.ultimoDeviceCollegato.Porta, "1000", CInt(Generic.ultimoDeviceCollegato.Id), model, "TCP/IP")

                    ElseIf ris = "Socket Timeout" Then
                        MessageBox.Show(ris)


                    ElseIf ris = "Timeout Error" Then
                        MessageBox.Show(ris)


                    ElseIf ris = "Com Error" Then
                        MessageBox.Show(ris)


                    End If
                    ' Shapes and registers are reloaded after any connect attempt, whether it
                    ' succeeded or not.
                    LoadShapesFromXml()
                    LoadRegister()
                End If
            Case "Disconnect"
                If Not ultimoDeviceCollegato Is Nothing Then

                    Try
                        ' The status panels are cleared only when Disconnect returns
                        ' "Disconnected". Any exception is swallowed by the empty Catch, so a
                        ' failed disconnect leaves the status bar unchanged.
                        If Generic.Disconnect = "Disconnected" Then
                            Dim status As String
                            If Generic.ultimoDeviceCollegato.TipoConnessione = 0 Then
                                status = String.Format("{0} - {1} - ID:{2}", Generic.ultimoDeviceCollegato.Name, Generic.ultimoDeviceCollegato.Ip, Generic.ultimoDeviceCollegato.Id)
                            ElseIf Generic.ultimoDeviceCollegato.TipoConnessione = 1 Then
                                status = String.Format("{0} - {1} - ID:{2}", Generic.ultimoDeviceCollegato.Name, Generic.ultimoDeviceCollegato.SerialPortName, Generic.ultimoDeviceCollegato.Id)
                            End If

                            Dim l As String = status
                            writeStatusBar(l, 0)
                            Dim t As String = "Disconnected"
                            writeStatusBar(t, 1)
                            Dim i As String = ""
                            writeStatusBar(i, 2)
                            Dim j As String = ""
                            writeStatusBar(j, 3)
                            Generic.writelog(String.Format("{0}: {1}", status, "Disconnected"))

                        End If
                    Catch
                    End Try


                End If
            Case "Compila"
                ' The whole document is compiled. On failure, the compiler's own message is logged
                ' before the generic failure text.
                If CompileForDownload(Me.tabbeddiagramview_graph.Document) Then
                    Generic.writelog(Generic.GetResource("801"))
                    MessageBox.Show(Generic.GetResource("801"))
                Else
                    Generic.writelog(messageCompile)
                    Generic.writelog(Generic.GetResource("802"))
                    MessageBox.Show(Generic.GetResource("802"))
                End If


                ' Comment nodes are added back to every page after compiling, whether compilation
                ' succeeded or failed, as after a download.
                For Each pagina As MindFusion.Diagramming.Diagram In tabbeddiagramview_graph.Document.Pages
                    Dim listanodocommento As MindFusion.Diagramming.DiagramNodeCollection = Nothing
                    AggiungiNodiCommento(pagina, listanodocommento)

                Next

            Case "WebSite"
                Process.Start("http://www.lanroza.it")
            Case "Manual"
                ' The manual opens only for the italian and english languages; any other language
                ' opens nothing.
                Select Case Generic.language
                    Case "italian"
                        Process.Start(My.Settings.DirectoryFiles & "MT_ITA_MIRALOR_V2_1_R00.pdf")
                    Case "english"
                        Process.Start(My.Settings.DirectoryFiles & "MT_ENG_MIRALOR_V2_1_R00.pdf")
                    Case Else
                End Select

            Case "Log"
                ' The log panel is toggled between expanded and collapsed.
                If LogPanel.IsExpanded Then
                    LogPanel.Collapse()
                Else
                    LogPanel.Expand()
                End If
            Case "Copy"
                ' The edit commands reuse the context-menu handlers, passing this form as the
                ' sender.
                CopyToolStripMenuItem_Click(Me, EventArgs.Empty)
            Case "Paste"
                PasteToolStripMenuItem_Click(Me, EventArgs.Empty)
            Case "Delete"
                DeleteToolStripMenuItem_Click(Me, EventArgs.Empty)
            Case "About"
                If OwnedForms.Contains(frmAbout) Then
                    frmAbout.BringToFront()
                Else
                    frmAbout = New frmAbout
                    frmAbout.Show(Me)
                End If
        End Select

    End Sub


#End Region



End Class
