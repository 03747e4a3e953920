''' <summary>
''' A dialog edits an unsigned 16- or 32-bit value both as decimal text and as a row of toggle
''' buttons named Button0 to Button31, one per bit. The constructor keeps the caller's TextBox, and
''' Load copies its text into txtValue. Each edit of txtValue is parsed and painted onto the buttons
''' by CompilaBit. Each button click rebuilds the decimal text through calcolaValore, which fires
''' TextChanged again and repaints every bit. OK writes txtValue back to the caller's TextBox.
''' </summary>
Public Class frmSetMask

    Dim riga As RegisterLine
    Dim lineslist As List(Of RegisterLine)
    Dim indice As Int32
    Dim valuetext As String
    Dim valuetype As String
    ''' <summary>
    ''' Caller's TextBox, written only by cmdOk_Click; valuetext is a snapshot of its text taken at
    ''' construction.
    ''' </summary>
    Dim txt As TextBox

    Public Sub New(ByVal _valuetext As TextBox, ByRef _valuetype As String)
        ' Chiamata richiesta dalla finestra
        InitializeComponent()

        ' Inserire il codice di inizializzazione dopo la chiamata InitializeComponent().
        valuetext = _valuetext.Text
        valuetype = _valuetype
        txt = _valuetext
    End Sub

    Private Sub frmSetMask_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label5.Text = GetResource("560")
        txtValue.Text = valuetext
        ' Panel1 holds bits 0–15 and Panel2 bits 16–31; any type other than "uInt" or "uLong"
        ' leaves both panels as the designer set them.
        Select Case valuetype
            Case "uInt"
                Panel1.Enabled = True
                Panel2.Enabled = False
            Case "uLong"
                Panel1.Enabled = True
                Panel2.Enabled = True
        End Select
    End Sub

    Private Sub txtValue_TextChanged(sender As Object, e As EventArgs) Handles txtValue.TextChanged
        Dim binStr As String
        Dim val As String = txtValue.Text
        Try
            lblerror.Visible = False
            Select Case valuetype
                Case "uInt"
                    Dim val1 As UInt16
                    ' A failed conversion runs once more in the handler, and a second failure
                    ' reaches the outer Catch. An empty box raises FormatException.
                    Try
                        val1 = IntegerToUnsigned(Convert.ToUInt16(val))
                    Catch ex As Exception
                        val1 = IntegerToUnsigned(Convert.ToUInt16(val))
                    End Try
                    ' For example, "5" gives "0000000000000101". Padding to 16 characters makes
                    ' CompilaBit set every button in the panel, not just the low ones.
                    binStr = Convert.ToString(val1, 2).PadLeft(16, "0")
                    CompilaBit(binStr)
                Case "uLong"
                    Dim val1 As UInt32
                    Try
                        val1 = LongToUnsigned(Convert.ToUInt32(val))
                    Catch ex As Exception
                        val1 = LongToUnsigned(Convert.ToUInt32(val))
                    End Try
                    binStr = Convert.ToString(val1, 2).PadLeft(32, "0")
                    CompilaBit(binStr)
            End Select

            cmdOk.Enabled = True
            lblerror.Text = ""
            lblerror.Visible = False
            cmdOk.Enabled = True
        Catch f1 As System.OverflowException
            lblerror.Text = GetResource("561")
            lblerror.Visible = True
            cmdOk.Enabled = False
        Catch f2 As System.FormatException
            lblerror.Text = GetResource("561")
            lblerror.Visible = True
            cmdOk.Enabled = False
        End Try
    End Sub

    Private Sub Button_Click(sender As Object, e As EventArgs) Handles Button0.Click, Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click,
        Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click, Button12.Click, Button13.Click, Button14.Click,
        Button15.Click, Button16.Click, Button17.Click, Button18.Click, Button19.Click, Button20.Click, Button21.Click, Button22.Click, Button23.Click, Button24.Click,
        Button25.Click, Button26.Click, Button27.Click, Button28.Click, Button29.Click, Button30.Click, Button31.Click
        ' The caption "0" or "1" is the bit's state, and calcolaValore reads it back.
        If CType(sender, Button).Text = "0" Then
            CType(sender, Button).Text = "1"
            CType(sender, Button).BackColor = Color.Red
        Else
            CType(sender, Button).Text = "0"
            CType(sender, Button).BackColor = Control.DefaultBackColor
        End If
        ' Setting the text raises txtValue_TextChanged, which parses the new number and repaints
        ' all buttons from it.
        txtValue.Text = calcolaValore(valuetype)
    End Sub

    Private Function calcolaValore(tipo As String) As String
        Dim ris As Int64
        Dim risultato As String
        Dim i As Int32

        ris = 0
        risultato = ""
        ' Only panels with Visible set are summed; Enabled is not checked here. For example,
        ' Button0, Button2 and Button3 on give 1+4+8 = 13.
        If Panel1.Visible = True Then
            For i = 0 To 15
                If CType(Me.Controls.Find("Button" & i.ToString, True)(0), Button).Text = "1" Then
                    ris = ris + 2 ^ i
                End If
            Next
        End If
        If Panel2.Visible = True Then
            For i = 16 To 31
                If CType(Me.Controls.Find("Button" & i.ToString, True)(0), Button).Text = "1" Then
                    ris = ris + 2 ^ i
                End If
            Next
        End If
        Select Case valuetype
            Case "uInt"
                risultato = ris.ToString
            Case "uLong"
                risultato = ris.ToString
        End Select
        Return risultato
    End Function

    Private Sub CompilaBit(stringa As String)
        Dim i As Int32
        Dim car As Char
        i = stringa.Length - 1
        ' Characters run from most to least significant, so the index counts down. For a
        ' 16-character string the first character goes to Button15 and the last to Button0.
        For Each car In stringa
            CType(Me.Controls.Find("Button" & i.ToString, True)(0), Button).Text = car
            If car = "0" Then
                CType(Me.Controls.Find("Button" & i.ToString, True)(0), Button).BackColor = Control.DefaultBackColor

            Else
                CType(Me.Controls.Find("Button" & i.ToString, True)(0), Button).BackColor = Color.Red
            End If
            i = i - 1
        Next
    End Sub

    Private Function HexToBinary(ByVal hexValue As String) As String
        ' BitConverter orders the bytes by machine endianness. Each byte's binary form is appended
        ' without zero padding, so the length varies with the value.
        Dim sb As Byte() = BitConverter.GetBytes(UInt16.Parse(hexValue, Globalization.NumberStyles.HexNumber))
        Dim result As String = String.Empty

        For Each value As Byte In sb
            result += Convert.ToString(value, 2)
        Next
        Return result
    End Function

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        txt.Text = txtValue.Text
        Me.Close()
    End Sub

    ''' <summary>
    ''' Walks forward from startReg and turns each used or String_Ram entry into Int. It stops at
    ''' the first entry of another type, and it throws if it runs past the end of lineslist.
    ''' </summary>
    Private Sub pulisciRegistro(startReg As Int32)
        Do While lineslist(startReg).RegisterType = RegisterLine.RegisterAddressType.used Or lineslist(startReg).RegisterType = RegisterLine.RegisterAddressType.String_Ram
            lineslist(startReg).RegisterType = RegisterLine.RegisterAddressType.Int
            startReg = startReg + 1
        Loop
    End Sub
End Class
