' Lets the user pick a controller to connect to, either by entering Ethernet or serial settings or
' by finding devices with a UDP broadcast. The OK button and the tree's "set as controller" menu
' item both call Connect. On "Connected" they read the device's identity, compile state and run
' state, store the result in ultimoDeviceCollegato, the status bar, the log and XMLController, and
' close with DialogResult OK. Discovery needs Bind first, because Bind opens the UDP socket and
' starts ReceiveData. After that, the search button broadcasts a probe. Each reply is handed to
' the UI thread through directIP and messageContent and becomes a tree node at index cont.
Imports System.IO.Ports
Imports System.Net.Sockets
Imports System.Net
Imports System.Text
Imports System.Threading
Imports System.Math
Imports System.Runtime.InteropServices
Imports MindFusion.Common
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Public Class frmSearch

    ''' <summary>
    ''' Shared by both threads: the UI sends discovery probes through this socket while ReceiveData
    ''' blocks on it. It exists only after Bind_btn_Click, so searching before binding has no
    ''' socket.
    ''' </summary>
    Private udpSocket As Socket
    Private receiveThread As Thread
    ''' <summary>
    ''' Stop flag for the ReceiveData loop. It is cleared before each new receive thread starts and
    ''' set by the return button and on form closing.
    ''' </summary>
    Private [out] As Boolean = False
    ''' <summary>
    ''' Sender address of the latest UDP reply, written by the receive thread and read by
    ''' UpdateTextMessage.
    ''' </summary>
    Dim directIP As String
    ''' <summary>
    ''' The latest UDP reply, rebuilt from all 256 buffer bytes, one leggi_tabella_valori_ascii
    ''' result per byte. UpdateTextMessage reads fields at fixed character offsets from it.
    ''' </summary>
    Dim messageContent As String
    ''' <summary>
    ''' Index of the next top-level tree node. It must stay equal to the node count, which is why
    ''' every Nodes.Clear in this form also resets it to 0.
    ''' </summary>
    Dim cont As Integer = 0
    Dim crc As Byte
    Dim stringa As String
    Dim pos As Integer

    Public Sub New()
        InitializeComponent()
        SetLanguage()
        Dim xmlDoc As System.Xml.XmlDocument = New System.Xml.XmlDocument
        ' My.Settings.DirectoryXml is concatenated directly with the file name, so it must already
        ' end with a path separator.
        Dim F2 As String = My.Settings.DirectoryXml & "controller.xml"
        xmlDoc.Load(F2)
        ' Validazione.coloreControllo is shared, so it is set from the IP box's colour before any
        ' handler is attached.
        Validazione.coloreControllo = txt_IP.TextBoxElement.BackColor
        Dim vval As New Validazione
        AddHandler txt_IP.Validating, AddressOf vval.tb_Validating
        AddHandler txt_IP.KeyPress, AddressOf vval.tb_KeyPress

        AddHandler txt_port.Validating, AddressOf vval.tb_Validating
        AddHandler txt_port.KeyPress, AddressOf vval.tb_KeyPress

        ' The timeout box gets only the key filter, with no Validating check, unlike the IP, port
        ' and node ID boxes.
        AddHandler txt_timeout.KeyPress, AddressOf vval.tb_KeyPress

        AddHandler txt_nodeID.Validating, AddressOf vval.tb_Validating
        AddHandler txt_nodeID.KeyPress, AddressOf vval.tb_KeyPress


        Dim p As Type = GetType(System.IO.Ports.Parity)

        ' The item order matters: index 0, 1, 2 equals Parity.None, Odd, Even. The serial connect
        ' call and the restore below both pass SelectedIndex as the parity value.
        Parity_combo.Items.Clear()
        Parity_combo.Items.Add("None")
        Parity_combo.Items.Add("Odd")
        Parity_combo.Items.Add("Even")
        ' Index 0 = One and 1 = Two, so SelectedIndex + 1 gives the StopBits value (One = 1, Two =
        ' 2), as the serial connect call does.
        StopBits_combo.Items.Clear()
        StopBits_combo.Items.Add("One")
        StopBits_combo.Items.Add("Two")

        p = GetType(System.IO.Ports.Handshake)
        ' Enum.GetNames returns the names in value order, so a Handshake combo index can be used
        ' directly as the Handshake value.
        Handshake_combo.DataSource = [Enum].GetNames(p)

        Type_combo.SelectedIndex = 0
        COMport_combo.SelectedIndex = 0
        ' Default selections by position in the designer-filled lists; index 2 is the third baud
        ' rate and data-bits entry.
        BaudeRate_combo.SelectedIndex = 2
        DataBits_combo.SelectedIndex = 2
        Parity_combo.SelectedIndex = 0
        StopBits_combo.SelectedIndex = 0
        Handshake_combo.SelectedIndex = 0
        ' The handshake controls are hidden, so in practice the serial connection uses index 0
        ' (Handshake.None) unless the restore below sets another value.
        RadLabel7.Visible = False
        Handshake_combo.Visible = False
        ' Restores the last connected device into the page matching the current ConnectionType.
        ' The Ethernet branch always sets the timeout to 2000 rather than restoring it.
        If ultimoDeviceCollegato IsNot Nothing And ConnectionType = Device.ConnectionType.SocketTcp Then
            txt_IP.Text = ultimoDeviceCollegato.Ip
            txt_port.Text = ultimoDeviceCollegato.Porta
            txt_timeout.Text = 2000
            txt_nodeID.Text = ultimoDeviceCollegato.Id

        ElseIf ultimoDeviceCollegato IsNot Nothing And ConnectionType = Device.ConnectionType.Seriale Then
            COMport_combo.SelectedText = ultimoDeviceCollegato.SerialPortName
            BaudeRate_combo.Text = ultimoDeviceCollegato.SerialPortBaudRate
            DataBits_combo.Text = ultimoDeviceCollegato.SerialPortDataBits
            ' Device stores the raw combo indexes (see the Device constructors in the OK handler),
            ' so they map straight back to SelectedIndex here.
            Parity_combo.SelectedIndex = ultimoDeviceCollegato.SerialPortParity
            StopBits_combo.SelectedIndex = ultimoDeviceCollegato.SerialPortStopBits
            Handshake_combo.SelectedIndex = ultimoDeviceCollegato.SerialPortHandshake

            txt_nodeID.Text = ultimoDeviceCollegato.Id

        End If

    End Sub

    Public Sub SetLanguage()
        RadPageViewPage2.Text = GetResource("520")
        RadPageViewPage1.Text = GetResource("521")
        radgroupbox_controller.Text = GetResource("522")
        radgroupbox_type.Text = GetResource("523")
        Ethernet.Text = GetResource("524")
        IP.Text = GetResource("525")
        Port.Text = GetResource("526")
        Timeout.Text = GetResource("527")
        COM_port.Text = GetResource("528")
        RadLabel5.Text = GetResource("529")
        RadButton_Refresh.Text = GetResource("530")
        RadLabel4.Text = GetResource("531")
        RadLabel1.Text = GetResource("532")
        RadLabel2.Text = GetResource("533")
        RadLabel6.Text = GetResource("534")
        RadLabel7.Text = GetResource("535")
        RadLabel8.Text = GetResource("536")
        RadLabel9.Text = GetResource("537")
        radbutton_cancel.Text = GetResource("538")
        radbutton_ok.Text = GetResource("539")

        radgroupbox_search.Text = GetResource("540")
        radlabel_port.Text = GetResource("541")
        GetLocalIp_btn.Text = GetResource("543")
        RadLabel3.Text = GetResource("544")
        Bind_btn.Text = GetResource("545")
        radbutton_search.Text = GetResource("546")
        radbutton_return.Text = GetResource("547")
    End Sub

    Private Sub radbutton_ok_Click(sender As Object, e As EventArgs) Handles radbutton_ok.Click
        Dim resp As String
        resp = ""

        ' Pages are told apart by their Name in lower case: "ethernet" or "com_port". Any other
        ' selected page leaves resp empty, and none of the result branches below match.
        If radpageview_controller.SelectedPage.Name.ToLower = "ethernet" Then

            If txt_IP.Text = String.Empty Then
                MessageBox.Show(GetResource("833"))
                Exit Sub
            End If

            ' An empty port falls back to 502 and an empty timeout to 2000. The defaults are
            ' written back into the boxes, so the later Device and XMLController calls see them
            ' too.
            If txt_port.Text = String.Empty Then
                txt_port.Text = "502"
            End If

            If txt_timeout.Text = String.Empty Then
                txt_timeout.Text = "2000"
            End If

            ' The Ethernet call still passes serial arguments, but fixed at 8 data bits, one stop
            ' bit, no parity and no handshake.
            resp = Connect(ConnectionType.SocketTcp, txt_IP.Text, txt_port.Text, txt_timeout.Text, COMport_combo.SelectedText, BaudeRate_combo.SelectedText, txt_nodeID.Text, 8, System.IO.Ports.StopBits.One, Parity.None, Handshake.None)
        ElseIf radpageview_controller.SelectedPage.Name.ToLower = "com_port" Then

            If COMport_combo.Text = String.Empty Then
                MessageBox.Show(GetResource("835"))

                Exit Sub
            End If
            parita_seriale = Parity_combo.SelectedIndex
            ' Stored as index + 1, so "One" (index 0) becomes 1, matching StopBits.One.
            stopbit_seriale = StopBits_combo.SelectedIndex + 1


            resp = Connect(ConnectionType.Seriale, txt_IP.Text, txt_port.Text, txt_timeout.Text, COMport_combo.Text, BaudeRate_combo.Text, txt_nodeID.Text, Integer.Parse(DataBits_combo.Text), StopBits_combo.SelectedIndex + 1, Parity_combo.SelectedIndex, Handshake_combo.SelectedIndex)
        End If

        ' Only the exact string "Connected" continues. The three failure strings below show a
        ' message and set DialogResult Cancel. Any other text does nothing, and the form stays as
        ' it is.
        If resp = "Connected" Then
            writeStatusBar(resp, 1)
            'trovo id
            Dim id As String
            id = txt_nodeID.Text

            Dim dati_leggi = ReadRegister(id, 1, 2).ToString
            Dim dato As List(Of Byte)
            dato = New List(Of Byte)()
            dato = ReadRegister(id, 1, 2)

            ' The four bytes of registers 1–2 are joined as hex without leading zeros; for
            ' example, bytes 9, 5, 6, 1 give "9561". "9561" is then treated as "9560", so both
            ' follow the same path below.
            Dim id_dispositivo = Hex(dato.Item(0)).ToString + Hex(dato.Item(1)).ToString + Hex(dato.Item(2)).ToString + Hex(dato.Item(3)).ToString
            If id_dispositivo = "9561" Then
                id_dispositivo = "9560"
            End If
            'compilazione
            Dim stato_codice As List(Of Byte)
            stato_codice = New List(Of Byte)()
            ' readEprom returns Nothing on failure. This is checked before Item(0), and the form
            ' then closes with Cancel.
            stato_codice = readEprom(id, 19, 1)
            If stato_codice Is Nothing Then
                resp = GetResource("854")
                MessageBox.Show(Application.OpenForms("frmSearch"), resp)
                Me.DialogResult = DialogResult.Cancel
                Me.Close()
                Exit Sub
            End If
            ' The byte converts to its decimal text, so a byte value of 85 gives "85" (Release)
            ' and 86 gives "86" (Debug).
            Dim stato_compilazione As String = stato_codice.Item(0)

            If stato_compilazione = "85" Then
                writeStatusBar("Release", 2)
            ElseIf stato_compilazione = "86" Then
                writeStatusBar("Debug", 2)
            Else
                writeStatusBar("Errore", 2)
            End If

            'stato_bytecode
            Dim stato = ReadRegister(id, 0, 1).ToArray
            ' The two bytes are joined as decimal text with no padding. For example, 0 and 255
            ' give "0255" and 0 and 90 give "090". This is why the expected strings have different
            ' lengths.
            Dim stato_bycode = stato(0).ToString + stato(1).ToString
            If stato_bycode = "0255" Or stato_bycode = "090" Then
                writeStatusBar("Run", 3)
            ElseIf stato_bycode = "0101" Then
                writeStatusBar("Stop", 3)
            ElseIf stato_bycode = "0102" Then
                writeStatusBar("Halt", 3)
            ElseIf stato_bycode = "093" Then
                writeStatusBar("RunTB Stop", 3)
            Else
                writeStatusBar("Errore", 3)
            End If


            Dim array_byte As List(Of Byte)
            ' Reads 17 bytes from offset 156, but only the first 15 form the device name. The loop
            ' below indexes array_byte directly, so the list must hold at least 15 bytes.
            array_byte = readEprom(txt_nodeID.Text, 156, 17)
            If array_byte Is Nothing Then
                MessageBox.Show(Application.OpenForms("frmSearch"), GetResource("845"))
                Me.DialogResult = DialogResult.Cancel
                Me.Close()
                Exit Sub
            End If
            Dim device_name = ""
            For i = 0 To 14
                device_name = device_name & leggi_tabella_valori_ascii(array_byte(i))

            Next
            If radpageview_controller.SelectedPage.Name.ToLower = "ethernet" Then

                ' For identities "9560" and "9570", the device is stored with an empty name
                ' instead of the name read above.
                If id_dispositivo = "9560" Or id_dispositivo = "9570" Then
                    ultimoDeviceCollegato = New Device(Device.ConnectionType.SocketTcp, txt_nodeID.Text, txt_IP.Text, txt_port.Text, "", "", 0, 0, 0, 0, 0, "")
                Else
                    ultimoDeviceCollegato = New Device(Device.ConnectionType.SocketTcp, txt_nodeID.Text, txt_IP.Text, txt_port.Text, "", "", 0, 0, 0, 0, 0, device_name)

                End If

                Dim x As String = String.Format("{0} - {1} - ID:{2}", ultimoDeviceCollegato.Name, ultimoDeviceCollegato.Ip, ultimoDeviceCollegato.Id)
                writelog(String.Format("{0}: {1}", x, resp))

                writeStatusBar(x, 0)

            ElseIf radpageview_controller.SelectedPage.Name.ToLower = "com_port" Then
                If id_dispositivo = "9560" Or id_dispositivo = "9570" Then
                    ultimoDeviceCollegato = New Device(Device.ConnectionType.Seriale, txt_nodeID.Text, txt_IP.Text, txt_port.Text, "", COMport_combo.Text, Integer.Parse(BaudeRate_combo.Text), Integer.Parse(DataBits_combo.Text), Parity_combo.SelectedIndex, StopBits_combo.SelectedIndex, Handshake_combo.SelectedIndex, "")
                Else
                    ultimoDeviceCollegato = New Device(Device.ConnectionType.Seriale, txt_nodeID.Text, txt_IP.Text, txt_port.Text, "", COMport_combo.Text, Integer.Parse(BaudeRate_combo.Text), Integer.Parse(DataBits_combo.Text), Parity_combo.SelectedIndex, StopBits_combo.SelectedIndex, Handshake_combo.SelectedIndex, device_name)
                End If

                Dim x As String = String.Format("{0} - {1} - ID:{2}", ultimoDeviceCollegato.Name, ultimoDeviceCollegato.SerialPortName, ultimoDeviceCollegato.Id)
                If id_dispositivo = "9560" Or id_dispositivo = "9570" Then
                    ' Only the serial branch appends this suffix for those two identities; the
                    ' Ethernet text has no suffix.
                    x = x & " - DAT9550"
                End If
                writelog(String.Format("{0}: {1}", x, resp))

                writeStatusBar(x, 0)

            End If


            ' The IP, port and timeout boxes are saved even after a serial connection.
            XMLController(txt_IP.Text, txt_port.Text, txt_timeout.Text, txt_nodeID.Text, id_dispositivo, "")
            MessageBox.Show(Application.OpenForms("frmSearch"), resp)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        ElseIf resp = "Socket Timeout" Then
            MessageBox.Show(Application.OpenForms("frmSearch"), resp)
            Me.DialogResult = DialogResult.Cancel
        ElseIf resp = "Timeout Error" Then
            MessageBox.Show(Application.OpenForms("frmSearch"), resp)
            Me.DialogResult = DialogResult.Cancel
        ElseIf resp = "Com Error" Then
            MessageBox.Show(Application.OpenForms("frmSearch"), resp)
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Function avaibleComPort() As String()
        ' Returns the names the OS reports, whether or not each port can be opened. The callers
        ' filter the list by trying to open each port.
        Dim ports() As String = IO.Ports.SerialPort.GetPortNames
        Return ports
    End Function

    Private Sub radpageview_controller_SelectedPageChanged(sender As Object, e As EventArgs) Handles radpageview_controller.SelectedPageChanged


        ' Rebuilds the COM list each time the COM page is shown, using the same probe as
        ' RadButton_Refresh_Click.
        If radpageview_controller.SelectedPage Is radpageview_controller.Pages.Item("COM_port") Then

            Dim ports = avaibleComPort()
            COMport_combo.Items.Clear()
            If ports.Length > 0 Then
                For Index As Integer = 0 To ports.Length - 1


                    SerialPort1.PortName = ports(Index)
                    ' A port is listed only if Open succeeds. Ports that are busy or fail to open
                    ' are skipped silently, and SerialPort1 is closed again, so probing leaves no
                    ' port held.
                    If Not SerialPort1.IsOpen Then
                        Try
                            SerialPort1.Open()
                            COMport_combo.Items.Add(ports(Index))

                        Catch ex As Exception

                        End Try

                        SerialPort1.Close()
                    End If
                Next
                Try
                    ' Items(0) throws when every port failed to open, and message 834 reports that
                    ' case. Message 835 covers the case where the OS lists no ports at all.
                    COMport_combo.Text = COMport_combo.Items.Item(0).ToString
                Catch ex As Exception
                    MessageBox.Show(GetResource("834"))
                End Try

            Else
                MessageBox.Show(GetResource("835"))

            End If

        End If


    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        Bind_panel.Visible = True
        Dim Ips As New List(Of IPAddress)

        ' Only IPv4 addresses of this host are offered for binding, because the UDP socket below
        ' is created as InterNetwork.
        Ips = Dns.GetHostEntry(Dns.GetHostName()).AddressList.ToList

        For Each hostAddress As IPAddress In Ips

            If hostAddress.AddressFamily = AddressFamily.InterNetwork Then
                Bind_list.Nodes.Add(hostAddress.ToString)
            End If
        Next
        ' Preselects the first address so Bind_btn can read SelectedNode.
        Bind_list.Nodes(0).Selected = True
    End Sub

    Private Sub Bind_btn_Click(sender As Object, e As EventArgs) Handles Bind_btn.Click

        radtreeview_controller.Nodes.Clear()
        cont = 0
        ' A new socket is created on each Bind. Returning to the bind panel closes the previous
        ' one, so port 5150 is free again.
        udpSocket = New Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp)

        Dim directIPAddress As IPAddress = IPAddress.Parse(Bind_list.SelectedNode.Text)
        Dim localIPEndPoint As IPEndPoint = New IPEndPoint(directIPAddress, 5150)
        udpSocket.Bind(localIPEndPoint)
        ' Broadcast must be enabled for SendTo to accept a broadcast search address.
        udpSocket.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.Broadcast, True)

        ' The flag is cleared before the thread starts; if it were still set from a previous
        ' return, the loop would exit at once.
        [out] = False
        receiveThread = New Thread(New ThreadStart(AddressOf ReceiveData))
        receiveThread.Start()
        radtextbox_ipaddress.Text = Bind_list.SelectedNode.Text
        Bind_panel.Visible = False
    End Sub

    Private Sub cmdEnviar_Click(sender As Object, e As EventArgs) Handles radbutton_search.Click
        radtreeview_controller.Nodes.Clear()
        cont = 0
        If raddropdownlist_port.Text = "TCP/IP" Then
            Dim address As IPAddress = Nothing
            ' The search mask box holds the destination address, for example a subnet broadcast
            ' address. A value that does not parse stops the search with message 859.
            If Not IPAddress.TryParse(radtetxbox_searchmask.Text, address) Then
                MessageBox.Show(GetResource("859"))
                Exit Sub
            End If

            Dim broadcastIpEndPoint = New IPEndPoint(address, 30718)
            ' The probe payload is the text "0001" encoded as bytes with the system default
            ' encoding. Replies arrive on the bound socket and are handled by ReceiveData.
            Dim msg As Byte() = Encoding.[Default].GetBytes("0001")

            Try
                udpSocket.SendTo(msg, msg.Length, SocketFlags.None, broadcastIpEndPoint)
            Catch ex As Exception
                MessageBox.Show(ex.Message)

            End Try
        ElseIf raddropdownlist_port.Text.Contains("COM") Then

        End If

    End Sub

    ''' <summary>
    ''' Runs on receiveThread. It blocks in ReceiveFrom until a datagram arrives, checking [out]
    ''' only between datagrams, so stopping also relies on Abort and on closing the socket.
    ''' </summary>
    Private Sub ReceiveData()
        While Not [out]

            Dim remoteIpEndPoint = New IPEndPoint(IPAddress.Any, 0)
            Dim tmpRemoteEP As EndPoint = CType(remoteIpEndPoint, EndPoint)
            ' A 256-byte buffer, New Byte(255). The whole buffer is converted below even if the
            ' datagram was shorter, so bytes past the reply keep their zero value.
            Dim msg As Byte() = New Byte(255) {}
            Dim content = ""

            Try
                udpSocket.ReceiveFrom(msg, msg.Length, SocketFlags.None, tmpRemoteEP)
                For a As Integer = 0 To 255
                    content = content & leggi_tabella_valori_ascii(msg(a))
                Next
            Catch ex As SocketException
                ' 10040 is the Winsock code for a datagram larger than the receive buffer; it is not
                ' reported. A failed receive adds no device: the offsets read in UpdateTextMessage
                ' need a whole reply.
                If ex.ErrorCode <> 10040 Then
                    MsgBox("Error '" + ex.ErrorCode.ToString + "' " + ex.Message, MsgBoxStyle.Critical, GetResource("836"))

                End If
                Continue While
            End Try

            remoteIpEndPoint = DirectCast(tmpRemoteEP, IPEndPoint)

            directIP = remoteIpEndPoint.Address.ToString
            messageContent = content.ToString
            ' Invoke runs UpdateTextMessage on the tree's UI thread and waits for it to finish.
            ' Because of that wait, directIP and messageContent are not overwritten by the next
            ' datagram before they are read.
            radtreeview_controller.Invoke(New EventHandler(AddressOf UpdateTextMessage))

        End While
    End Sub

    Private Sub radbutton_return_Click(sender As Object, e As EventArgs) Handles radbutton_return.Click
        Bind_panel.Visible = True

        ' Sets the stop flag, aborts the blocked receive thread, and closes the socket so a new
        ' Bind can reuse port 5150. The socket is not null-checked here, unlike in FormClosing.
        [out] = True
        If receiveThread IsNot Nothing Then
            receiveThread.Abort()
        End If
        udpSocket.Close()
    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The same shutdown as the return button, with a null check for the case where Bind never
        ' ran.
        [out] = True
        If receiveThread IsNot Nothing Then
            receiveThread.Abort()
        End If
        If udpSocket IsNot Nothing Then
            udpSocket.Close()
        End If
    End Sub

    ''' <summary>
    ''' Turns one reply into a top-level node "ip&gt;name" with five children in fixed order. The
    ''' order matters: IP (0), MAC (1), Mask (2), Modbus Address (3), Init (4). The context menu
    ''' handlers read the children by these indexes.
    ''' </summary>
    Protected Sub UpdateTextMessage(sender As Object, e As EventArgs)

        ' Mid is 1-based, so it takes characters 0–6. The indexed reads below are 0-based:
        ' characters 8–13 hold the MAC, 14–17 the IP, 18–21 the mask, 22 the Modbus address and 23
        ' the init value.
        Dim nomedevice = Mid(messageContent, 1, 7)

        radtreeview_controller.Nodes.Add(directIP & ">" & nomedevice)

        Dim mac As String = ""
        Dim messagesub As Integer
        Dim ipText As String = ""
        Dim mode_ip As String = ""
        Dim indice As String = ""
        Dim stato As String = ""
        For k = 14 To 17

            If k = 14 Then
                ipText = leggi_tabella_valori_byte(messageContent(k)).ToString
            Else
                ipText = ipText & "." & leggi_tabella_valori_byte(messageContent(k)).ToString
            End If
        Next
        ' Nodes(cont) is assumed to be the node just added above, which holds only while cont
        ' equals the node count before the Add.
        radtreeview_controller.Nodes(cont).Nodes.Add("IP: " & ipText)

        For k = 8 To 13

            messagesub = leggi_tabella_valori_byte(messageContent(k))
            If k = 8 Then
                ' Each MAC byte is written as two hex digits joined by "-". The set-IP handler
                ' later splits the text on "-" and parses each part back from hex.
                mac = messagesub.ToString("X2")
            Else
                mac = mac & "-" & messagesub.ToString("X2")
            End If
        Next
        radtreeview_controller.Nodes(cont).Nodes.Add("MAC: " & mac)

        For k = 18 To 21

            If k = 18 Then
                mode_ip = leggi_tabella_valori_byte(messageContent(k)).ToString
            Else
                mode_ip = mode_ip & "." & leggi_tabella_valori_byte(messageContent(k)).ToString
            End If
        Next
        radtreeview_controller.Nodes(cont).Nodes.Add("Mask: " & mode_ip)

        indice = leggi_tabella_valori_byte(messageContent(22)).ToString
        radtreeview_controller.Nodes(cont).Nodes.Add("Modbus Address: " & indice)

        stato = leggi_tabella_valori_byte(messageContent(23)).ToString
        radtreeview_controller.Nodes(cont).Nodes.Add("Init: " & stato)


        cont = cont + 1
    End Sub

    Private Sub RadButton1_Click(sender As Object, e As EventArgs) Handles GetLocalIp_btn.Click
        Dim osversion = My.Computer.Info.OSFullName
        Dim m_strHostName As String
        Dim m_strIPAddress As String
        m_strHostName = System.Net.Dns.GetHostName()
        ' On Windows 7, the first resolved host address is used; on any other OS, the last one is
        ' used. The result only fills the address text box.
        If osversion.Contains("Windows 7") = True Then
            m_strIPAddress = System.Net.Dns.GetHostByName(m_strHostName).AddressList(0).ToString
        Else
            Dim elementi = System.Net.Dns.GetHostByName(m_strHostName).AddressList.Count - 1
            m_strIPAddress = System.Net.Dns.GetHostByName(m_strHostName).AddressList(elementi).ToString
        End If
        radtextbox_ipaddress.Text = m_strIPAddress
    End Sub

    Private Sub radtreeview_controller_NodeMouseDown(sender As Object, e As RadTreeViewMouseEventArgs) Handles radtreeview_controller.NodeMouseDown
        If e.OriginalEventArgs.Button = MouseButtons.Right Then
            ' A right click on any node, parent or child, opens the context menu. The menu
            ' handlers below move up to the parent node.
            rightclick_menu.Show(MousePosition)
        End If
    End Sub

    Private Sub setascontroller_item_Click(sender As Object, e As EventArgs) Handles setascontroller_item.Click
        Dim NodoTreView As RadTreeNode

        ' A child node resolves to its parent, so the menu works from either level; the tree is
        ' only two levels deep.
        If radtreeview_controller.SelectedNode.Parent Is Nothing Then
            NodoTreView = radtreeview_controller.SelectedNode

        Else
            NodoTreView = radtreeview_controller.SelectedNode.Parent
        End If
        ' The device IP is the part of the top node's text before ">".
        Dim nodeIp As String = Split(NodoTreView.Text, ">")(0)
        ' Child 3 reads "Modbus Address: " followed by the value. That prefix is 16 characters, so
        ' Mid from 17 gives the value, which is used as the node ID.
        Dim controller = Mid(NodoTreView.Nodes(3).Text, 17)
        ' Always uses TCP port 502 with a 2000 ms timeout. The discovery reply carries no port.
        Dim connesso = Connect(ConnectionType.SocketTcp, nodeIp, "502", "2000", "", "", controller, 8, System.IO.Ports.StopBits.One, Parity.None, Handshake.None)
        Dim IDControllerBytecode = ""
        If connesso = "Connected" Then

            Dim checkId = Mid(NodoTreView.Nodes(3).Text, 17)
            Dim dati_leggi = ReadRegister(checkId, 1, 2).ToString
            Dim listabyte As List(Of Byte)
            listabyte = New List(Of Byte)()
            listabyte = ReadRegister(checkId, 1, 2)
            ' Same identity read as in the OK handler: hex of four bytes, with "9561" treated as
            ' "9560".
            IDControllerBytecode = Hex(listabyte(0)).ToString + Hex(listabyte(1)).ToString + Hex(listabyte(2)).ToString + Hex(listabyte(3)).ToString
            If IDControllerBytecode = "9561" Then IDControllerBytecode = "9560"
            Dim listabyte2 As List(Of Byte)
            listabyte2 = New List(Of Byte)()
            listabyte2 = readEprom(checkId, 19, 1)
            If listabyte2 Is Nothing Then
                MessageBox.Show(Me, GetResource("854"))
                Exit Sub
            End If
            Dim stato_compilazione As String = listabyte2.Item(0)
            If stato_compilazione = "85" Then
                writeStatusBar("Release", 2)
            ElseIf stato_compilazione = "86" Then
                writeStatusBar("Debug", 2)
            Else
                writeStatusBar("Errore", 2)
            End If
            'stato_bytecode
            Dim listabyte4 As List(Of Byte)
            listabyte4 = New List(Of Byte)()
            listabyte4 = ReadRegister(checkId, 0, 1)

            ' Same two-byte decimal join as in the OK handler; for example, 1 and 1 would give
            ' "11", which maps to Errore.
            Dim stato_bycode = listabyte4.Item(0).ToString + listabyte4.Item(1).ToString
            If stato_bycode = "0255" Or stato_bycode = "090" Then
                writeStatusBar("Run", 3)
            ElseIf stato_bycode = "0101" Then
                writeStatusBar("Stop", 3)
            ElseIf stato_bycode = "0102" Then
                writeStatusBar("Halt", 3)
            ElseIf stato_bycode = "093" Then
                writeStatusBar("RunTB Stop", 3)
            Else
                writeStatusBar("Errore", 3)
            End If

            ' The new Device is built from the node Name values split on spaces and ">". This
            ' expects the names to share the text layout of "Modbus Address: n", "MAC: xx-..." and
            ' "ip>name".
            ultimoDeviceCollegato = New Device(Device.ConnectionType.SocketTcp, NodoTreView.Nodes(3).Name.Split(" ")(2), nodeIp, "502", NodoTreView.Nodes(1).Name.Split(" ")(1), "", 0, 0, 0, 0, 0, NodoTreView.Name.Split(">")(1))
        Else
            MessageBox.Show(Me, connesso)
            Exit Sub
        End If
        MsgBox(GetResource("548"), MsgBoxStyle.Information)

        writeStatusBar(connesso, 1)

        Dim x As String = String.Format("{0} - {1} - ID:{2}", NodoTreView.Name.Split(">")(1), nodeIp, NodoTreView.Nodes(3).Name.Split(" ")(2))
        writelog(String.Format("{0}: {1}", x, connesso))
        writeStatusBar(x, 0)
        ' Saves the timeout as "1000", not the 2000 used to connect, and passes the search port
        ' choice as the last argument.
        XMLController(nodeIp, "502", "1000", controller, IDControllerBytecode, raddropdownlist_port.Text)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub setipaddress_item_Click(sender As Object, e As EventArgs) Handles setipaddress_item.Click
        Dim NodoTreView As RadTreeNode
        Dim message As String = "0002"
        Dim controllo_crc As Byte = 0
        Dim ipBytes(3) As Byte
        Dim array_inviare(14) As Byte
        Try



            If radtreeview_controller.SelectedNode.Parent Is Nothing Then
                NodoTreView = radtreeview_controller.SelectedNode

            Else
                NodoTreView = radtreeview_controller.SelectedNode.Parent
            End If
            Dim newIP As String
            Dim address As IPAddress
            ' Repeats until the input parses as an IP address. InputBox returns an empty string on
            ' Cancel, which leaves without sending. Any other invalid text shows message 838 and
            ' asks again.
            While True
                newIP = InputBox(GetResource("837"), "MiraLor", "192.168.1.100")


                address = Nothing
                If IPAddress.TryParse(newIP, address) Then

                    Exit While
                Else
                    If newIP = "" Then
                        Exit Sub
                    Else
                        MessageBox.Show(GetResource("838"))
                    End If

                End If
            End While

            ' Same offset rule as in setascontroller: 16 characters of "Modbus Address: " are
            ' skipped.
            Dim ip_controller = Mid(NodoTreView.Nodes(3).Text, 17)
            ' "MAC: " is 5 characters, so Mid from 6 leaves the six hex pairs, which are split on
            ' "-".
            Dim mac_controller = Split((Mid(NodoTreView.Nodes(1).Text, 6)), "-")


            ' costruzione della stringa
            For i = 0 To 5
                ' Convert.ToInt16 with base 16 turns each pair into its value; for example, "1A"
                ' becomes 26. That value goes through leggi_tabella_valori_ascii into the checksum
                ' text.
                message = message & leggi_tabella_valori_ascii(Convert.ToInt16(mac_controller(i), 16))
            Next


            ipBytes(0) = address.GetAddressBytes(0)
            ipBytes(1) = address.GetAddressBytes(1)
            ipBytes(2) = address.GetAddressBytes(2)
            ipBytes(3) = address.GetAddressBytes(3)


            For i = 0 To 3
                message = message & leggi_tabella_valori_ascii(ipBytes(i))
            Next

            ' The checksum covers the text "0002", the six MAC entries and the four IP entries, in
            ' that order. It is computed from the string, not from array_inviare, and becomes the
            ' 15th byte (index 14) of the frame.
            controllo_crc = Crc8(message)


            'compilazione array
            array_inviare(0) = leggi_tabella_valori_byte("0")
            ' The frame is 15 bytes: four header bytes from "0","0","0","2", the six MAC bytes at
            ' 4–9, the four new IP bytes at 10–13, and the checksum at 14.
            array_inviare(1) = leggi_tabella_valori_byte("0")
            array_inviare(2) = leggi_tabella_valori_byte("0")
            array_inviare(3) = leggi_tabella_valori_byte("2")

            array_inviare(4) = Convert.ToInt16(mac_controller(0), 16)
            array_inviare(5) = Convert.ToInt16(mac_controller(1), 16)
            array_inviare(6) = Convert.ToInt16(mac_controller(2), 16)
            array_inviare(7) = Convert.ToInt16(mac_controller(3), 16)
            array_inviare(8) = Convert.ToInt16(mac_controller(4), 16)
            array_inviare(9) = Convert.ToInt16(mac_controller(5), 16)

            array_inviare(10) = ipBytes(0)
            array_inviare(11) = ipBytes(1)
            array_inviare(12) = ipBytes(2)
            array_inviare(13) = ipBytes(3)
            array_inviare(14) = controllo_crc


            ' The target is chosen by the MAC inside the frame, not by the destination address, so
            ' the frame goes to the address in My.Settings.SetIpAddress (by default the limited
            ' broadcast address) on the discovery port 30718.
            Dim stringa = My.Settings.SetIpAddress

            Dim objsock As New UdpClient
            ' The string "30718" is converted to the port number.
            objsock.Connect(stringa, "30718")

            'invia messaggio
            objsock.Send(array_inviare, array_inviare.Length)

            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            ' The send gets no reply here; the form stays open, and the list is not refreshed.
            Me.Show()
            Cursor.Current = System.Windows.Forms.Cursors.Default

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)


        End Try

    End Sub

    ''' <summary>
    ''' Connects to the selected node with the same IP, port 502, 2000 ms timeout and node ID rules
    ''' as setascontroller_item_Click, but reads nothing and ignores the result.
    ''' </summary>
    Private Sub hideConnect(sender As Object, e As EventArgs)
        Dim NodoTreView As RadTreeNode

        If radtreeview_controller.SelectedNode.Parent Is Nothing Then
            NodoTreView = radtreeview_controller.SelectedNode

        Else
            NodoTreView = radtreeview_controller.SelectedNode.Parent
        End If
        Dim nodeIp As String = Split(NodoTreView.Text, ">")(0)
        Dim controller = Mid(NodoTreView.Nodes(3).Text, 17)
        Connect(ConnectionType.SocketTcp, nodeIp, "502", "2000", "", "", controller, 8, System.IO.Ports.StopBits.One, Parity.None, Handshake.None)

    End Sub

    Private Sub updateConnection()

        ' Blocks the calling thread for 5000 ms. It then clears the tree, resets cont and re-sends
        ' the same "0001" probe as the search button. Unlike that button, it does not catch a send
        ' failure.
        Threading.Thread.Sleep(5000)

        Dim elementizero = radtreeview_controller.Nodes.Count

        radtreeview_controller.Nodes.Clear()
        cont = 0
        If raddropdownlist_port.Text = "TCP/IP" Then
            Dim address As IPAddress = Nothing
            If Not IPAddress.TryParse(radtetxbox_searchmask.Text, address) Then
                MessageBox.Show(GetResource("859"))
                Exit Sub
            End If
            Dim broadcastIpEndPoint = New IPEndPoint(address, 30718)
            Dim msg As Byte() = Encoding.[Default].GetBytes("0001")


            udpSocket.SendTo(msg, msg.Length, SocketFlags.None, broadcastIpEndPoint)
        End If

    End Sub

    Private Sub viewhomepage_item_Click(sender As Object, e As EventArgs) Handles viewhomepage_item.Click
        Dim NodoTreView As RadTreeNode

        If radtreeview_controller.SelectedNode.Parent Is Nothing Then
            NodoTreView = radtreeview_controller.SelectedNode

        Else
            NodoTreView = radtreeview_controller.SelectedNode.Parent
        End If

        ' Child 0 reads "IP: " followed by the address. Mid from 5 skips that 4-character prefix,
        ' and the address opens as an http URL in the default browser.
        Dim nodeIp = Mid(NodoTreView.Nodes(0).Text, 5)
        Process.Start("http://" + nodeIp)
    End Sub

    ''' <summary>
    ''' Same open-and-close probe as the COM page handler, run on demand.
    ''' </summary>
    Private Sub RadButton_Refresh_Click(sender As Object, e As EventArgs) Handles RadButton_Refresh.Click
        Dim ports = avaibleComPort()
        COMport_combo.Items.Clear()
        If ports.Length > 0 Then
            For Index As Integer = 0 To ports.Length - 1


                SerialPort1.PortName = ports(Index)
                If Not SerialPort1.IsOpen Then
                    Try
                        SerialPort1.Open()
                        COMport_combo.Items.Add(ports(Index))

                    Catch ex As Exception

                    End Try

                    SerialPort1.Close()
                End If
            Next
            Try
                COMport_combo.Text = COMport_combo.Items.Item(0).ToString
            Catch ex As Exception
                MessageBox.Show(GetResource("834"))
            End Try

        Else
            MessageBox.Show(GetResource("835"))

        End If

    End Sub

    Private Sub radbutton_cancel_Click(sender As Object, e As EventArgs) Handles radbutton_cancel.Click

        ' Closes without setting DialogResult, so no device, status bar or XML update happens.
        Me.Close()

    End Sub

End Class
