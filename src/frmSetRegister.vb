''' <summary>
''' Sets one register of the device. The value is typed in the form its RegisterType shows it
''' (Long, ULong and Float take the register and the next one) and is written only when the
''' register's Editable is enabled or value.
''' </summary>
Public Class frmSetRegister

    Private lineslist As List(Of RegisterLine)
    Private indice As Integer
    Private watch As frmWatch

    ''' <summary>
    ''' index is both the position in lines and the register number; watch may be Nothing.
    ''' </summary>
    Public Sub New(ByVal lines As List(Of RegisterLine), ByVal index As Integer, ByVal watch As frmWatch)
        InitializeComponent()
        lineslist = lines
        indice = index
        Me.watch = watch
    End Sub

    Private Sub frmSetRegister_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim riga As RegisterLine = lineslist(indice)
        Label1.Text = GetResource("487")
        Label2.Text = GetResource("604")
        Label3.Text = GetResource("624")
        Label4.Text = GetResource("560")
        lblError.Text = GetResource("561")
        btnOK.Text = GetResource("539")
        btnCancel.Text = GetResource("538")
        Me.Text = GetResource("487") & " " & riga.Address
        lblAddress.Text = riga.Address
        lblName.Text = riga.Name
        lblType.Text = riga.RegisterType.ToString
        txtValue.Text = riga.ShowVal
        txtValue.ReadOnly = Not Modificabile(riga)
        btnOK.Enabled = Modificabile(riga)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If Not isConnected Then
            MessageBox.Show(GetResource("810"))
        ElseIf ScriviValore(txtValue.Text) Then
            Me.Close()
        Else
            lblError.Visible = True
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Function Modificabile(ByVal riga As RegisterLine) As Boolean
        Return riga.Editable = RegisterLine.RegisterEditable.enabled Or riga.Editable = RegisterLine.RegisterEditable.value
    End Function

    ''' <summary>
    ''' Writes testo to the register, reads the register back into its line and refreshes the main
    ''' grid and the watch window. Returns False, writing nothing, when the register is not
    ''' editable or testo does not fit its type, and False after a write the device refused.
    ''' </summary>
    Public Function ScriviValore(ByVal testo As String) As Boolean
        If Not Modificabile(lineslist(indice)) Then Return False
        Dim dati As Byte() = Codifica(testo, lineslist(indice).RegisterType)
        If dati Is Nothing Then Return False

        Dim docDevice As New XmlDocument
        docDevice.XmlResolver = Nothing
        docDevice.Load(My.Settings.DirectoryXml & "controller.xml")
        Dim address As String = CType(docDevice.SelectSingleNode("descendant::Address"), XmlElement).GetAttribute("value")

        Dim risposta As List(Of Byte)
        If dati.Length = 2 Then
            risposta = Generic.WriteRegister(address, indice, dati(0) * 256 + dati(1))
        Else
            risposta = Generic.WriteRegisters(address, indice, dati)
        End If
        If risposta Is Nothing Then
            MessageBox.Show(GetResource("825"))
            Return False
        End If

        ' The line takes the value the device now holds, decoded as the watch window does.
        Dim letti As List(Of Byte) = Generic.ReadRegister(address, indice, 2)
        If letti IsNot Nothing Then
            Using decodifica As New frmWatch(lineslist, New List(Of RegisterLine))
                decodifica.WriteRegisters(indice, letti)
            End Using
        End If
        frmDiagram.datagridview_register.Refresh()
        If watch IsNot Nothing AndAlso Not watch.IsDisposed Then
            watch.updateView()
        End If
        Return True
    End Function

    ''' <summary>
    ''' The register bytes for testo, high byte first: 2 bytes, or 4 for Long, ULong and Float (the
    ''' low word in this register and the high word in the next, as frmWatch reads them back).
    ''' Nothing when the text does not fit the type.
    ''' </summary>
    Private Function Codifica(ByVal testo As String, ByVal tipo As RegisterLine.RegisterAddressType) As Byte()
        Dim valore As Integer
        Try
            Select Case tipo
                Case RegisterLine.RegisterAddressType.Long_
                    Return Compilatore.Trasf(Integer.Parse(testo), 99)
                Case RegisterLine.RegisterAddressType.u_Long
                    Return Compilatore.Trasf(UInteger.Parse(testo), 99)
                Case RegisterLine.RegisterAddressType.Float
                    Dim numero As Double = Double.Parse(testo)
                    If Double.IsNaN(numero) Or Double.IsInfinity(numero) Then Return Nothing
                    Return Compilatore.Trasf(numero, 55)
                Case RegisterLine.RegisterAddressType.u_Int
                    valore = UShort.Parse(testo)
                Case RegisterLine.RegisterAddressType.Hex
                    valore = Convert.ToUInt16(testo, 16)
                Case RegisterLine.RegisterAddressType.Bin
                    valore = Convert.ToUInt16(testo.Replace(" ", ""), 2)
                Case RegisterLine.RegisterAddressType.ASCII, RegisterLine.RegisterAddressType.String_Ram
                    ' Two characters at most, the first in the high byte.
                    If testo.Length > 2 Then Return Nothing
                    testo = testo.PadRight(2, ChrW(0))
                    valore = CByte(AscW(testo(0))) * 256 + CByte(AscW(testo(1)))
                Case Else
                    valore = Short.Parse(testo) And &HFFFF
            End Select
        Catch ex As Exception
            Return Nothing
        End Try
        Return New Byte() {valore \ 256, valore Mod 256}
    End Function

End Class
