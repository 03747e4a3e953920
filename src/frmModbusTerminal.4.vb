' Turns the register bytes of a read response into text for up to 32 display boxes, each decoded
' in the format picked in its matching combo box. compila_panel_multi_03_04 walks the byte array
' from offset 3, takes two or four bytes per visible box, and hands conversion to dectobin,
' dectohex and Calcola_byte_float_32. These helpers pass results through form fields
' (Risultato_binario, Risultato_hex, uscita_h, valore_float) as well as return values, and the
' float cases read valore_float right after the call. Hidden boxes take no bytes, so which boxes
' are visible decides which register each visible box shows.
Partial Public Class frmModbusTerminal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' dati must hold at least 3 bytes plus the widths of all visible slots (2 or 4 each), or
    ''' indexing raises IndexOutOfRangeException; the first three bytes are skipped, matching the
    ''' address, function code and byte count that open a Modbus read-registers response.
    ''' </summary>
    Public Sub compila_panel_multi_03_04(ByVal dati As Byte())
        ' As a Byte this cursor can reach at most 3 + 32 * 4 = 131 here, which stays in range.
        Dim posiz_byte As Byte = 3
        Dim valori(31) As String
        Dim valore As Double = 0
        Dim vis(31) As Boolean
        ' Format code per slot, taken from the combo box SelectedIndex; only codes 0 to 16 are
        ' decoded below.
        Dim tipo_calc(31) As Byte

        'visibilita'
        If Me.Txt_data_0.Visible = True Then
            vis(0) = True
            tipo_calc(0) = cmb_in_0.SelectedIndex
        Else
            vis(0) = False
        End If

        If Me.Txt_data_1.Visible = True Then
            vis(1) = True
            tipo_calc(1) = cmb_in_1.SelectedIndex
        Else
            vis(1) = False
        End If

        If Me.Txt_data_2.Visible = True Then
            vis(2) = True
            tipo_calc(2) = cmb_in_2.SelectedIndex
        Else
            vis(2) = False
        End If

        If Me.Txt_data_3.Visible = True Then
            vis(3) = True
            tipo_calc(3) = cmb_in_3.SelectedIndex
        Else
            vis(3) = False
        End If

        If Me.Txt_data_4.Visible = True Then
            vis(4) = True
            tipo_calc(4) = cmb_in_4.SelectedIndex
        Else
            vis(4) = False
        End If

        If Me.Txt_data_5.Visible = True Then
            vis(5) = True
            tipo_calc(5) = cmb_in_5.SelectedIndex
        Else
            vis(5) = False
        End If

        If Me.Txt_data_6.Visible = True Then
            vis(6) = True
            tipo_calc(6) = cmb_in_6.SelectedIndex
        Else
            vis(6) = False
        End If

        If Me.Txt_data_7.Visible = True Then
            vis(7) = True
            tipo_calc(7) = cmb_in_7.SelectedIndex
        Else
            vis(7) = False
        End If

        If Me.Txt_data_8.Visible = True Then
            vis(8) = True
            tipo_calc(8) = cmb_in_8.SelectedIndex
        Else
            vis(8) = False
        End If

        If Me.Txt_data_9.Visible = True Then
            vis(9) = True
            tipo_calc(9) = cmb_in_9.SelectedIndex
        Else
            vis(9) = False
        End If

        If Me.Txt_data_10.Visible = True Then
            vis(10) = True
            tipo_calc(10) = cmb_in_10.SelectedIndex
        Else
            vis(10) = False
        End If

        If Me.Txt_data_11.Visible = True Then
            vis(11) = True
            tipo_calc(11) = cmb_in_11.SelectedIndex
        Else
            vis(11) = False
        End If

        If Me.Txt_data_12.Visible = True Then
            vis(12) = True
            tipo_calc(12) = cmb_in_12.SelectedIndex
        Else
            vis(12) = False
        End If

        If Me.Txt_data_13.Visible = True Then
            vis(13) = True
            tipo_calc(13) = cmb_in_13.SelectedIndex
        Else
            vis(13) = False
        End If

        If Me.Txt_data_14.Visible = True Then
            vis(14) = True
            tipo_calc(14) = cmb_in_14.SelectedIndex
        Else
            vis(14) = False
        End If

        If Me.Txt_data_15.Visible = True Then
            vis(15) = True
            tipo_calc(15) = cmb_in_15.SelectedIndex
        Else
            vis(15) = False
        End If

        If Me.Txt_data_16.Visible = True Then
            vis(16) = True
            tipo_calc(16) = cmb_in_16.SelectedIndex
        Else
            vis(16) = False
        End If

        If Me.Txt_data_17.Visible = True Then
            vis(17) = True
            tipo_calc(17) = cmb_in_17.SelectedIndex
        Else
            vis(17) = False
        End If

        If Me.Txt_data_18.Visible = True Then
            vis(18) = True
            tipo_calc(18) = cmb_in_18.SelectedIndex
        Else
            vis(18) = False
        End If

        If Me.Txt_data_19.Visible = True Then
            vis(19) = True
            tipo_calc(19) = cmb_in_19.SelectedIndex
        Else
            vis(19) = False
        End If

        If Me.Txt_data_20.Visible = True Then
            vis(20) = True
            tipo_calc(20) = cmb_in_20.SelectedIndex
        Else
            vis(20) = False
        End If

        If Me.Txt_data_21.Visible = True Then
            vis(21) = True
            tipo_calc(21) = cmb_in_21.SelectedIndex
        Else
            vis(21) = False
        End If

        If Me.Txt_data_22.Visible = True Then
            vis(22) = True
            tipo_calc(22) = cmb_in_22.SelectedIndex
        Else
            vis(22) = False
        End If

        If Me.Txt_data_23.Visible = True Then
            vis(23) = True
            tipo_calc(23) = cmb_in_23.SelectedIndex
        Else
            vis(23) = False
        End If

        If Me.Txt_data_24.Visible = True Then
            vis(24) = True
            tipo_calc(24) = cmb_in_24.SelectedIndex
        Else
            vis(24) = False
        End If

        If Me.Txt_data_25.Visible = True Then
            vis(25) = True
            tipo_calc(25) = cmb_in_25.SelectedIndex
        Else
            vis(25) = False
        End If

        If Me.Txt_data_26.Visible = True Then
            vis(26) = True
            tipo_calc(26) = cmb_in_26.SelectedIndex
        Else
            vis(26) = False
        End If

        If Me.Txt_data_27.Visible = True Then
            vis(27) = True
            tipo_calc(27) = cmb_in_27.SelectedIndex
        Else
            vis(27) = False
        End If

        If Me.Txt_data_28.Visible = True Then
            vis(28) = True
            tipo_calc(28) = cmb_in_28.SelectedIndex
        Else
            vis(28) = False
        End If

        If Me.Txt_data_29.Visible = True Then
            vis(29) = True
            tipo_calc(29) = cmb_in_29.SelectedIndex
        Else
            vis(29) = False
        End If

        If Me.Txt_data_30.Visible = True Then
            vis(30) = True
            tipo_calc(30) = cmb_in_30.SelectedIndex
        Else
            vis(30) = False
        End If

        If Me.Txt_data_31.Visible = True Then
            vis(31) = True
            tipo_calc(31) = cmb_in_31.SelectedIndex
        Else
            vis(31) = False
        End If

        ' Slots are visited in order 0 to 31, so the byte layout follows box order, not box
        ' position on the form.
        For i = 0 To 31


            If vis(i) = True Then

                Select Case tipo_calc(i)

                    Case 0 'unsigned 16 bit
                        ' Big-endian register: bytes 0x12, 0x34 give 4660, shown by dectobin as
                        ' 0001001000110100.
                        valore = dati(posiz_byte) * 256 + dati(posiz_byte + 1)
                        valori(i) = dectobin(valore)

                    Case 1 'unsigned 16 bit
                        valore = dati(posiz_byte) * 256 + dati(posiz_byte + 1)
                        ' The same 4660 is shown as the four hex digits 1234.
                        valori(i) = dectohex(valore, 4)

                    Case 2 'unsigned 16 bit
                        valore = dati(posiz_byte) * 256 + dati(posiz_byte + 1)
                        valori(i) = valore.ToString

                    Case 3 'segned 16 bit
                        valore = dati(posiz_byte) * 256 + dati(posiz_byte + 1)
                        ' Two's complement: bytes 0xFF, 0xFE give 65534, which becomes 65534 -
                        ' 65536 = -2.
                        If valore > 32767 Then valore = valore - &H10000
                        valori(i) = valore.ToString

                    Case 4 'unsigned 32 bit ABCD
                        ' Letters name byte order by weight, A most significant: here the first
                        ' byte is A, so 00 01 00 00 gives 65536.
                        valore = dati(posiz_byte) * 16777216.0 + dati(posiz_byte + 1) * 65536.0 + dati(posiz_byte + 2) * 256.0 + dati(posiz_byte + 3)
                        valori(i) = valore.ToString

                    Case 5 'unsigned 32 bit DCBA
                        ' Fully reversed: the first byte is least significant, so 00 01 00 00
                        ' gives 256.
                        valore = dati(posiz_byte) + dati(posiz_byte + 1) * 256.0 + dati(posiz_byte + 2) * 65536.0 + dati(posiz_byte + 3) * 16777216.0
                        valori(i) = valore.ToString

                    Case 6 'unsigned 32 bit BADC
                        ' Bytes swapped inside each word, words kept in order: the second byte
                        ' carries the top weight.
                        valore = dati(posiz_byte) * 65536.0 + dati(posiz_byte + 1) * 16777216.0 + dati(posiz_byte + 2) + dati(posiz_byte + 3) * 256.0
                        valori(i) = valore.ToString

                    Case 7 'unsigned 32 bit CDAB
                        ' Words swapped, bytes kept: the first register is the low word.
                        valore = dati(posiz_byte) * 256.0 + dati(posiz_byte + 1) + dati(posiz_byte + 2) * 16777216.0 + dati(posiz_byte + 3) * 65536.0
                        valori(i) = valore.ToString

                    Case 8 'segned 32 bit ABCD complemento a 2
                        valore = dati(posiz_byte) * 16777216.0 + dati(posiz_byte + 1) * 65536.0 + dati(posiz_byte + 2) * 256.0 + dati(posiz_byte + 3)
                        ' Subtracting 2^32 maps values above the Int32 maximum to negatives: FF FF
                        ' FF FE gives 4294967294 - 4294967296 = -2.
                        If valore > 2147483647 Then valore = valore - &H100000000
                        valori(i) = valore.ToString

                    Case 9 'segned 32 bit DCBA complemento a 2
                        valore = dati(posiz_byte) + dati(posiz_byte + 1) * 256.0 + dati(posiz_byte + 2) * 65536.0 + dati(posiz_byte + 3) * 16777216.0
                        If valore > 2147483647 Then valore = valore - &H100000000
                        valori(i) = valore.ToString

                    Case 10 'segned 32 bit BADC complemento a 2
                        valore = dati(posiz_byte) * 65536.0 + dati(posiz_byte + 1) * 16777216.0 + dati(posiz_byte + 2) + dati(posiz_byte + 3) * 256.0
                        If valore > 2147483647 Then valore = valore - &H100000000
                        valori(i) = valore.ToString

                    Case 11 'segned 32 bit CDAB complemento a 2
                        ' Written in a different term order, but the weights match case 7: the
                        ' first register is the low word.
                        valore = dati(posiz_byte + 1) + dati(posiz_byte) * 256.0 + dati(posiz_byte + 3) * 65536.0 + dati(posiz_byte + 2) * 16777216.0
                        If valore > 2147483647 Then valore = valore - &H100000000
                        valori(i) = valore.ToString

                    Case 12 'float_32 ABCD
                        ' The float helper expects bytes from sign byte to lowest mantissa byte,
                        ' so each float case reorders its four bytes into that order before the
                        ' call.
                        Calcola_byte_float_32(dati(posiz_byte), dati(posiz_byte + 1), dati(posiz_byte + 2), dati(posiz_byte + 3))
                        ' The result is read from the valore_float field, which
                        ' Calcola_byte_float_32 sets.
                        valori(i) = valore_float.ToString

                    Case 13 'float_32 DCBA
                        ' DCBA: the fourth byte holds the sign and exponent, so it is passed
                        ' first.
                        Calcola_byte_float_32(dati(posiz_byte + 3), dati(posiz_byte + 2), dati(posiz_byte + 1), dati(posiz_byte))
                        valori(i) = valore_float.ToString

                    Case 14 'float_32 BADC
                        Calcola_byte_float_32(dati(posiz_byte + 1), dati(posiz_byte), dati(posiz_byte + 3), dati(posiz_byte + 2))
                        valori(i) = valore_float.ToString

                    Case 15 'float_32 CDAB
                        Calcola_byte_float_32(dati(posiz_byte + 2), dati(posiz_byte + 3), dati(posiz_byte), dati(posiz_byte + 1))
                        valori(i) = valore_float.ToString

                    Case 16 'testo ascii
                        ' The second byte is shown first: bytes 0x42, 0x41 give "AB".
                        valori(i) = Chr(dati(posiz_byte + 1)) + Chr(dati(posiz_byte))
                End Select


                ' A code outside 0 to 16 matches no case, so valori(i) stays Nothing and that
                ' value is written to the box.
                If i = 0 Then Txt_data_0.Text = valori(i)
                If i = 1 Then Txt_data_1.Text = valori(i)
                If i = 2 Then Txt_data_2.Text = valori(i)
                If i = 3 Then Txt_data_3.Text = valori(i)
                If i = 4 Then Txt_data_4.Text = valori(i)
                If i = 5 Then Txt_data_5.Text = valori(i)
                If i = 6 Then Txt_data_6.Text = valori(i)
                If i = 7 Then Txt_data_7.Text = valori(i)
                If i = 8 Then Txt_data_8.Text = valori(i)
                If i = 9 Then Txt_data_9.Text = valori(i)
                If i = 10 Then Txt_data_10.Text = valori(i)
                If i = 11 Then Txt_data_11.Text = valori(i)
                If i = 12 Then Txt_data_12.Text = valori(i)
                If i = 13 Then Txt_data_13.Text = valori(i)
                If i = 14 Then Txt_data_14.Text = valori(i)
                If i = 15 Then Txt_data_15.Text = valori(i)
                If i = 16 Then Txt_data_16.Text = valori(i)
                If i = 17 Then Txt_data_17.Text = valori(i)
                If i = 18 Then Txt_data_18.Text = valori(i)
                If i = 19 Then Txt_data_19.Text = valori(i)
                If i = 20 Then Txt_data_20.Text = valori(i)
                If i = 21 Then Txt_data_21.Text = valori(i)
                If i = 22 Then Txt_data_22.Text = valori(i)
                If i = 23 Then Txt_data_23.Text = valori(i)
                If i = 24 Then Txt_data_24.Text = valori(i)
                If i = 25 Then Txt_data_25.Text = valori(i)
                If i = 26 Then Txt_data_26.Text = valori(i)
                If i = 27 Then Txt_data_27.Text = valori(i)
                If i = 28 Then Txt_data_28.Text = valori(i)
                If i = 29 Then Txt_data_29.Text = valori(i)
                If i = 30 Then Txt_data_30.Text = valori(i)
                If i = 31 Then Txt_data_31.Text = valori(i)

                ' The cursor advances after display; a code outside 0 to 16 advances nothing, so
                ' the next visible slot reads the same bytes.
                Select Case tipo_calc(i)

                    Case 0, 1, 2, 3, 16
                        posiz_byte += 2
                    Case 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15
                        posiz_byte += 4
                End Select

            End If
            valore = 0
        Next

    End Sub

    ''' <summary>
    ''' Builds a 16-character binary string, most significant bit first, in the Risultato_binario
    ''' field; bits above 15 are ignored, and a negative Integer shows its low 16 bits in two's
    ''' complement, so -1 gives sixteen ones.
    ''' </summary>
    Public Function dectobin(ByVal valore As Integer) As String

        Risultato_binario = ""
        Dim val_car As Char
        Dim segn As Int32 = 15

        For segn = 15 To 0 Step -1
            val_car = "0"
            ' A bit is set when masking with 2 ^ segn leaves exactly that power: for 5, bits 2 and
            ' 0 pass, giving 0000000000000101.
            If (valore And (2 ^ segn)) = (2 ^ segn) Then
                val_car = "1"
            Else
                val_car = "0"
            End If
            Me.Risultato_binario = Me.Risultato_binario + val_car
        Next

        dectobin = Me.Risultato_binario

    End Function

    ''' <summary>
    ''' Splits the value into four hex digits by repeated division and keeps all four (cifre = 4) or
    ''' the last two (cifre = 2); any other cifre leaves Risultato_hex as it was.
    ''' </summary>
    Public Function dectohex(ByVal valorehex As Integer, ByVal cifre As Byte) As String
        ' Adding 65536 maps negative 16-bit values to their unsigned form, so -1 becomes 65535 and
        ' prints FFFF; the split below assumes a result in 0 to 65535.
        If valorehex < 0 Then valorehex = valorehex + 65536
        Dim ord_byte, dec_byte, cent_byte, mill_byte As Byte
        Dim car_ord, car_dec, car_cent, car_mill As Char

        ' Worked for 4660: mill = Int(4660 / 4096) = 1, cent = Int(564 / 256) = 2, dec = Int(52 /
        ' 16) = 3, ord = 52 - 48 = 4, giving 1234.
        mill_byte = Int(valorehex / 4096)
        car_mill = assegna_h(mill_byte)
        cent_byte = Int((valorehex - (4096 * mill_byte)) / 256)
        car_cent = assegna_h(cent_byte)
        dec_byte = Int((valorehex - (4096 * mill_byte) - (256 * cent_byte)) / 16)
        car_dec = assegna_h(dec_byte)
        ord_byte = (valorehex - (4096 * mill_byte) - (256 * cent_byte) - (16 * dec_byte))
        car_ord = assegna_h(ord_byte)
        If cifre = 4 Then Me.Risultato_hex = car_mill + car_cent + car_dec + car_ord
        ' The two-digit form drops the upper nibbles, so 0x01AB prints AB.
        If cifre = 2 Then Me.Risultato_hex = car_dec + car_ord
        dectohex = Me.Risultato_hex

    End Function

    ''' <summary>
    ''' Maps 0 to 15 to one hex digit through the uscita_h field; any other input leaves uscita_h
    ''' unchanged, so the previous digit is returned.
    ''' </summary>
    Private Function assegna_h(ByVal entrata As Byte) As String
        If entrata = 0 Then Me.uscita_h = "0"
        If entrata = 1 Then Me.uscita_h = "1"
        If entrata = 2 Then Me.uscita_h = "2"
        If entrata = 3 Then Me.uscita_h = "3"
        If entrata = 4 Then Me.uscita_h = "4"
        If entrata = 5 Then Me.uscita_h = "5"
        If entrata = 6 Then Me.uscita_h = "6"
        If entrata = 7 Then Me.uscita_h = "7"
        If entrata = 8 Then Me.uscita_h = "8"
        If entrata = 9 Then Me.uscita_h = "9"
        If entrata = 10 Then Me.uscita_h = "A"
        If entrata = 11 Then Me.uscita_h = "B"
        If entrata = 12 Then Me.uscita_h = "C"
        If entrata = 13 Then Me.uscita_h = "D"
        If entrata = 14 Then Me.uscita_h = "E"
        If entrata = 15 Then Me.uscita_h = "F"
        assegna_h = Me.uscita_h
    End Function

    ''' <summary>
    ''' Decodes IEEE 754 single precision from four bytes given sign byte first, storing the result
    ''' in valore_float and returning it as well.
    ''' </summary>
    Public Function Calcola_byte_float_32(ByVal exp As Byte, ByVal manth As Byte, ByVal mantm As Byte, ByVal mantl As Byte)
        Dim segno, esponente As Byte
        Dim mantissa As UInt32
        ' The top bit of the first byte is the sign.
        segno = Int(exp / 128)
        ' The exponent is the low 7 bits of the first byte shifted left once, plus the top bit of
        ' the second byte.
        esponente = ((exp - (segno * 128)) * 2) + Int(manth / 128)
        ' The 23-bit mantissa is the low 7 bits of the second byte followed by the third and
        ' fourth bytes.
        mantissa = ((manth - (Int(manth / 128) * 128)) * 65536) + (mantm * 256) + mantl
        ' Normal numbers add the implicit leading 1: 3F 80 00 00 gives exponent 127, mantissa 0,
        ' so 1 * 2^0 = 1.0.
        valore_float = ((mantissa / 8388608) + 1) * (2 ^ (esponente - 127))
        ' Exponent 0 replaces the value above with the subnormal form, which has no implicit 1 and
        ' a fixed scale of 2^-126.
        If esponente = 0 Then valore_float = (mantissa / 8388608) * (2 ^ -126)
        ' An exponent of 255 marks Infinity when the mantissa is 0, and NaN otherwise.
        If esponente = 255 Then valore_float = Double.PositiveInfinity
        If esponente = 255 And mantissa <> 0 Then valore_float = Double.NaN
        ' The sign is applied last, so it also reaches zero, subnormals and Infinity: C0 00 00 00
        ' gives exponent 128, value 2, then -2, and FF 80 00 00 gives negative Infinity.
        If segno = 1 Then valore_float = -valore_float
        Calcola_byte_float_32 = valore_float
    End Function

End Class
