' Scans a range of Modbus slave addresses from a Windows form, sending each one a read request for
' the chosen function, start register and register count, and listing in the result box each
' address that answers. btn_scan_Click builds the request body and loops over the addresses.
' TransmitModbusScan prefixes the slave address and sends the frame over whichever link the shared
' ConnectionType selects, returning the reply bytes or Nothing. Both links are shared state: a
' serial port in Generic.SerialPort, opened here on first use, and a TCP client in
' Generic.TcpClient, which must already be connected.
Imports System.IO
Imports System.IO.Ports
Imports System.Net.Sockets
Imports System.Xml

Public Class frmScanMaster

    Public TcpClient As TcpClient

    Private Sub frmScanMaster_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        '------------------------------------------------
        cmb_function.Items.Add("03 - Read holding registers")
        ' The order of these items matters, because btn_scan_Click maps index 0 to function 3 and
        ' index 1 to function 4.
        cmb_function.Items.Add("04 - Read input registers")

        ' Selecting index 0 up front ensures a function is chosen before the first scan.
        cmb_function.SelectedIndex = 0
        '------------------------------------------------
        Label7.Text = GetResource("872")
        Label1.Text = GetResource("876")
        Label2.Text = GetResource("877")
        Label3.Text = GetResource("878")
        Label4.Text = GetResource("879")
        Label5.Text = GetResource("880")
        Label6.Text = GetResource("881")
        btn_clear.Text = GetResource("882")
    End Sub


    Private Sub btn_scan_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_scan.Click

        Dim array_ind() As Byte
        Dim StringaTX As New List(Of Byte)
        '----------------------------------------------------------------------------------
        Dim first_add As Byte = 0 ' Indirizzo Iniziale
        Dim last_add As Byte = 0 ' Indirizzo Finale
        Dim Function_scan As Byte = 0 ' Funzione Modbus
        '----------------------------------------------------------------------------------
        Dim Lsb_num As Byte = 0
        Dim Msb_num As Byte = 0
        Dim lsb_st As Byte = 0
        Dim MSB_st As Byte = 0
        Dim val_start As UShort = 0 ' Registro Partenza
        Dim val_num As UShort = 0 ' Numero Registri
        '----------------------------------------------------------------------------------
        Dim ind_trovato As Byte = 0 ' Inizializzo il numero di indirizzi trovati

        ' Val parses the text as a number and CType then narrows it to Byte, so addresses must lie
        ' in 0 to 255; a value outside that range makes the conversion throw.
        first_add = CType(Val(txt_first_add.Text), Byte) : last_add = CType(Val(txt_last_add.Text), Byte) ' Indirizzo Iniziale e Finale

        ' The scan runs synchronously in the click handler; the button stays disabled until the
        ' loop ends and is re-enabled at the bottom.
        btn_scan.Enabled = False
        '----------------------------------------------------------------------------------
        ' prendo il tipo di funzione
        If cmb_function.SelectedIndex = 0 Then
            Function_scan = 3
        ElseIf cmb_function.SelectedIndex = 1 Then
            Function_scan = 4
        End If

        '----------------------------------------------------------------------------------
        ' inizializzo il risultato
        txt_result.AppendText(GetResource("873") + vbCrLf)
        '----------------------------------------------------------------------------------

        For HH As Integer = first_add To last_add

            ' The address equal to Tabella_caratteri.ind_dev is reported with its own message and
            ' counted as found without sending it any request.
            If HH = Tabella_caratteri.ind_dev Then ' Controllo il Master
                ind_trovato += 1
                txt_result.AppendText("--> " + GetResource("875") + HH.ToString + vbCrLf)
            Else

                StringaTX.Clear()

                StringaTX.Add(Function_scan)												' Funzione
                val_start = CType(Val(txt_start_reg.Text), UShort) ' Start_reg dec
                ' The start register is split big-endian: for 300, Int(300 / 256) gives MSB 1 and
                ' 300 - 256 gives LSB 44.
                MSB_st = CType(Int(val_start / 256), Byte)									' MSB start_reg
                lsb_st = CType(val_start - (MSB_st * 256), Byte)            			    ' LSB start_reg
                StringaTX.Add(MSB_st)												        ' MSB start_reg
                StringaTX.Add(lsb_st)														' LSB start_reg

                val_num = CType(Val(txt_num_reg.Text), UShort) ' Number_reg dec
                ' The register count is split the same way, so 10 becomes MSB 0 and LSB 10; the
                ' body is now function, start high, start low, count high, count low.
                Msb_num = CType(Int(val_num / 256), Byte)									' MSB Number_reg
                Lsb_num = CType(val_num - (Msb_num * 256), Byte)            			    ' LSB Number_reg
                StringaTX.Add(Msb_num)												        ' MSB Number_reg
                StringaTX.Add(Lsb_num)														' LSB Number_reg

                ' HH is passed as text and parsed back to a byte inside TransmitModbusScan; any
                ' reply that is not Nothing counts as a device found.
                array_ind = TransmitModbusScan(StringaTX, HH)

                If array_ind IsNot Nothing Then
                    ind_trovato += 1
                    txt_result.AppendText("--> " + GetResource("874") + HH.ToString + vbCrLf)
                End If
            End If
        Next

        '----------------------------------------------------------------------------------
        ' controllo se non ho trovato schede
        If ind_trovato = 0 Then
            txt_result.AppendText(" 0" + vbCrLf)
        End If
        '----------------------------------------------------------------------------------
        btn_scan.Enabled = True
    End Sub

    Private Function TransmitModbusScan(ByVal StringaTX As List(Of Byte), ByVal Ind As String) As Byte()

        Dim FileControllerXml As String = My.Settings.DirectoryXml & "controller.xml"
        Dim xmlfile As XmlDocument
        xmlfile = New XmlDocument()
        xmlfile.XmlResolver = Nothing
        xmlfile.Load(FileControllerXml)


        If ConnectionType = Device.ConnectionType.Seriale Then

            'Configure serial port
            If Generic.SerialPort Is Nothing Then
                ' The port is configured and opened only when none exists yet, so later scans
                ' reuse it. It takes the first name from GetPortNames at 9600 baud, 8 data bits,
                ' no parity, one stop bit, with 2-second timeouts; code page 28591 is ISO-8859-1,
                ' which maps each byte 0 to 255 to one character.
                Generic.SerialPort = New SerialPort
                Generic.SerialPort.PortName = System.IO.Ports.SerialPort.GetPortNames()(0)
                Generic.SerialPort.BaudRate = 9600
                Generic.SerialPort.Handshake = Handshake.None
                Generic.SerialPort.Parity = Parity.None
                Generic.SerialPort.DataBits = 8
                Generic.SerialPort.StopBits = StopBits.One
                Generic.SerialPort.Encoding = System.Text.Encoding.GetEncoding(28591)
                Generic.SerialPort.ReadTimeout = 2000
                Generic.SerialPort.WriteTimeout = 2000
                '-----------------------------
                Generic.SerialPort.Open()
                '-----------------------------
            End If

            '----------------------------------------
            ' inserisco indirizzo slave come primo valore
            StringaTX.Insert(0, Byte.Parse(Ind))
            '----------------------------------------
            Dim data() As Byte = StringaTX.ToArray
            ' The frame is now slave address followed by the body, and it passes through
            ' Compilatore.COMAppendCRC16 before being written.
            Dim StringaTxCOM = Compilatore.COMAppendCRC16(data)
            '----------------------------------------
            Dim array_letto As Byte() = WriteAndReadCOM(StringaTxCOM, False)
            '----------------------------------------
            If array_letto IsNot Nothing Then
                '-----------------------------
                If array_letto.Length < 2 Then
                    ' A reply shorter than 2 bytes causes one resend, and the second result is
                    ' returned whatever its length.
                    array_letto = WriteAndReadCOM(StringaTxCOM, False)
                End If
                '-----------------------------
                Return array_letto
                '-----------------------------
            Else

                Return Nothing
            End If
            '----------------------------------------

        ElseIf ConnectionType = Device.ConnectionType.SocketTcp Then

            ' This branch never opens a connection itself; without a connected client, the address
            ' is reported as not found.
            If Generic.TcpClient Is Nothing OrElse Generic.TcpClient.Client Is Nothing OrElse Not Generic.TcpClient.Connected Then

                Return Nothing

            End If
            '------------------------------------

            StringaTX.Insert(0, CByte(Ind))

            ' The length field counts the unit address plus the body. For a 5-byte body it is 6,
            ' stored high byte first as 00 06, because each Insert at index 0 lands in front of
            ' the previous one.
            Dim Dimensione As Integer = StringaTX.Count()
            StringaTX.Insert(0, Dimensione Mod 256)
            StringaTX.Insert(0, Dimensione \ 256)
            '----------------------------------------------
            StringaTX.Insert(0, 0)
            ' Four zero bytes fill the transaction and protocol fields, giving the 7-byte header,
            ' so a full request reads 00 00 00 00 00 06, then the address, then the body.
            StringaTX.Insert(0, 0)
            StringaTX.Insert(0, 0)
            StringaTX.Insert(0, 0)
            '---------------------------------------------

            Dim StringaRX As Byte() = New Byte(150) {}
            ' Bytes already waiting in the stream are read into StringaRX and discarded, so the
            ' read below sees the reply to this request.
            While Generic.TcpClient.GetStream.DataAvailable
                Generic.TcpClient.GetStream.Read(StringaRX, 0, StringaRX.Length)
            End While

            Dim StringaDaRitornare As List(Of Byte) = New List(Of Byte)()

            Dim numBytes As Integer

            Dim stream As NetworkStream

            Try
                stream = Generic.TcpClient.GetStream()
            Catch ex As Exception
                Return Nothing
            End Try

            If stream.CanWrite And stream.CanRead Then

                Dim bytes As Byte() = New [Byte](150) {}

                Try
                    stream.Write(StringaTX.ToArray, 0, StringaTX.Count)
                    numBytes = stream.Read(bytes, 0, bytes.Length)
                Catch ex As Exception
                    Return Nothing ' errore
                End Try

                ' Offset 7 holds the reply's function code, just after the 7-byte header. A high
                ' bit there marks an exception reply, which counts as no device, as does a reply
                ' too short to hold it (a closed connection reads 0 bytes).
                If numBytes < 8 OrElse bytes(7) >= 128 Then
                    Return Nothing
                Else
                    ' Copying from offset 6 drops the transaction, protocol and length fields, so
                    ' the returned array starts with the unit address followed by the function
                    ' code.
                    For i As Integer = 6 To numBytes - 1
                        Hex(bytes(i))
                        StringaDaRitornare.Add(bytes(i))
                    Next
                    '-------------------------------------------------------------------------------
                    Return StringaDaRitornare.ToArray()
                End If

            Else
                If stream.CanRead Then

                ElseIf stream.CanWrite Then

                End If

                ' When the stream cannot both read and write, a one-byte array holding the code of
                ' "h" (104) is returned; because it is not Nothing, the caller counts that address
                ' as found.
                Return New Byte() {CByte(AscW("h"c))}
            End If

        End If

    End Function

    Private Sub btn_clear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_clear.Click
        txt_result.Text = ""
    End Sub
End Class
