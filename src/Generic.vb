' Modbus-style link to a controller over either a TCP socket or a serial port, with the XML-file
' helpers and status-bar and log output that the form layer uses. Connect opens one transport,
' records it in ConnectionType and proves it with a first request. After that, the read and write
' helpers build a function-code request, pass it to Transmit, and map an empty result to either a
' lost link or a device error through ErrorTransmitConfig. Transmit frames the request for the
' active transport: a TCP header over the socket, or the slave address plus CRC through
' WriteAndReadCOM on the serial port. Everything is shared state, so one transport and one
' outstanding request exist at a time.
Imports System.IO
Imports System.IO.Ports
Imports System.Net.Sockets
Imports System.Windows.Forms
Imports System.Xml
Imports System.Text

Public Class Generic

    ''' <summary>
    ''' Set only by Connect, Disconnect and the read/write helpers: it goes False when Transmit
    ''' returns Nothing without ErrorTransmitConfig being set.
    ''' </summary>
    Public Shared Property isConnected As Boolean = False
    ''' <summary>
    ''' Reset to False at the start of every Transmit and set True only when the device answers with
    ''' an exception function code or the TCP read fails, so callers can tell a device error from a
    ''' dead link.
    ''' </summary>
    Public Shared Property ErrorTransmitConfig As Boolean = False
    Public Shared Property TcpClient As TcpClient
    Public Shared Property SerialPort As SerialPort
    Public Shared Property frm As Form
    Public Shared Property LogToFile As Boolean?
    Public Shared Property ultimoDeviceCollegato As Device
    Public Shared Property RegLinesTable As List(Of RegisterLineInUse) = New List(Of RegisterLineInUse)
    Public Shared Property NumeroRegistri As Integer
    Public Shared Property num_fine_programma As Integer
    Public Shared Property controllo_spazio_programma As Boolean
    ''' <summary>
    ''' Chooses the branch in Transmit; written by Connect, so Transmit without a prior Connect
    ''' follows whatever value is left here.
    ''' </summary>
    Public Shared Property ConnectionType As Device.ConnectionType
    ''' <summary>
    ''' Milliseconds parsed from the Connect timeout text, later used as the TCP ReceiveTimeout for
    ''' each Transmit.
    ''' </summary>
    Public Shared Property timeoutSocket As Integer
    ''' <summary>
    ''' Must be "italian" or "english" before GetResource is called, because only those two values
    ''' pick a file.
    ''' </summary>
    Public Shared Property language As String

    'Variabili globali
    Public Shared Property parita_seriale As Byte
    ''' <summary>
    ''' Read together with parita_seriale by the serial branch of Connect: value 1 or 2 overrides
    ''' the stopbits argument, any other value keeps it.
    ''' </summary>
    Public Shared Property stopbit_seriale As Byte
    Private Shared bufferSeriale As Byte()
    Private Shared bufferSerialeIndex As Integer = 0


    ''' <summary>
    ''' Reloads the language XML on every call and scans it linearly, so each lookup costs a file
    ''' read; the first idtext element whose id matches supplies the returned text.
    ''' </summary>
    Public Shared Function GetResource(ByVal text As String) As String
        Dim pf As String = ""
        Dim resourceresult As String 'stringa di ritorno
        Dim source As New XmlDocument
        Dim res As Xml.XmlNodeList

        'seleziono la lingua e carico il file corretto
        Select Case language
            Case "italian"
                pf = My.Settings.DirectoryXml + "Ita.xml"
            Case "english"
                pf = My.Settings.DirectoryXml + "Eng.xml"
        End Select

        ' With a language other than the two cases, pf stays empty and Load throws to the caller.
        source.Load(pf)

        res = source.SelectNodes("text/idtext")
        For Each el As XmlElement In res

            If el.GetAttribute("id") = text Then
                resourceresult = el.GetAttribute("text")
                Exit For
            End If

        Next

        Return resourceresult

    End Function

    ''' <summary>
    ''' Opens the link and probes it, returning "Socket Timeout", "Com Error", "Timeout Error" or
    ''' "Connected"; when an exception is caught the status stays empty. The result is also written
    ''' to the log.
    ''' </summary>
    Public Shared Function Connect(connectionMode As Device.ConnectionType, ip As String, port As String, timeout As String, portName As String, buadRate As String, deviceId As String, Optional databits As Integer = 8,
                                   Optional stopbits As StopBits = StopBits.One, Optional parity As Parity = parity.None,
                                   Optional handshale As Handshake = handshake.None) As String

        Dim statusConnect As String = ""
        ' Clears the progress bar in the status bar before each connection attempt.
        updateProgressbar(0, "")
        ConnectionType = connectionMode

        Select Case connectionMode
            Case Device.ConnectionType.SocketTcp

                ' Any previous client is closed first, because only one shared TcpClient exists.
                If TcpClient IsNot Nothing Then
                    TcpClient.Close()
                End If

                TcpClient = New TcpClient

                Try
                    ' Linger on with zero seconds makes Close reset the connection at once instead
                    ' of waiting for unsent data.
                    TcpClient.LingerState = New LingerOption(True, 0)

                    'il metodo waitsHandle permette di specificare un timeout nella connessione, se il dispositivo non è acceso
                    TcpClient.BeginConnect(ip, port, Nothing, Nothing).AsyncWaitHandle.WaitOne(timeout, True)

                    ' Saved for Transmit, which applies it as ReceiveTimeout; e.g. "3000" becomes
                    ' 3000 ms.
                    timeoutSocket = CInt(Val(timeout))

                    ' WaitOne only stops waiting after the timeout; Connected tells whether the
                    ' handshake actually finished within it.
                    If Not TcpClient.Connected Then
                        TcpClient.Close()
                        statusConnect = "Socket Timeout"
                        isConnected = False
                    ElseIf (ReadRegister(deviceId, 0, 1)) IsNot Nothing Then
                        statusConnect = "Connected"
                        isConnected = True
                    Else
                        statusConnect = "Timeout Error"
                        isConnected = False
                    End If

                Catch ex As Exception
                    Console.WriteLine(ex.ToString)
                    MessageBox.Show(ex.ToString())
                End Try

                Exit Select

            Case Device.ConnectionType.Seriale

                Try
                    ' Closing and dropping the old port releases the COM name so the new
                    ' SerialPort can open it.
                    If SerialPort IsNot Nothing Then

                        If SerialPort.IsOpen Then
                            SerialPort.Close()
                        End If

                        SerialPort = Nothing
                        isConnected = False

                    End If

                    SerialPort = New SerialPort
                    SerialPort.PortName = portName
                    SerialPort.BaudRate = buadRate
                    SerialPort.Handshake = handshale

                    ' The shared parita_seriale takes precedence over the parity argument: 0 None,
                    ' 1 Odd, 2 Even; any other value keeps the argument.
                    If parita_seriale = 0 Then parity = parity.None
                    If parita_seriale = 1 Then parity = parity.Odd
                    If parita_seriale = 2 Then parity = parity.Even

                    SerialPort.Parity = parity
                    SerialPort.DataBits = databits

                    If stopbit_seriale = 1 Then stopbits = stopbits.One
                    If stopbit_seriale = 2 Then stopbits = stopbits.Two

                    SerialPort.StopBits = stopbits
                    SerialPort.Encoding = System.Text.Encoding.GetEncoding(28591)

                    ' These timeouts bound every ReadByte in WriteAndReadCOM, so two seconds of
                    ' silence end a reply.
                    SerialPort.ReadTimeout = 2000
                    SerialPort.WriteTimeout = 2000
                    SerialPort.Open()

                    ' A fixed read request serves as a probe; Transmit adds the address and CRC,
                    ' and a Nothing result means no valid reply, even after the retry inside
                    ' WriteAndReadCOM.
                    If Transmit(New List(Of Byte) From {&H4, &H0, &H0, &H0, &H7}, deviceId) Is Nothing Then
                        SerialPort.Close()
                        isConnected = False
                        statusConnect = "Com Error"
                        Exit Select
                    Else
                        statusConnect = "Connected"
                        isConnected = True
                    End If

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try

                Exit Select

        End Select


        'Se il file di log è impostato allora scrivo il log su file
        writelog(statusConnect)

        ' When Connect catches an exception, the status returned is an empty string and
        ' isConnected may keep its earlier value.
        Return statusConnect

    End Function


    ''' <summary>
    ''' Closes whichever transports exist and reports "Disconnected" in both the normal path and the
    ''' exception path; a failure is only logged.
    ''' </summary>
    Public Shared Function Disconnect() As String

        Try

            If TcpClient IsNot Nothing Then
                TcpClient.Close()
                isConnected = False
            End If

            If SerialPort IsNot Nothing Then

                If SerialPort.IsOpen Then
                    SerialPort.Close()
                End If

                SerialPort = Nothing
                isConnected = False

            End If

            writelog("Disconnected")

            Return "Disconnected"

        Catch ex As Exception
            writelog(GetResource("805") + ex.ToString)
            Return "Disconnected"

        End Try


    End Function


    ''' <summary>
    ''' Sends one request body (function code and data, no address) to device Ind and returns the
    ''' reply payload without header, address, function or CRC; it returns Nothing on no reply, an
    ''' exception reply or any caught exception. StringaTX is modified in place.
    ''' </summary>
    Public Shared Function Transmit(StringaTX As List(Of Byte), Ind As String) As Byte()

        Try

            'recupero informazioni dal file di configurazione
            Dim pf As String = My.Settings.DirectoryXml + "controller.xml"
            Dim xd As New Xml.XmlDocument
            xd.Load(pf)

            ' Cleared here so that a Nothing result after this call reflects only this request.
            ErrorTransmitConfig = False

            If ConnectionType = Device.ConnectionType.Seriale Then

                ' Without Connect, a port is opened on the first COM name the system lists, at
                ' 9600 baud, 8 data bits, no parity, one stop bit.
                If SerialPort Is Nothing Then
                    SerialPort = New SerialPort
                    SerialPort.PortName = SerialPort.GetPortNames()(0)
                    SerialPort.BaudRate = 9600
                    SerialPort.Handshake = handshake.None
                    SerialPort.Parity = parity.None
                    SerialPort.DataBits = 8
                    SerialPort.StopBits = stopbits.One

                    SerialPort.Encoding = System.Text.Encoding.GetEncoding(28591)

                    SerialPort.ReadTimeout = 2000
                    SerialPort.WriteTimeout = 2000
                    SerialPort.Open()

                End If

                'In caso di richiesta slave ma con un seriale è necessario prima aggiungere l'indirizzo e aggiungere dopo il crc

                StringaTX.Insert(0, Byte.Parse(Ind))
                Dim a As Byte()
                a = StringaTX.ToArray
                ' The serial frame is address + body + CRC16; the CRC helper lives in Compilatore.
                a = Compilatore.COMAppendCRC16(a)
                'Scrivi/leggi se le richieste sono due faccio due volte la write and read per essere sicuri che arrivino i dati richiesti

                Dim readComAttempt As Byte() = WriteAndReadCOM(a)

                ' A reply shorter than two bytes is resent once; a second short reply would fail
                ' on index 2 and end in the outer Catch as Nothing.
                If readComAttempt IsNot Nothing Then
                    If readComAttempt.Length < 2 Then
                        readComAttempt = WriteAndReadCOM(a)
                    End If
                    ' In a normal read reply byte 2 is the byte count, e.g. address, 04, 02, hi,
                    ' lo, crc, crc gives 2 payload bytes copied from index 3.
                    Dim procAddrLen As Integer = readComAttempt(2)

                    ' StringaTX now starts with the address, so index 1 is the function and index
                    ' 2 the sub-code; for this pair, any valid reply is reported as the single
                    ' byte 0.
                    If StringaTX(1) = &H14 And StringaTX(2) = &H4 Then
                        Return New Byte() {0}
                    End If

                    ' For this pair the reply carries no count byte, so the length comes from the
                    ' requested byte count at StringaTX(6), as built by readEprom.
                    If StringaTX(1) = &H14 And StringaTX(2) = &H2 Then
                        procAddrLen = StringaTX(6)
                    End If

                    ' Register write replies carry no count byte: everything between the
                    ' first 3 bytes and the CRC is returned.
                    If StringaTX(1) = &H6 Or StringaTX(1) = &H10 Then
                        procAddrLen = readComAttempt.Length - 5
                    End If

                    ' routeRes gets exactly procAddrLen bytes starting after address, function and
                    ' count; a length larger than the reply makes ConstrainedCopy throw and the
                    ' result becomes Nothing.
                    Dim routeRes As Byte() = Nothing
                    ReDim routeRes(procAddrLen - 1)
                    Array.ConstrainedCopy(readComAttempt, 3, routeRes, 0, procAddrLen)
                    Return routeRes

                Else
                    Return Nothing
                End If

            ElseIf ConnectionType = Device.ConnectionType.SocketTcp Then

                ' Closing the underlying socket here leaves the client unusable until Connect
                ' creates a new one.
                If Not TcpClient.Connected Then
                    TcpClient.Client.Close()
                    Return Nothing
                End If

                If TcpClient Is Nothing OrElse
                    TcpClient.Client Is Nothing Then

                    Return Nothing

                End If

                ' Ind is inserted as the unit byte, so the length field covers unit, function and
                ' data; e.g. a 5-byte ReadRegister body gives length 6, written as 00 06.
                StringaTX.Insert(0, Ind)
                Dim lunghezzadatitx As Integer = StringaTX.Count

                'lunghezza della stringa, che poi comprende anche slave_address and function
                StringaTX.Insert(0, CByte(CLng(lunghezzadatitx) Mod 256))        'LSB lunghezza dati successivi
                StringaTX.Insert(0, CByte(CLng(lunghezzadatitx) \ 256))                'MSB lunghezza dati successivi

                ' The four zero bytes put in front make the transaction and protocol identifiers,
                ' giving a 12-byte frame for that same read.
                StringaTX.Insert(0, 0)         'protocol identifeir LSB

                StringaTX.Insert(0, 0)          'protocol identifier MSB

                StringaTX.Insert(0, 0)     'transaction identifier LSB

                StringaTX.Insert(0, 0)          'transaction identifier MSB

                ' Stale bytes still in the stream are drained before sending, so the next Read
                ' returns this request's reply and not a late one.
                Dim mydata(150) As Byte

                While TcpClient.GetStream().DataAvailable
                    TcpClient.GetStream().Read(mydata, 0, mydata.Length())
                End While

                Dim listDataCollected As New List(Of Byte)

                'se socket chiuso allora lo ricollego

                If TcpClient.Client.Poll(1000, SelectMode.SelectRead) And (TcpClient.Client.Available = 0) Then
                    ' Poll readable with nothing available means the peer closed the socket; the
                    ' link is rebuilt from the values XMLController last saved in controller.xml,
                    ' and this request is then sent on the new client.
                    Dim ipStr As String = CType(xd.SelectSingleNode("descendant::IP"), XmlElement).GetAttribute("value")
                    Dim portStr As String = CType(xd.SelectSingleNode("descendant::Port"), XmlElement).GetAttribute("value")
                    Dim timeoutStr As String = CType(xd.SelectSingleNode("descendant::Timeout"), XmlElement).GetAttribute("value")
                    Dim indStr As String = CType(xd.SelectSingleNode("descendant::Address"), XmlElement).GetAttribute("value")

                    Connect(Device.ConnectionType.SocketTcp, ipStr, portStr, timeoutStr, "", "", indStr)

                End If

                'altrimenti scrivo
                TcpClient.ReceiveTimeout = timeoutSocket

                ' Getting the stream fails on a client that is no longer connected; the user is
                ' told and the status bar is switched to the disconnected view.
                Dim myNetData As NetworkStream

                Try
                    myNetData = TcpClient.GetStream()
                Catch ex As Exception
                    MessageBox.Show(GetResource("832"))
                    writelog(GetResource("832"))
                    UpdateStatusBarError()
                    Return Nothing
                End Try

                ' When the stream cannot both write and read, the request is not sent and the
                ' one-byte fallback below is returned.
                If myNetData.CanWrite And myNetData.CanRead Then
                    ' Sends the message
                    myNetData.Write(StringaTX.ToArray, 0, StringaTX.Count)
                    ' Only one Read of up to 151 bytes is done, so a reply split across packets is
                    ' cut to the first part.
                    Dim ReadData As [Byte]() = New [Byte](150) {}

                    ' Reads the NetworkStream into a byte buffer.
                    Dim numBytes As Integer
                    Try
                        ' A ReceiveTimeout or a closed socket raises here, which is treated as a
                        ' device error through ErrorTransmitConfig.
                        numBytes = myNetData.Read(ReadData, 0, ReadData.Length)
                    Catch ex As Exception
                        MessageBox.Show(GetResource("832"))
                        writelog(GetResource("832"))
                        UpdateStatusBarError()

                        ErrorTransmitConfig = True

                        Return Nothing
                    End Try

                    ' Byte 7 of the reply is the echoed function code; the device sets its top bit
                    ' for an exception reply, e.g. 0x84 answering a 0x04 request.
                    If ReadData(7) >= 128 Then
                        ErrorTransmitConfig = True
                        Return Nothing
                    End If

                    ' Bytes 0–6 are header and unit, 7 the function and 8 the byte count, so the
                    ' payload starts at index 9 and runs to the bytes actually read.
                    For I As Integer = 9 To numBytes - 1
                        Dim A As String = Hex(ReadData(I))
                        listDataCollected.Add(ReadData(I))
                    Next

                    Return listDataCollected.ToArray()

                End If

                ' Returned when the stream is not both writable and readable: a single byte, not
                ' Nothing, so callers take it as a successful result.
                Return {CByte(AscW("h"c))}

            End If

        Catch ex As Exception

        End Try

        ' Reached when ConnectionType matches neither transport or when an exception was swallowed
        ' above.
        Return Nothing
    End Function

    ''' <summary>
    ''' Writes a complete serial frame and collects the reply byte by byte until its expected length
    ''' is reached, the read times out or the stream ends; it returns the frame with CRC, or
    ''' Nothing. On failure it calls itself once with retry True, which first pauses one second and
    ''' reopens the port.
    ''' </summary>
    Public Shared Function WriteAndReadCOM(ByRef request As Byte(), Optional retry As Boolean = False) As Byte()

        Dim RitornoSeriale As List(Of Byte) = New List(Of Byte)

        'Svuoto il buffer di uscita e vado avanti con l'invio
        Try

            ' The retry path discards both buffers and closes and reopens the port to recover from
            ' a port left in a bad state.
            If retry Then

                System.Threading.Thread.Sleep(1000)

                'vado a ricercare il dispositivo

                SerialPort.DiscardInBuffer()
                SerialPort.DiscardOutBuffer()
                If SerialPort.IsOpen Then
                    SerialPort.Close()
                End If

                RitornoSeriale = New List(Of Byte)

                SerialPort.Open()

            End If

            'Svuoto il buffer di ingresso
            SerialPort.DiscardInBuffer()
            SerialPort.DiscardOutBuffer()


            'Trasmissione della richiesta
            SerialPort.Write(request, 0, request.Length)

            ' -1 until three bytes are in; a count can never equal -1, so reading continues until
            ' the length is known.
            Dim lenRes = -1

            Dim whileData = True
            While whileData
                Dim readByte As Integer = -2
                Try
                    readByte = SerialPort.ReadByte()
                    RitornoSeriale.Add(CByte(readByte))

                    ' After address, function and the third byte the full reply length can be
                    ' worked out by ResponseLen.
                    If RitornoSeriale.Count = 3 Then

                        ' An exception reply returns Nothing at once, bypassing both the retry and
                        ' the CRC check, and flags ErrorTransmitConfig.
                        If RitornoSeriale(1) >= &H80 Then
                            ErrorTransmitConfig = True
                            RitornoSeriale = Nothing
                            Return Nothing
                        End If

                        ' Replies to this pair have no count byte, so the length comes from
                        ' request(6), the byte count in the sent frame.
                        If RitornoSeriale(1) = &H14 And RitornoSeriale(2) = &H2 Then
                            lenRes = ResponseLen(RitornoSeriale, request(6))
                        Else
                            lenRes = ResponseLen(RitornoSeriale)
                        End If

                        'se il lenRes calcolato con la funziona ResposeLenr è uguale alla lunghezza del frame ricevuto allora posso uscire dal ciclo di lettura
                        'se ricevessi invece solo 12345 la lunghezza è 5 e non 18 (che corrisponderebbe a checkStatus e direi allora che non ho ricevuto nulla)

                    End If

                    ' Stopping at the exact length avoids waiting out the read timeout after a
                    ' complete reply.
                    If lenRes = RitornoSeriale.Count Then
                        whileData = False
                    End If


                Catch ex As Exception
                    'Eccezione riscontrata durante la lettura, la gesione potrebbe essere lanciata oppure no la system.io.timeout viene usata normalmente
                    whileData = False
                End Try

                ' readByte keeps -2 when ReadByte threw, so only a real end-of-stream result of -1
                ' gets here.
                If readByte = -1 Then
                    whileData = False
                End If
            End While

            'Controllo parametri
            If RitornoSeriale.Count = 0 Then
                ' An empty reply or a bad CRC is thrown into the Catch below, which drives the
                ' single retry.
                Throw New Exception(GetResource("845"))
            End If

            If Not Compilatore.COMCheckCRC16(RitornoSeriale.ToArray) Then
                Throw New Exception(GetResource("846"))
            End If

        Catch ex As Exception

            ' The retry's result replaces this call's; only the retry call shows the error box and
            ' logs it.
            If retry = False Then
                Dim individuazioneRetry As Byte() = WriteAndReadCOM(request, True)
                If individuazioneRetry Is Nothing Then
                    RitornoSeriale = Nothing
                Else
                    RitornoSeriale = individuazioneRetry.ToList
                End If
            Else
                ' The message box is owned by the form named frmSearch when that form is open.
                MessageBox.Show(Application.OpenForms("frmSearch"), ex.Message, "WriteAndReadCOM")
                writelog(GetResource("806") + ex.Message)
                RitornoSeriale.Clear()
                RitornoSeriale = Nothing
            End If

        End Try


        If RitornoSeriale Is Nothing Then
            Return Nothing
        End If

        Return RitornoSeriale.ToArray
    End Function

    ''' <summary>
    ''' Expected total length of a serial reply from its first three bytes: address, function, and
    ''' the count or sub-code; it returns -1 for functions it does not know.
    ''' </summary>
    Private Shared Function ResponseLen(ByRef req As List(Of Byte), Optional reqLen As Integer = -1)

        Dim len = -1

        'Read request
        Select Case req(1)
            ' Read replies hold address, function, count, data and two CRC bytes, e.g. count 4
            ' gives 4 + 5 = 9 bytes.
            Case &H1, &H2, &H3, &H4
                len = req(2) + 5


            ' Single and multiple write replies echo a fixed 8-byte frame.
            Case &H5, &H6, &HF, &H10
                len = 8

            ' Sub-code 2 replies carry the requested bytes plus 5 framing bytes; sub-code 4
            ' replies are 5 bytes; any other sub-code leaves -1.
            Case &H14
                If req(2) = 2 Then
                    len = reqLen + 5

                ElseIf req(2) = 4 Then
                    len = 5

                End If


            ' The -1 result means the read loop only ends on timeout or end of stream.
            Case Else
                MessageBox.Show("func " + req(1).ToString)

        End Select

        Return len

    End Function


    ''' <summary>
    ''' Rewrites the device node of controller.xml with the given link settings, which Transmit
    ''' later reads back to reconnect over TCP.
    ''' </summary>
    Public Shared Sub XMLController(ip As String, port As String, timeout As String, ind As Integer, firmware As String, connection As String)

        ' The connection text is replaced by the ConnectionType member matching "tcp" or "com", so
        ' the saved value is that member converted to text, not the original text.
        If connection.ToLower.Contains("tcp") Then
            connection = ConnectionType.SocketTcp
        ElseIf connection.ToLower.Contains("com") Then
            connection = ConnectionType.Seriale
        End If

        Dim pf As String = My.Settings.DirectoryXml + "controller.xml"
        Dim xd As New Xml.XmlDocument
        xd.Load(pf)

        ' Only the first device element is rewritten; RemoveAll drops its attributes as well as
        ' its children before the six new elements are added.
        Dim device As Xml.XmlElement = xd.SelectSingleNode("descendant::device")
        device.RemoveAll()

        'aggiungo i nodi che contengono IP e Port come attributo
        Dim xmlIP As Xml.XmlElement = xd.CreateNode(Xml.XmlNodeType.Element, "IP", "")
        xmlIP.SetAttribute("value", ip)
        device.AppendChild(xmlIP)

        Dim xmlPort As Xml.XmlElement = xd.CreateNode(Xml.XmlNodeType.Element, "Port", "")
        xmlPort.SetAttribute("value", port)
        device.AppendChild(xmlPort)

        Dim xmlTimeout As Xml.XmlElement = xd.CreateNode(Xml.XmlNodeType.Element, "Timeout", "")
        xmlTimeout.SetAttribute("value", timeout)
        device.AppendChild(xmlTimeout)

        Dim xmlAddress As Xml.XmlElement = xd.CreateNode(Xml.XmlNodeType.Element, "Address", "")
        xmlAddress.SetAttribute("value", ind)
        device.AppendChild(xmlAddress)

        Dim xmlFirmware As Xml.XmlElement = xd.CreateNode(Xml.XmlNodeType.Element, "Firmware", "")
        xmlFirmware.SetAttribute("value", firmware)
        device.AppendChild(xmlFirmware)

        Dim xmlConnection As Xml.XmlElement = xd.CreateNode(Xml.XmlNodeType.Element, "Connection", "")
        xmlConnection.SetAttribute("value", connection)
        device.AppendChild(xmlConnection)

        ' Saving over the same file makes the new values the ones a later reconnect in Transmit
        ' uses.
        xd.Save(pf)

    End Sub

    ''' <summary>
    ''' Reads numByte bytes starting at a 24-bit address with function 0x14, sub-code 2, and returns
    ''' the payload or Nothing.
    ''' </summary>
    Public Shared Function readEprom(ind As String, inizio As Integer, numByte As Integer) As List(Of Byte)

        ' The three address bytes go out high byte first despite their names: 70000 gives 70000 \
        ' 65536 = 1, then 4464 \ 256 = 17, then 4464 - 4352 = 112, sent as 1, 17, 112.
        Dim indLsb As Integer = inizio \ (256 * 256)
        Dim indLmb As Integer = (inizio - indLsb * 256 * 256) \ 256
        Dim indMsb As Integer = (inizio - indLsb * 256 * 256 - indLmb * 256)

        Dim richiestaTx As New List(Of Byte)
        richiestaTx.Add(&H14)
        richiestaTx.Add(&H2)
        richiestaTx.Add(indLsb)
        richiestaTx.Add(indLmb)
        richiestaTx.Add(indMsb)
        richiestaTx.Add(numByte)

        ' numByte sits at index 5 here and at index 6 once Transmit adds the address, which is
        ' where the reply length is taken from.
        Dim result As Byte() = Transmit(richiestaTx, ind)

        ' Nothing without the error flag means the link failed, so the connection is marked lost;
        ' with the flag set, the device refused and the link stays up.
        If result Is Nothing And Not ErrorTransmitConfig Then
            isConnected = False
            Return Nothing

        ElseIf result Is Nothing And ErrorTransmitConfig Then
            Return Nothing

        Else

            Dim length As Integer = richiestaTx.Count

            Dim Stringe As String = ""

            For I As Integer = 0 To length - 1

                Stringe &= richiestaTx(I).ToString & " "

            Next


            ' The result is a copy of the payload Transmit extracted.
            Return New List(Of Byte)(result)
        End If


    End Function

    ''' <summary>
    ''' Writes the given bytes from a 24-bit address with function 0x14, sub-code 4; after any valid
    ''' reply the result is the single byte 0 that Transmit returns, and Nothing means failure.
    ''' </summary>
    Public Shared Function WriteEprom(ind As String, inizio As Integer, valori As Byte()) As List(Of Byte)


        ' Same high-first address split as readEprom, e.g. 300 gives 0, 1, 44.
        Dim indLsb As Integer = inizio \ (256 * 256)
        Dim indLmb As Integer = (inizio - indLsb * 256 * 256) \ 256
        Dim indMsb As Integer = (inizio - indLsb * 256 * 256 - indLmb * 256)

        'Scrittura valori
        Dim richiestaTx As New List(Of Byte)
        richiestaTx.Add(&H14)
        richiestaTx.Add(&H4)
        richiestaTx.Add(indLsb)
        richiestaTx.Add(indLmb)
        richiestaTx.Add(indMsb)
        richiestaTx.Add(valori.Count)

        For Each valore As Byte In valori
            richiestaTx.Add(Convert.ToInt16(valore))
        Next
        ' The body is function, sub-code, three address bytes, a count and the data, so the count
        ' byte must fit in one byte.
        Dim Result As Byte() = Transmit(richiestaTx, ind)

        Dim listResult As New List(Of Byte)
        ' Any non-Nothing result is returned as a list; Nothing follows the same link-lost versus
        ' device-error rule as the read helpers.
        If Result IsNot Nothing Then
            listResult = Result.ToList
        Else
            If Result Is Nothing And Not ErrorTransmitConfig Then
                isConnected = False
                Return Nothing
            ElseIf Result Is Nothing And ErrorTransmitConfig Then
                Return Nothing
            ElseIf listResult.Count = 0 And ErrorTransmitConfig Then
                listResult = Nothing
            End If
        End If

        Return listResult

    End Function

    ''' <summary>
    ''' Reads numByte registers from address inizio with function 0x04 and returns the payload bytes
    ''' or Nothing; Connect uses it with address 0 and count 1 to prove a TCP link.
    ''' </summary>
    Public Shared Function ReadRegister(ByVal ind As String, ByVal inizio As Integer, ByVal numByte As Integer) As List(Of Byte)

        ' Address and count are each split into high and low byte, high first: address 300 gives 1
        ' and 44.
        Dim indLsb As Int16 = inizio \ 256
        Dim indMsb As Int16 = inizio - indLsb * 256

        Dim nByteLmb As Integer = numByte \ 256
        Dim nByteMsb As Integer = numByte - nByteLmb * 256

        'Scrittura valori
        Dim richiestaTx As New List(Of Byte)
        richiestaTx.Add(&H4)
        richiestaTx.Add(indLsb)
        richiestaTx.Add(indMsb)
        richiestaTx.Add(nByteLmb)
        richiestaTx.Add(nByteMsb)
        ' The body carries no address; Transmit adds the unit byte for TCP or the address and CRC
        ' for serial.
        Dim Result As Byte() = Transmit(richiestaTx, ind)

        ' Nothing without the error flag marks the link as lost, which callers see through
        ' isConnected.
        If Result Is Nothing And Not ErrorTransmitConfig Then
            isConnected = False
            Return Nothing
        ElseIf Result Is Nothing And ErrorTransmitConfig Then
            Return Nothing
        Else

            Dim length As Integer = richiestaTx.Count

            Dim Stringe As String = ""

            For I As Integer = 0 To length - 1

                Stringe &= richiestaTx(I).ToString & " "

            Next

            Return New List(Of Byte)(Result)
        End If

    End Function


    ''' <summary>
    ''' Writes one 16-bit value to register inizio with function 0x06 and returns what the device
    ''' echoed after address and function, or Nothing.
    ''' </summary>
    Shared Function WriteRegister(ByVal ind As String, ByVal inizio As Integer, ByVal valore As Integer) As List(Of Byte)

        Dim indLsb As Int16 = inizio \ 256
        Dim indMsb As Int16 = inizio - indLsb * 256

        ' The value is split high byte first, e.g. 1000 gives 3 and 232.
        Dim valoreLmb As Integer = valore \ 256
        Dim valoreMsb As Integer = valore - valoreLmb * 256

        Dim Result As Byte()
        ' An 8-byte serial echo yields 3 bytes from Transmit, because write replies carry no count
        ' byte.
        Result = Transmit(New List(Of Byte) From {&H6, indLsb, indMsb, valoreLmb, valoreMsb}, ind)

        If Result Is Nothing And Not ErrorTransmitConfig Then
            isConnected = False
            Return Nothing

        ElseIf Result Is Nothing And ErrorTransmitConfig Then
            Return Nothing

        Else

            Return New List(Of Byte)(Result)

        End If

    End Function


    ''' <summary>
    ''' Writes consecutive registers from inizio with function 0x10, taking valori as big-endian
    ''' pairs, and returns the echoed bytes or Nothing.
    ''' </summary>
    Shared Function WriteRegisters(ByVal ind As String, ByVal inizio As Integer, ByVal valori As Byte()) As List(Of Byte)

        Dim indLsb As Int16 = inizio \ 256
        Dim indMsb As Int16 = inizio - indLsb * 256

        ' Register count is half the byte count, e.g. 6 bytes give 3 registers sent as 0, 3.
        Dim nRegMsb As Int16 = (valori.Count / 2) \ 256
        Dim nRegLsb As Int16 = (valori.Count / 2) - nRegMsb * 256

        'Scrittura valori

        Dim richiestaTx As New List(Of Byte)
        richiestaTx.Add(&H10)
        richiestaTx.Add(indLsb)
        richiestaTx.Add(indMsb)
        richiestaTx.Add(nRegMsb)
        richiestaTx.Add(nRegLsb)
        ' After the register count comes the byte count, then the raw data bytes.
        richiestaTx.Add(valori.Count)
        For Each valore As Byte In valori
            richiestaTx.Add(Convert.ToInt16(valore))
        Next
        Dim Result As Byte() = Transmit(richiestaTx, ind)

        If Result Is Nothing And Not ErrorTransmitConfig Then
            isConnected = False
            Return Nothing

        ElseIf Result Is Nothing And ErrorTransmitConfig Then
            Return Nothing

        Else

            Return New List(Of Byte)(Result)

        End If


    End Function


    ''' <summary>
    ''' Sets the text of status-bar item position on frmDiagram; positions 0 to 3 are used as text
    ''' slots here.
    ''' </summary>
    Public Shared Sub writeStatusBar(text As String, ByRef position As Integer)

        frmDiagram.statusbar_general.Items(position).Text = text

    End Sub

    ''' <summary>
    ''' Drives status-bar item 4 as a progress bar, e.g. (40, "Loading ") shows "Loading 40 %"; the
    ''' pair (0, "") resets it to empty.
    ''' </summary>
    Public Shared Sub updateProgressbar(value As Integer, testo As String)

        If value = 0 And testo = "" Then
            TryCast(frmDiagram.statusbar_general.Items(4), Telerik.WinControls.UI.RadProgressBarElement).Value1 = 0
            TryCast(frmDiagram.statusbar_general.Items(4), Telerik.WinControls.UI.RadProgressBarElement).TextElement.Text = ""
        Else
            TryCast(frmDiagram.statusbar_general.Items(4), Telerik.WinControls.UI.RadProgressBarElement).Value1 = value
            TryCast(frmDiagram.statusbar_general.Items(4), Telerik.WinControls.UI.RadProgressBarElement).TextElement.Text = testo & value.ToString + " %"
            ' DoEvents repaints the bar while the caller is still busy on the UI thread.
            Application.DoEvents()
        End If

    End Sub

    ''' <summary>
    ''' Reads an image through the file system, so that the paths written with "\" open under Mono too.
    ''' </summary>
    Public Shared Function LoadImage(path As String) As Image
        ' Reading all bytes first means no file handle stays open while the image is in use.
        Return Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(path)))
    End Function

    ''' <summary>
    ''' Every message goes to the daily file log, but ones containing "ReadRegister" are kept out of
    ''' the on-screen tree to avoid flooding it.
    ''' </summary>
    Public Shared Sub writelog(text As String)
        writeFileLog(text)

        ' Each entry becomes an expanded node with its time as a child, scrolled into view.
        If Not text.Contains("ReadRegister") Then
            Dim timestamp As New Telerik.WinControls.UI.RadTreeNode(Date.Now.ToString)
            Dim child As New List(Of Telerik.WinControls.UI.RadTreeNode)
            child.Add(timestamp)
            Dim mynode As New Telerik.WinControls.UI.RadTreeNode(text, child.ToArray)
            mynode.Expanded = True
            frmDiagram.radtreeview_log.Nodes.Add(mynode)
            timestamp.EnsureVisible()
            mynode.EnsureVisible()
        End If

    End Sub

    ''' <summary>
    ''' Appends a timestamped line to one log file per day when logging is enabled; failures only
    ''' show a message.
    ''' </summary>
    Public Shared Sub writeFileLog(message As String)
        ' The setting is read from Settings.xml once and cached, so changing it needs LogToFile
        ' reset to Nothing.
        If Not LogToFile.HasValue Then
            LogToFile = f_letturaOpzioniBoolean("logtofile")
        End If

        If LogToFile Then
            Dim LogFolder As String = My.Settings.DirectoryLogFiles
            ' The file name is log followed by year, month and day in digits, inside the
            ' configured log folder.
            Dim LogFullPath As String = String.Format("{0}\log{1:yyyyMMdd}.txt", LogFolder, Date.Now)

            Dim logStream As FileStream = Nothing
            Dim logWriter As StreamWriter = Nothing
            Try
                If Not Directory.Exists(LogFolder) Then
                    Directory.CreateDirectory(LogFolder)
                End If
                logStream = New FileStream(LogFullPath, FileMode.Append)
                logWriter = New StreamWriter(logStream)

                logWriter.WriteLine(String.Format("{0:dd/MM/yyyy HH:mm:ss}:{1}", Date.Now, message))
            Catch ex As Exception
                MessageBox.Show(GetResource("847"))
            Finally
                ' Both writer and stream are closed in Finally so the file is released even when
                ' writing fails.
                If logWriter IsNot Nothing Then
                    logWriter.Close()
                End If
                If logStream IsNot Nothing Then
                    logStream.Close()
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Looks up a boolean setting by its description in Settings.xml, defaulting to True when no
    ''' element matches.
    ''' </summary>
    Public Shared Function f_letturaOpzioniBoolean(param As String) As Boolean?
        Dim ritorno As Boolean? = True

        Dim xd As New XmlDocument
        Dim pf As String = My.Settings.DirectoryXml + "Settings.xml"
        xd.Load(pf)
        Dim xndlavoro As XmlNodeList
        xndlavoro = xd.SelectNodes("Settings/Element")
        ' Every element is checked, so when descriptions repeat the last match wins.
        For Each el As XmlElement In xndlavoro
            If el.GetAttribute("description") = param Then
                ritorno = el.GetAttribute("value")
            End If
        Next

        Return ritorno
    End Function

    ''' <summary>
    ''' Formats bytes as two-digit uppercase hex each followed by a space, e.g. {10, 255} gives "0A
    ''' FF ".
    ''' </summary>
    Public Shared Function deviceMessageToString(message As Byte()) As String
        Dim ex As New System.Text.StringBuilder("")

        For Each singleByte In message
            Dim formatData As String = String.Format("{0,2:X2} ", singleByte)
            ex.Append(formatData)
        Next

        Return ex.ToString
    End Function

    ''' <summary>
    ''' Shows the last connected device in slot 0 and "Disconnected" in slot 1 and clears slots 2
    ''' and 3; nothing changes when no device was recorded.
    ''' </summary>
    Public Shared Sub UpdateStatusBarError()
        'quando perdo la connesione aggiorno la statusbar

        If ultimoDeviceCollegato IsNot Nothing Then

            ' The second slot text is the port name for serial devices and the IP for TCP devices.
            Select Case ultimoDeviceCollegato.TipoConnessione
                Case ConnectionType.Seriale
                    writeStatusBar(String.Format("{0} - {1} - ID:{2}", ultimoDeviceCollegato.Name, ultimoDeviceCollegato.SerialPortName, ultimoDeviceCollegato.Id), 0)
                Case ConnectionType.SocketTcp
                    writeStatusBar(String.Format("{0} - {1} - ID:{2}", ultimoDeviceCollegato.Name, ultimoDeviceCollegato.Ip, ultimoDeviceCollegato.Id), 0)

            End Select

            writeStatusBar("Disconnected", 1)
            writeStatusBar("", 2)
            writeStatusBar("", 3)

        End If

    End Sub

End Class
