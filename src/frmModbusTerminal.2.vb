' A Modbus terminal form: the user picks a function, device address, start address and count or
' value, and runSend builds the request bytes and passes them to TransmitModbusTerminal. That
' function frames them for the active connection (the address byte plus COMAppendCRC16 for serial,
' an MBAP header for TCP), exchanges them with the device and returns the reply. The reply is
' shown as hex in TextBox_Footer and, for functions 3 and 4, also handed to the multi-register
' panel. The Loop button starts a thread that keeps marshalling runSend onto the UI thread and
' shows each round-trip time. The shared trdStop flag and the trd reference stop that thread.
Imports System.Reflection
Imports System.ComponentModel
Imports Telerik.WinControls.UI
Imports System.IO.Ports
Imports System.Xml
Imports System.Threading
Imports System.Net.Sockets

Partial Public Class frmModbusTerminal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True means no loop is running. Button_Loop and Button_Stop set it to stop the loop, and
    ''' ThreadStart sets it itself when a send throws.
    ''' </summary>
    Private trdStop As Boolean = True
    ''' <summary>
    ''' Holds the hex text of the last reply. runSend builds it and InvokeTextFooter copies it into
    ''' TextBox_Footer.
    ''' </summary>
    Dim textFooter As String = ""


    ''' <summary>
    ''' Device address passed to the constructor; the Load handler copies it into TextBox_ADD, which
    ''' runSend reads on each send.
    ''' </summary>
    Private address As String = ""

    ''' <summary>
    ''' Number of data bytes appended for the multiple-write functions, taken from TextBox_CNT and
    ''' stored in _lung_tx.
    ''' </summary>
    Private Property lung_tx As Integer
        Get
            Return _lung_tx
        End Get
        Set(value As Integer)
            _lung_tx = value
        End Set
    End Property

#Region "public sub"

    Public Sub New(ByVal _address As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        address = _address

    End Sub

    ''' <summary>
    ''' Button and checkbox captions come from resource keys. Label4 changes only for "italian" and
    ''' "english"; any other language keeps its current text.
    ''' </summary>
    Public Sub SetLanguage()

        Button_Send.Text = GetResource("460")
        Button_Loop.Text = GetResource("461")
        CheckBox_StopOnError.Text = GetResource("462")
        Button_Stop.Text = GetResource("463")

        If language = "italian" Then
            Label4.Text = "Numero"
        ElseIf language = "english" Then
            Label4.Text = "Number of registers"
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Fills cmb_in_0 with the value formats and copies the same list into cmb_in_1 through
    ''' cmb_in_31. It then selects function 0, which hides both panels through
    ''' ComboBox_Function_SelectedIndexChanged, and applies the language texts.
    ''' </summary>
    Private Sub frmModbusTerminal_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Label101.Text = GetResource("464")


        cmb_in_0.Items.Add("Bin")
        cmb_in_0.Items.Add("Hex")
        cmb_in_0.Items.Add("uInt16")
        cmb_in_0.Items.Add("Int16")
        cmb_in_0.Items.Add("UInt32_BigEndian")
        cmb_in_0.Items.Add("UInt32_LittleEndian")
        cmb_in_0.Items.Add("UInt32_BigEndian BS")
        cmb_in_0.Items.Add("UInt32_LittleEndian BS")
        cmb_in_0.Items.Add("Int32_BigEndian")
        cmb_in_0.Items.Add("Int32_LittleEndian")
        cmb_in_0.Items.Add("Int32_BigEndian BS")
        cmb_in_0.Items.Add("Int32_LittleEndian BS")
        cmb_in_0.Items.Add("Flt32_BigEndian")
        cmb_in_0.Items.Add("Flt32_LittleEndian")
        cmb_in_0.Items.Add("Flt32_BigEndian BS")
        cmb_in_0.Items.Add("Flt32_LittleEndian BS")
        cmb_in_0.Items.Add("ASCII")

        ' The upper bound is Count - 1, so the array holds exactly the 17 entries added above. The
        ' same array fills every other combo.
        Dim myArray(cmb_in_0.Items.Count - 1) As Object
        cmb_in_0.Items.CopyTo(myArray, 0)

        cmb_in_1.Items.AddRange(myArray)
        cmb_in_2.Items.AddRange(myArray)
        cmb_in_3.Items.AddRange(myArray)
        cmb_in_4.Items.AddRange(myArray)
        cmb_in_5.Items.AddRange(myArray)
        cmb_in_6.Items.AddRange(myArray)
        cmb_in_7.Items.AddRange(myArray)
        cmb_in_8.Items.AddRange(myArray)
        cmb_in_9.Items.AddRange(myArray)
        cmb_in_10.Items.AddRange(myArray)
        cmb_in_11.Items.AddRange(myArray)
        cmb_in_12.Items.AddRange(myArray)
        cmb_in_13.Items.AddRange(myArray)
        cmb_in_14.Items.AddRange(myArray)
        cmb_in_15.Items.AddRange(myArray)
        cmb_in_16.Items.AddRange(myArray)
        cmb_in_17.Items.AddRange(myArray)
        cmb_in_18.Items.AddRange(myArray)
        cmb_in_19.Items.AddRange(myArray)
        cmb_in_20.Items.AddRange(myArray)
        cmb_in_21.Items.AddRange(myArray)
        cmb_in_22.Items.AddRange(myArray)
        cmb_in_23.Items.AddRange(myArray)
        cmb_in_24.Items.AddRange(myArray)
        cmb_in_25.Items.AddRange(myArray)
        cmb_in_26.Items.AddRange(myArray)
        cmb_in_27.Items.AddRange(myArray)
        cmb_in_28.Items.AddRange(myArray)
        cmb_in_29.Items.AddRange(myArray)
        cmb_in_30.Items.AddRange(myArray)
        cmb_in_31.Items.AddRange(myArray)

        ' Index 2 is "uInt16", the default format before copia_tip_in runs.
        cmb_in_0.SelectedIndex = 2 'UInt16
        copia_tip_in()
        Me.Text = "Terminal"

        ComboBox_Function.SelectedIndex = 0

        SetLanguage()

        TextBox_ADD.Text = address


    End Sub

    Private Sub Button_Send_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Send.Click

        runSend()

    End Sub


    ''' <summary>
    ''' Works as a toggle: a click while a loop is running only sets trdStop and returns, so the
    ''' running thread ends after its current pass.
    ''' </summary>
    Private Sub Button_Loop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Loop.Click

        If trdStop = False Then
            trdStop = True
            Return
        End If

        trdStop = False

        trd = New Thread(AddressOf ThreadStart)
        ' A foreground thread keeps the process alive until the loop ends.
        trd.IsBackground = False
        trd.Start()

    End Sub

    Private Sub ThreadStart()


        ' The identity check ends an older thread if Loop is stopped and started again quickly:
        ' trd then points to the new thread, even though trdStop is False again.
        While trdStop = False AndAlso trd Is Thread.CurrentThread

            Try

                ' DateAndTime.Timer counts seconds since midnight, so aTempo is the elapsed time
                ' in seconds, shown with 4 decimals by InvokeTempo.
                tempo = DateAndTime.Timer

                ' Invoke blocks until runSend has finished on the UI thread, so the measured time
                ' covers the whole send and receive. An exception from it ends the loop through
                ' the Catch.
                ComboBox_Function.Invoke(New MethodInvoker(AddressOf runSend))

                aTempo = DateAndTime.Timer - tempo

                TextBox_Stop.Invoke(New MethodInvoker(AddressOf InvokeTempo))

            Catch ex As Exception
                trdStop = True
            End Try

        End While

    End Sub

    Private Sub InvokeTempo()
        TextBox_Stop.Text = String.Format("{0:n4}", aTempo)
    End Sub

    Private Sub InvokeTextFooter()
        TextBox_Footer.Text = textFooter
    End Sub

    Private Sub Button_Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Stop.Click

        trdStop = True

    End Sub

    Private Sub runSend()

        textFooter = ""

        ' Clears the footer before sending, so a failed exchange leaves it empty rather than
        ' showing the previous reply.
        TextBox_Footer.Invoke(New MethodInvoker(AddressOf InvokeTextFooter))

        ' For functions 3 and 4 the panel is set up from the start address and count before the
        ' frame is built. The count bytes below then come from n_tot_reg instead of
        ' TextBox_number.
        If ComboBox_Function.SelectedIndex = 3 Or ComboBox_Function.SelectedIndex = 4 Then
            imposta_Panel_multi_03_04(CSng(Val(TextBox_start.Text)), CByte(Val(TextBox_number.Text)))
        End If

        Dim TX_byte As New List(Of Byte)
        Dim Add As Integer = CInt(TextBox_ADD.Text)

        ' Indexes 1 to 6 are sent as Modbus function codes 1 to 6. Indexes 7 and 8 become 15 and
        ' 16, the multiple coil and multiple register writes. Index 0 adds no function byte.
        Select Case ComboBox_Function.SelectedIndex
            Case 1 To 6
                TX_byte.Add(CByte(ComboBox_Function.SelectedIndex))
            Case 7, 8
                TX_byte.Add(CByte(ComboBox_Function.SelectedIndex + 8))
        End Select

        ' Splits the start address into a big-endian high and low byte. For example, 300 gives s1
        ' = 1 and s0 = 44.
        Dim s1 As Integer = CInt(Int(Val(TextBox_start.Text) / 256))
        TX_byte.Add(CByte(s1))
        Dim s0 As Integer = CInt(Val(TextBox_start.Text.ToString) - (s1 * 256))
        TX_byte.Add(CByte(s0))

        ' For function 6 the second word is the register value itself; for every other function it
        ' is the register or coil count.
        If ComboBox_Function.SelectedIndex <> 6 Then

            Dim n1 As Integer
            Dim n0 As Integer
            If ComboBox_Function.SelectedIndex = 3 Or ComboBox_Function.SelectedIndex = 4 Then
                n1 = CInt(Int(n_tot_reg / 256))
                n0 = CInt(n_tot_reg - (n1 * 256))
            Else
                n1 = CInt(Int(Val(TextBox_number.Text) / 256))
                n0 = CInt(Val(TextBox_number.Text.ToString) - (n1 * 256))
            End If

            TX_byte.Add(CByte(n1))
            TX_byte.Add(CByte(n0))

        Else
            'funzione 06 preset single register

            Dim n1 As Single = CSng(Val(TextBox_number.Text))
            ' A negative value is turned into its 16-bit two's complement. For example, -2 becomes
            ' 65534, which is sent as 255, 254.
            If n1 < 0 Then n1 = 65536.0! + n1

            Dim n1b As Integer = CInt(Int(n1 / 256))
            TX_byte.Add(CByte(n1b))
            Dim n0b As Integer = CInt(n1 - (n1b * 256))
            TX_byte.Add(CByte(n0b))

        End If

        ' For the multiple writes a byte count from TextBox_CNT follows, then that many data
        ' bytes. They come from TextBox_Data7 onward (j = 1 maps to TextBox_Data7), searched
        ' through all nested controls. Text that does not convert to a Byte throws.
        Select Case ComboBox_Function.SelectedIndex
            Case 7, 8, 32

                Dim c0 As Integer = CInt(TextBox_CNT.Text)
                TX_byte.Add(CByte(c0))
                lung_tx = CInt(TextBox_CNT.Text)

                For j As Integer = 1 To lung_tx
                    TX_byte.Add(CType(TryCast(Me.Controls.Find("TextBox_Data" + (j + 6).ToString, True)(0), TextBox).Text, Byte))
                Next

            Case 20

                ' Branches on the high byte of the start address. The "2" case overwrites the
                ' sixth byte of the frame (index 5) with 7 and appends only the count byte.
                Select Case s1
                    Case "4"
                        Dim c0 As Integer = CInt(TextBox_CNT.Text)
                        TX_byte.Add(CByte(c0))
                        lung_tx = CInt(TextBox_CNT.Text)

                        For j As Integer = 1 To lung_tx
                            TX_byte.Add(CType(TryCast(Me.Controls.Find("TextBox_Data" + (j + 6).ToString, True)(0), TextBox).Text, Byte))
                        Next
                    Case "2"
                        TX_byte(5) = 7
                        Dim c0 As Integer = CInt(TextBox_CNT.Text)
                        TX_byte.Add(CByte(c0))
                End Select

            Case Else

        End Select

        ' The returned array starts with the device address, followed by the reply PDU for TCP and
        ' the raw serial reply for serial. The result is Nothing on a failed exchange or an
        ' exception reply.
        Dim MB_byte() As Byte = TransmitModbusTerminal(TX_byte, CStr(Add))

        'solo ora che ritorno dopo aver inviato modbus invio il codice
        If MB_byte IsNot Nothing Then

            ' Only a reply that is not Nothing reaches the register panel and the footer.
            If ComboBox_Function.SelectedIndex = 3 Or ComboBox_Function.SelectedIndex = 4 Then
                compila_panel_multi_03_04(MB_byte)
            End If

            ' Each reply byte is converted by Compilatore.DecToHex and followed by a space.
            For Each i As Byte In MB_byte
                textFooter += Compilatore.DecToHex(i) + " "
            Next

            TextBox_Footer.Invoke(New MethodInvoker(AddressOf InvokeTextFooter))

        End If


    End Sub

    ''' <summary>
    ''' Adds the transport framing to the request bytes in StringaTX (the list itself is changed)
    ''' and returns the reply. For connection types other than serial and TCP it falls through and
    ''' returns Nothing.
    ''' </summary>
    Private Function TransmitModbusTerminal(ByVal StringaTX As List(Of Byte), ByVal Ind As String) As Byte()

        Dim frame() As Byte
        Dim fileName As String
        Dim xmlDoc As XmlDocument

        fileName = My.Settings.DirectoryXml + "controller.xml"

        xmlDoc = New XmlDocument()
        ' With no resolver, external resources referenced by controller.xml are not fetched while
        ' loading. The file is read only for the TCP reconnect below.
        xmlDoc.XmlResolver = Nothing
        xmlDoc.Load(fileName)

        If ConnectionType = Miralor.Device.ConnectionType.Seriale Then
            ' The first serial send opens the shared port lazily on the first listed port, at 9600
            ' baud, 8 data bits, no parity, one stop bit and 2-second timeouts. Later sends reuse
            ' it; with no ports present the index throws.
            If Generic.SerialPort Is Nothing Then

                Generic.SerialPort = New System.IO.Ports.SerialPort()
                Generic.SerialPort.PortName = System.IO.Ports.SerialPort.GetPortNames()(0)
                Generic.SerialPort.BaudRate = 9600
                Generic.SerialPort.Handshake = Handshake.None
                Generic.SerialPort.Parity = Parity.None
                Generic.SerialPort.DataBits = 8
                Generic.SerialPort.StopBits = StopBits.One
                Generic.SerialPort.Encoding = System.Text.Encoding.GetEncoding(28591)
                Generic.SerialPort.ReadTimeout = 2000
                Generic.SerialPort.WriteTimeout = 2000
                Generic.SerialPort.Open()

            End If

            ' The serial frame puts the address byte first, then the request, then the CRC from
            ' COMAppendCRC16. Byte.Parse throws for an address above 255.
            StringaTX.Insert(0, Byte.Parse(Ind))

            'CRC son sempre inseriti dall'algoritmo int16 --> byte[] al posto di byte.parse
            frame = StringaTX.ToArray

            frame = COMAppendCRC16(frame)


            Dim response As Byte()
            ' A reply shorter than two bytes causes one resend, and the second result is returned
            ' unchecked.
            response = WriteAndReadCOM(frame, False)

            If Not response Is Nothing Then
                If response.Length < 2 Then
                    response = WriteAndReadCOM(frame, False)
                End If
                Return response

            Else
                Return Nothing
            End If

        ElseIf ConnectionType = Miralor.Device.ConnectionType.SocketTcp Then

            If Generic.TcpClient Is Nothing OrElse Generic.TcpClient.Client Is Nothing Then
                Return Nothing
            End If

            ' The header is built by inserting at the front, so the final order is transaction
            ' 0,0, protocol 0,0, length high and low, then unit id and request. The length counts
            ' unit id plus request: a function 3 read gives 6, so the header is 00 00 00 00 00 06.
            StringaTX.Insert(0, CByte(Ind))

            Dim i As Integer = StringaTX.Count
            StringaTX.Insert(0, CType((i Mod 256), Byte))
            StringaTX.Insert(0, CType((i \ 256), Byte))

            StringaTX.Insert(0, CByte(&H0))
            StringaTX.Insert(0, CByte(&H0))

            StringaTX.Insert(0, CByte(&H0))
            StringaTX.Insert(0, CByte(&H0))


            ' modBus TCP

            ' 1 - cancellazione buffer reception losca
            Dim _buffer(150) As Byte
            ' Drains bytes left over from earlier exchanges so that the Read below returns this
            ' request's reply.
            While (Generic.TcpClient.GetStream.DataAvailable)

                ' c'e' qualcosa nel buffer di receive
                Dim _num As Integer = Generic.TcpClient.GetStream.Read(_buffer, 0, _buffer.Length)

            End While

            ' 2 - send & receive

            Dim response As List(Of Byte) = New List(Of Byte)

            ' provo updating TcpClient.Connection
            Dim poll = Generic.TcpClient.Client.Poll(1000, SelectMode.SelectRead)
            ' A socket that polls readable while having nothing available has been closed by the
            ' peer. It is reopened with the IP, port, timeout and address read from
            ' controller.xml.
            Dim available = (Generic.TcpClient.Client.Available = 0)
            If (poll And available) Then
                ' update connection
                Dim _IP_TCP As String = CType(xmlDoc.SelectSingleNode("descendant::IP"), XmlElement).GetAttribute("value")
                Dim _PORT_TCP As String = CType(xmlDoc.SelectSingleNode("descendant::Port"), XmlElement).GetAttribute("value")
                Dim _TimeOut As String = CType(xmlDoc.SelectSingleNode("descendant::Timeout"), XmlElement).GetAttribute("value")
                Dim _Address As String = CType(xmlDoc.SelectSingleNode("descendant::Address"), XmlElement).GetAttribute("value")

                Connect(Device.ConnectionType.SocketTcp, _IP_TCP, _PORT_TCP, _TimeOut, "", "", _Address, 8, StopBits.One, Parity.None, Handshake.None)

            End If

            Generic.TcpClient.ReceiveTimeout = timeoutSocket
            Dim nwStream As NetworkStream
            Try
                nwStream = Generic.TcpClient.GetStream()
            Catch ex As Exception
                MessageBox.Show(GetResource("832"))
                Return Nothing 'esci
            End Try

            ' A single Read takes whatever has arrived, up to 151 bytes, and waits at most
            ' timeoutSocket.
            If nwStream.CanWrite And nwStream.CanRead Then

                nwStream.Write(StringaTX.ToArray(), 0, StringaTX.Count)

                Dim bytesToRead(150) As Byte
                Dim bytesRead As Integer
                Try
                    ' bloccante con timeout su tcp
                    bytesRead = nwStream.Read(bytesToRead, 0, bytesToRead.Length)
                Catch ex As Exception
                    MessageBox.Show(GetResource("832"))
                    Return Nothing 'esci
                End Try

                ' converto Bytes ricevuti (altrimenti e' il terminale che si ferma!!!)

                'Evitar control MB response protocol ||(1st*256+2nd <> 0000)


                If bytesToRead(7) >= &H80 Then
                    ' errore in risposta
                    Return Nothing
                Else
                    ' modbus OK

                    For j As Integer = 6 To bytesRead - 1

                        ' Bytes from index 6 on are returned: unit id plus PDU, the same shape as
                        ' a serial reply without its CRC.
                        Dim dato1 As String = Hex(bytesToRead(j))
                        response.Add(bytesToRead(j))
                    Next j
                    Return response.ToArray

                End If
            Else

                ' When the stream cannot both read and write, a single byte holding the code of
                ' "h" is returned instead of a reply.
                Return {CByte(AscW("h"c))}

            End If

        End If

    End Function

    ''' <summary>
    ''' Arranges the form for the chosen function, and overwrites the Label4 text set by
    ''' SetLanguage. For 3 and 4 the register panel is reset and shown, and Send and Loop are
    ''' disabled. For 7 and 8 the data-entry panel is shown. For 5 and 6 Label4 reads "Value", since
    ''' TextBox_number then carries the value to write.
    ''' </summary>
    Private Sub ComboBox_Function_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox_Function.SelectedIndexChanged

        Select Case Me.ComboBox_Function.SelectedIndex
            Case 0
                Panel_multi.Visible = False
                Panel_multi_03_04.Visible = False
                Button_Loop.Enabled = True
                Button_Send.Enabled = True
            Case 1 To 6
                Panel_multi.Location = New System.Drawing.Point(599, 376)
                Panel_multi.Visible = False

                If ComboBox_Function.SelectedIndex = 5 Or ComboBox_Function.SelectedIndex = 6 Then
                    Label4.Text = "Value"
                Else
                    Label4.Text = "N°Reg/Coil"
                End If

                If ComboBox_Function.SelectedIndex = 3 Or ComboBox_Function.SelectedIndex = 4 Then
                    Panel_multi_03_04.Location = New System.Drawing.Point(10, 74)
                    resetta_Panel_multi_03_04()
                    Panel_multi_03_04.Visible = True
                    Button_Loop.Enabled = False
                    Button_Send.Enabled = False
                Else
                    Panel_multi_03_04.Visible = False
                    Button_Loop.Enabled = True
                    Button_Send.Enabled = True
                End If
            Case 7, 8
                Panel_multi.Location = New System.Drawing.Point(10, 74)
                Panel_multi.Visible = True
                Panel_multi_03_04.Location = New System.Drawing.Point(377, 94)
                Panel_multi_03_04.Visible = False
                Label4.Text = "N°Reg/Coil"
                Button_Loop.Enabled = True
                Button_Send.Enabled = True
        End Select


    End Sub

End Class
