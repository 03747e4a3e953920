''' <summary>
''' Converts numbers to and from fixed byte layouts and hex, binary and character text, and computes
''' the CRCs that guard byte frames. Trasf produces four bytes by taking a big-endian IEEE
''' single-precision float from IntToFloat or a 32-bit integer from LongToByte, then reordering them
''' according to Formato. ByteToLong and FloatToVal rebuild values from bytes in the other
''' direction, and FloatToVal reads bytes in IntToFloat's order. The 16-bit helpers go through
''' IntToByte, which returns the low byte first, and the character routines turn each character into
''' a byte with Tabella_caratteri. No method writes shared state, so the calls need no particular
''' order.
''' </summary>
Public Class Compilatore


    Private Shared Esegui As Boolean
    ''' <summary>
    ''' A 32-bit pattern above MAXINT_4 is read as that value minus OFFSET_4, which is the
    ''' two's-complement wrap used by the unsigned conversions, LongToByte and ByteToLong.
    ''' </summary>
    Private Const OFFSET_4 As Double = 2 ^ 32
    Private Const MAXINT_4 As Integer = 2 ^ 31 - 1
    ''' <summary>
    ''' The 16-bit counterparts, used for the same wrap on two-byte values.
    ''' </summary>
    Private Const OFFSET_2 As Integer = 2 ^ 16
    Private Const MAXINT_2 As Integer = 2 ^ 15 - 1


#Region "Conversioni 'safe'"
    ''' <summary>
    ''' Reinterprets an unsigned 32-bit value as signed, so 4294967295 becomes -1 and 2147483648
    ''' becomes -2147483648.
    ''' </summary>
    Public Shared Function UnsignedToLong(ByVal Value As Double) As Long
        ' Error 6 raises the VB Overflow run-time error for anything outside 0 to 2^32-1.
        If Value < 0 Or Value >= OFFSET_4 Then Error 6
        If Value <= MAXINT_4 Then
            Return CLng(Value)
        Else
            Return CLng(Value - OFFSET_4)
        End If
    End Function

    ''' <summary>
    ''' Inverse of UnsignedToLong: -1 becomes 4294967295, and non-negative values pass through
    ''' unchanged.
    ''' </summary>
    Public Shared Function LongToUnsigned(ByVal Value As Long) As Double
        If Value < 0 Then
            Return Value + OFFSET_4
        Else
            Return Value
        End If
    End Function

    ''' <summary>
    ''' Same reinterpretation on 16 bits: 40000 becomes 40000-65536 = -25536, and values outside 0
    ''' to 65535 raise Overflow.
    ''' </summary>
    Public Shared Function UnsignedToInteger(ByVal Value As Long) As Integer
        If Value < 0 Or Value >= OFFSET_2 Then Error 6
        If Value <= MAXINT_2 Then
            Return CInt(Value)
        Else
            Return CInt(Value - OFFSET_2)
        End If
    End Function

    ''' <summary>
    ''' Inverse of UnsignedToInteger: -1 becomes 65535.
    ''' </summary>
    Public Shared Function IntegerToUnsigned(ByVal Value As Integer) As Long
        If Value < 0 Then
            Return Value + OFFSET_2
        Else
            Return Value
        End If
    End Function

#End Region

    ''' <summary>
    ''' Always returns four bytes. Format 5 reverses IntToFloat's big-endian float into
    ''' little-endian order, and 55 swaps its two 16-bit words. The integer cases start from
    ''' LongToByte, which for 0x12345678 gives 34 12 78 56. Format 99 reverses that to 56 78 12 34,
    ''' and any other Formato gives 78 56 34 12. Negative integers are first wrapped to 32 bits.
    ''' </summary>
    Public Shared Function Trasf(ByVal valore As Double, ByVal Formato As Int16) As Byte()

        Dim parola(3) As Byte
        Dim appo(3) As Byte

        Select Case Formato
            Case 5
                appo = IntToFloat(valore)
                parola(0) = appo(3)
                parola(1) = appo(2)
                parola(2) = appo(1)
                parola(3) = appo(0)
            Case 55
                appo = IntToFloat(valore)
                parola(0) = appo(2)
                parola(1) = appo(3)
                parola(2) = appo(0)
                parola(3) = appo(1)
            Case 99
                appo = LongToByte(valore, True)
                parola(0) = appo(3)
                parola(1) = appo(2)
                parola(2) = appo(1)
                parola(3) = appo(0)
            Case Else
                appo = LongToByte(valore, True)
                parola(0) = appo(2)
                parola(1) = appo(3)
                parola(2) = appo(0)
                parola(3) = appo(1)
        End Select

        Return parola
    End Function
    ''' <summary>
    ''' Swaps the two bytes inside each 16-bit word, so 01 02 03 04 becomes 02 01 04 03. The list
    ''' must hold at least four items, and any items after the fourth are ignored.
    ''' </summary>
    Public Shared Function TrasfSwap(ByVal bytes As List(Of Byte)) As Byte()
        Dim parola(3) As Byte

        parola(0) = bytes.Item(1)
        parola(1) = bytes.Item(0)
        parola(2) = bytes.Item(3)
        parola(3) = bytes.Item(2)

        Return parola
    End Function
    ''' <summary>
    ''' Writes the Tabella_caratteri byte value of the I-th character into element I-1. The array
    ''' must hold at least Len(stringa) elements, and an empty string writes nothing.
    ''' </summary>
    Public Shared Sub StringToVal(ByVal stringa As String, ByVal array_valori As Object)

        Dim I As Int32
        For I = 1 To Len(stringa)
            array_valori(I - 1) = Tabella_caratteri.leggi_tabella_valori_byte(Mid(stringa, I, 1))
        Next I



    End Sub

    ''' <summary>
    ''' IntToByte puts the low byte first, so the high byte is printed first here. 4660 gives
    ''' "1234", and -1 wraps to 65535 and gives "FFFF".
    ''' </summary>
    Public Shared Function IntToHex(ByVal valore As Long) As String

        Dim conta As Byte
        Dim valori As Object
        Dim letto As Byte
        Dim hex As String

        valori = IntToByte(valore)

        conta = valori(0)
        letto = valori(1)

        hex = DecToHex(letto) + DecToHex(conta)

        Return hex

    End Function

    ''' <summary>
    ''' Emits the low byte's character and then the high byte's. When the low byte is 0, only the
    ''' high byte's character is returned.
    ''' </summary>
    Public Shared Function IntToStr(ByVal valore As Long) As String

        Dim valori As Object
        Dim conta, letto As Byte
        Dim stringa As String

        valori = IntToByte(valore)
        conta = valori(0)
        letto = valori(1)
        If conta <> 0 Then
            stringa = Tabella_caratteri.leggi_tabella_valori_ascii(conta) & Tabella_caratteri.leggi_tabella_valori_ascii(letto)
        Else
            stringa = Tabella_caratteri.leggi_tabella_valori_ascii(letto)
        End If

        Return stringa

    End Function
    ''' <summary>
    ''' Same as IntToStr but puts the high byte's character first. When the low byte is 0 the result
    ''' is again just the high byte's character.
    ''' </summary>
    Public Shared Function IntToStrGirato(ByVal valore As Long) As String

        Dim valori As Object
        Dim conta, letto As Byte
        Dim stringa As String

        valori = IntToByte(valore)
        conta = valori(0)
        letto = valori(1)
        If conta <> 0 Then
            stringa = Tabella_caratteri.leggi_tabella_valori_ascii(letto) & Tabella_caratteri.leggi_tabella_valori_ascii(conta)
        Else
            stringa = Tabella_caratteri.leggi_tabella_valori_ascii(letto)
        End If

        Return stringa

    End Function
    ''' <summary>
    ''' Returns 16 digits, most significant bit first, high byte before low byte, with an optional
    ''' space between them. For example, 258 gives "00000001 00000010".
    ''' </summary>
    Public Shared Function IntToBin(ByVal valore As Long, ByVal Spazio As Boolean) As String


        Dim valori As Object
        Dim conta, letto As Byte
        Dim I As Int32
        Dim stringa As String



        valori = IntToByte(valore)
        conta = valori(0)
        letto = valori(1)

        'FF FF FF FF
        For I = 0 To 7
            ' A bit is set exactly when masking with its power of two leaves that power unchanged.
            If (letto And 2 ^ (7 - I)) = 2 ^ (7 - I) Then
                stringa = stringa & "1"
            Else
                stringa = stringa & "0"
            End If
        Next

        If Spazio Then stringa = stringa & " "

        For I = 0 To 7
            If (conta And 2 ^ (7 - I)) = 2 ^ (7 - I) Then
                stringa = stringa & "1"
            Else
                stringa = stringa & "0"
            End If
        Next

        Return stringa

    End Function
    ''' <summary>
    ''' Replaces every comma with a dot, so "1,5" becomes "1.5". The string's length does not
    ''' change, so the loop bound taken at the start stays valid.
    ''' </summary>
    Public Shared Function StrToVal(ByVal stringa As String) As String

        Dim I As Int32

        For I = 1 To Len(stringa)
            If Mid(stringa, I, 1) = "," Then
                stringa = Mid(stringa, 1, I - 1) & "." & Mid(stringa, I + 1, Len(stringa) - I)
            End If
        Next I

        StrToVal = stringa

    End Function

    ''' <summary>
    ''' Reads one or two hex characters, and anything past the second is ignored. Digits are reduced
    ''' by 48 and other characters by 55, the gaps between the codes of '0' and 'A' and the values 0
    ''' and 10. The first of two characters is the high nibble.
    ''' </summary>
    Public Shared Function HexToVal(ByVal carattere As String) As Byte

        Dim valore As Byte

        If Len(carattere) > 1 Then
            If Mid(carattere, 1, 1) >= "0" And Mid(carattere, 1, 1) <= "9" Then
                valore = (Tabella_caratteri.leggi_tabella_valori_byte(Mid(carattere, 1, 1)) - 48) * 16
            Else
                valore = (Tabella_caratteri.leggi_tabella_valori_byte(Mid(carattere, 1, 1)) - 55) * 16
            End If
            If Mid(carattere, 2, 1) >= "0" And Mid(carattere, 2, 1) <= "9" Then
                valore += Tabella_caratteri.leggi_tabella_valori_byte(Mid(carattere, 2, 1)) - 48
            Else
                valore += Tabella_caratteri.leggi_tabella_valori_byte(Mid(carattere, 2, 1)) - 55
            End If
        Else
            If Mid(carattere, 1, 1) >= "0" And Mid(carattere, 1, 1) <= "9" Then
                valore += Tabella_caratteri.leggi_tabella_valori_byte(Mid(carattere, 1, 1)) - 48
            Else
                valore += Tabella_caratteri.leggi_tabella_valori_byte(Mid(carattere, 1, 1)) - 55
            End If
        End If

        Return valore

    End Function
    ''' <summary>
    ''' Reads four hex characters as two bytes, high pair first: "1234" gives 0x12*256 + 0x34 =
    ''' 4660.
    ''' </summary>
    Public Shared Function HexToInt(ByVal stringa As String) As Double
        ' A statement that raises is skipped, so valore keeps whatever it held before that
        ' statement.
        On Error Resume Next

        Dim valore As Double

        valore = HexToVal(Mid(stringa, 1, 2)) * 16
        valore = valore * 16
        valore = valore + HexToVal(Mid(stringa, 3, 2))

        Return valore

    End Function

    ''' <summary>
    ''' Pads to two uppercase digits, so 10 gives "0A" and 255 gives "FF".
    ''' </summary>
    Public Shared Function DecToHex(ByVal valore As Byte) As String

        Dim risultato As String

        risultato = ""
        If valore < 16 Then risultato = "0"
        risultato = risultato & Hex(valore)


        Return risultato

    End Function

    ''' <summary>
    ''' Decodes two hex characters, the first being the high nibble. Only 0-9 and uppercase A-F are
    ''' mapped, which matches what Hex returns to IntToFloat.
    ''' </summary>
    Public Shared Function HexToDec(ByVal stringa As String) As Byte

        Dim numero As String

        numero = Mid(stringa, 1, 1)

        If numero = "F" Then numero = 15
        If numero = "E" Then numero = 14
        If numero = "D" Then numero = 13
        If numero = "C" Then numero = 12
        If numero = "B" Then numero = 11
        If numero = "A" Then numero = 10
        If numero = "9" Then numero = 9
        If numero = "8" Then numero = 8
        If numero = "7" Then numero = 7
        If numero = "6" Then numero = 6
        If numero = "5" Then numero = 5
        If numero = "4" Then numero = 4
        If numero = "3" Then numero = 3
        If numero = "2" Then numero = 2
        If numero = "1" Then numero = 1
        If numero = "0" Then numero = 0

        HexToDec = numero * 16

        numero = Mid(stringa, 2, 1)

        If numero = "F" Then numero = 15
        If numero = "E" Then numero = 14
        If numero = "D" Then numero = 13
        If numero = "C" Then numero = 12
        If numero = "B" Then numero = 11
        If numero = "A" Then numero = 10
        If numero = "9" Then numero = 9
        If numero = "8" Then numero = 8
        If numero = "7" Then numero = 7
        If numero = "6" Then numero = 6
        If numero = "5" Then numero = 5
        If numero = "4" Then numero = 4
        If numero = "3" Then numero = 3
        If numero = "2" Then numero = 2
        If numero = "1" Then numero = 1
        If numero = "0" Then numero = 0

        HexToDec += numero

    End Function

    ''' <summary>
    ''' Combines the two bytes as high*256+low. With ConSegno, totals above 32767 are lowered by
    ''' 65536, so FF FE gives -2.
    ''' </summary>
    Public Shared Function ByteToInt(ByVal partealta As Byte, ByVal partebassa As Byte, ByVal ConSegno As Boolean) As Long


        Dim valore As Long


        valore = partealta
        valore = valore * 16
        valore = valore * 16
        valore = valore + partebassa

        If ConSegno Then
            If valore <= MAXINT_2 Then
                Return valore
            Else
                Return valore - OFFSET_2
            End If
        Else
            Return valore
        End If

    End Function

    ''' <summary>
    ''' Same combination as ByteToInt without a sign. The 16L literal makes the first product Long,
    ''' so a large partealta cannot overflow Integer arithmetic.
    ''' </summary>
    Public Shared Function ByteToIntNoSig(ByVal partealta As Integer, ByVal partebassa As Integer, ByVal virg As Integer) As Long


        Dim valore As Long

        valore = partealta * 16L
        valore = valore * 16
        valore = valore + partebassa


        Return valore

    End Function
    ''' <summary>
    ''' Returns a two-byte array, low byte first: -2 is wrapped to 65534 and gives FE FF.
    ''' </summary>
    Public Shared Function IntToByte(ByVal valore As Int32)

        ' A part that does not fit a Byte raises on assignment and is skipped, leaving that
        ' element at 0. For example, 70000 yields a high byte of 0.
        On Error Resume Next

        Dim valori_rit(1) As Byte


        If valore < 0 Then valore = OFFSET_2 + valore

        Dim parte_intera As Double
        Dim resto As Double


        parte_intera = Int((valore / 256))
        resto = valore - (parte_intera * 256)
        valori_rit(0) = resto
        valori_rit(1) = parte_intera

        Return valori_rit

    End Function
    ''' <summary>
    ''' Keeps each argument modulo 256 (floor-based, so -1 gives 255), with valoreH's byte first.
    ''' </summary>
    Public Shared Function ASCIToByte(ByVal valoreH As Int32, ByVal valoreL As Int32) As Byte()

        On Error Resume Next

        Dim valori_rit(1) As Byte
        Dim parte_intera As Double
        Dim resto As Double
        Dim parte_intera1 As Double
        Dim resto1 As Double


        parte_intera = Int(valoreH / 256)
        resto = valoreH - (parte_intera * 256)
        parte_intera1 = Int(valoreL / 256)
        resto1 = valoreL - (parte_intera1 * 256)
        valori_rit(0) = resto
        valori_rit(1) = resto1

        Return valori_rit

    End Function
    ''' <summary>
    ''' Builds a big-endian IEEE 754 single: byte 0 is the sign and the top seven exponent bits, and
    ''' the next three hold the low exponent bit and the 23-bit fraction. 1.0 gives 3F 80 00 00, -2
    ''' gives C0 00 00 00, and 0 gives four zero bytes.
    ''' </summary>
    Public Shared Function IntToFloat(ByVal acca1 As Double)

        Dim Floati(3) As Byte


        Dim exp As Object
        Dim ic As Long
        Dim segno As Object
        Dim mant As String
        Dim appo As Object
        Dim acca2 As Object
        Dim parte As Object

        If acca1 <> 0 Then
            acca2 = acca1
            exp = 0
            segno = 0
            If acca2 < 0 Then
                segno = 1
                acca2 = Math.Abs(acca2)
            End If
            ' The two loops scale the magnitude into [1, 2) while counting the power of two, so 6
            ' becomes 1.5 with exp 2.
            While acca2 >= 2
                acca2 = acca2 / 2
                exp = exp + 1
            End While
            While acca2 < 1
                acca2 = acca2 * 2
                exp = exp - 1
            End While
            exp = exp + 127
            acca1 = acca2
            parte = acca2 - 1
            ' Scaling by 2^23 turns the fraction into the 23-bit mantissa, so 0.5 gives 0x400000.
            ic = Math.Round((2 ^ 24 * parte) / 2)
            ' An odd biased exponent puts its low bit into bit 23, the top bit of the three
            ' mantissa bytes. For 1.0, 127 is odd, so ic becomes 0x800000.
            If Math.Round(exp / 2) <> exp / 2 Then ic = ic + 2 ^ 23
            If segno = 1 Then
                ' Halving drops that low bit once Int truncates (127/2 = 63.5 becomes 63 = 0x3F),
                ' and adding 128 sets the sign bit.
                exp = (exp / 2) + 128
            Else
                exp = (exp / 2)
            End If
            appo = Int(exp)
            mant = Hex(ic)

            ' Zero-pads to six hex digits so that each byte below is taken from a fixed
            ' two-character slice.
            While Len(mant) < 6
                mant = "0" & mant
            End While

        Else
            appo = 0
            mant = "000000"
        End If

        Dim Espo As Object = appo
        Dim alto As Byte = HexToDec(Mid(mant, 1, 2))
        Dim medio As Byte = HexToDec(Mid(mant, 3, 2))
        Dim basso As Byte = HexToDec(Mid(mant, 5, 2))

        Floati(0) = CByte(Espo)
        Floati(1) = alto
        Floati(2) = medio
        Floati(3) = basso


        Return Floati
    End Function

    ''' <summary>
    ''' Returns the high 16-bit word first, each word with its low byte first: 0x12345678 gives 34
    ''' 12 78 56. With ConSegno, negatives are first wrapped by 2^32, so -1 gives FF FF FF FF.
    ''' </summary>
    Public Shared Function LongToByte(ByVal valore As Double, ByVal ConSegno As Boolean)

        Dim valori_rit(3) As Byte
        Dim parte_intera As Double
        Dim resto As Double
        Dim parte_intera1 As Double
        Dim resto1 As Double

        If ConSegno Then
            If valore < 0 Then valore = OFFSET_4 + valore
        End If


        ' Splits the value into the high word and the low word, and each word is then split at
        ' 256.
        parte_intera = Int(valore / 65536)
        resto = valore - (parte_intera * 65536)
        parte_intera1 = Int(parte_intera / 256)
        resto1 = parte_intera - (parte_intera1 * 256)
        valori_rit(0) = resto1
        valori_rit(1) = parte_intera1
        parte_intera1 = Int(resto / 256)
        resto1 = resto - (parte_intera1 * 256)
        valori_rit(2) = resto1
        valori_rit(3) = parte_intera1

        Return valori_rit

    End Function
    ''' <summary>
    ''' AH is the most significant byte. With ConSegno, totals from 2^31 up are lowered by 2^32, so FF
    ''' FF FF FF gives -1.
    ''' </summary>
    Public Shared Function ByteToLong(ByVal AH As Byte, ByVal AL As Byte, ByVal BH As Byte, ByVal BL As Byte, ByVal ConSegno As Boolean) As Double

        Dim valore As Double

        ' The Double literals keep AH*2^24 in floating point, since Integer arithmetic would
        ' overflow once AH reaches 128.
        valore = (AH * 65536.0 * 256.0)
        valore = valore + (AL * 65536.0)
        valore = valore + (BH * 256.0)
        valore = valore + BL

        If ConSegno Then
            If valore > MAXINT_4 Then valore = valore - OFFSET_4
        End If

        Return valore

    End Function
    ''' <summary>
    ''' Decodes the four bytes in IntToFloat's order. For 3F C0 00 00, the sign is 0, Esp is 63*2 =
    ''' 126, and mant is 0xC00000. Because mant is above 2^23, the top bit moves into Esp, giving
    ''' 127 and a fraction of 0x400000. The result is 1.5 * 2^0 = 1.5.
    ''' </summary>
    Public Shared Function FloatToVal(ByVal Esp As Byte, ByVal M1 As Byte, ByVal M2 As Byte, ByVal M3 As Byte) As Double

        ' Any run-time error makes the function return 0.
        On Error GoTo fine
        Dim temp As Double = 0

        Dim segno As Object
        If Esp >= 128 Then
            segno = 1
            Esp = Esp - 128
        Else
            segno = 0
        End If
        Dim appo As Integer
        Dim mant As Integer
        Dim m11 As Byte
        Dim m12 As Byte
        Dim m13 As Byte

        m11 = M1
        m12 = M2
        m13 = M3

        mant = (m11 * 256 * 256) + (m12 * 256) + m13

        Esp = Esp * 2

        ' With 3F 80 00 00, mant equals 2^23 exactly and is not moved. 1 + mant/2^23 becomes 2 and
        ' the exponent becomes 126-127 = -1, so the product is still 1.0.
        If mant > 8388608 Then
            mant = mant - 8388608
            Esp = Esp + 1
        End If

        If Esp = 0 And mant = 0 Then Return temp
        ' An exponent of 255 marks Infinity when the fraction is 0, and NaN otherwise. With a 0
        ' fraction the top mantissa bit was not moved, so that exponent shows here as Esp 254.
        If Esp = 255 Then Return Double.NaN
        If Esp = 254 And mant = 8388608 Then Return ((-1) ^ segno) * Double.PositiveInfinity

        Dim temp1 As Object = (1 + (mant / 8388608)) * ((-1) ^ segno)

        appo = Esp - 127

        Return temp1 * (2 ^ appo)


fine:

        Return temp
    End Function

    ''' <summary>
    ''' Reflected CRC-8 with polynomial 0x8C, starting from 0, over each character's
    ''' Tabella_caratteri byte value. A single character whose value is 1 gives 94, and an empty
    ''' string gives 0.
    ''' </summary>
    Public Shared Function Crc8(ByVal stringa As String) As Byte

        Dim Crc As Int32
        Dim conta As Object
        Dim carattere As Object
        Dim appo0 As Object
        Dim I As Int32


        Crc = 0

        For I = 1 To Len(stringa)
            carattere = Tabella_caratteri.leggi_tabella_valori_byte(Mid(stringa, I, 1))
            Crc = Crc Xor carattere

            For conta = 0 To 7
                ' An even register means the bit about to be shifted out is 0. After the shift,
                ' the polynomial is applied only when that bit was 1.
                If Crc / 2 = Int(Crc / 2) Then
                    appo0 = 1
                Else
                    appo0 = 0
                End If
                Crc = Int((Crc / 2))
                If appo0 = 0 Then Crc = Crc Xor 140
            Next conta

        Next I

        Crc8 = CByte(Crc)
    End Function

    Public Sub New()

    End Sub
    ''' <summary>
    ''' Computes the same CRC-16 as COMAppendCRC16, starting from 0xFFFF with reflected polynomial
    ''' 0xA001, over the first l_buff entries of vettore_crc. It returns the register whole rather
    ''' than split into bytes. Because l_buff is a Byte, at most 255 entries are covered.
    ''' </summary>
    Public Function calcola_crc(ByVal vettore_crc() As Integer, ByVal l_buff As Byte) As UInt16

        Dim Res As UInt16
        Dim ivc, iCh As Integer

        Res = &HFFFF
        For ivc = 0 To l_buff - 1
            Res = CType((Res Xor vettore_crc(ivc)), UInt16)
            For iCh = 1 To 8
                If (Res And &H1) Then
                    Res = Res >> 1
                    Res = Res Xor &HA001
                Else
                    Res = Res >> 1
                End If
            Next iCh
        Next ivc
        Return Res

    End Function

    ''' <summary>
    ''' Scans Vettore(start) through Vettore(start+n-1). The running maximum starts at 0, so
    ''' all-negative values, or n of 0 or less, return 0.
    ''' </summary>
    Public Shared Function max(ByVal Vettore() As Int16, ByVal start As Int32, ByVal n As Int32) As Int32

        Dim massimo As Int32
        massimo = 0

        For I = start To start + (n - 1)
            If Vettore(I) > massimo Then
                massimo = Vettore(I)
            End If
        Next

        Return massimo

    End Function


    ''' <summary>
    ''' Returns a new array holding the message plus a two-byte CRC-16 (start 0xFFFF, reflected
    ''' polynomial 0xA001, as in CRC-16/MODBUS). For example, 01 03 00 00 00 01 gains 84 0A.
    ''' </summary>
    Public Shared Function COMAppendCRC16(message As Byte()) As Byte()
        Dim reg As UInt16 = &HFFFF
        Dim I As Integer, j As Integer
        ' Ciclo per ogni byte
        For I = 0 To message.Length - 1
            ' XOR con il byte
            reg = CType(reg Xor message(I), UInt16)
            ' Ciclo per ogni bit
            For j = 0 To 7
                ' Controllo se il bit meno significativo è a 1
                Dim flag As Boolean = reg Mod 2 = 1
                ' Shift a destra bit a bit
                reg = CType(reg \ 2, UInt16)
                ' Se il bit meno significativo era a 1, XOR con 0xA001
                If flag Then
                    reg = CType(reg Xor &HA001, UInt16)
                End If
            Next
        Next
        Dim messwithcrc As New List(Of Byte)
        For Each b As Byte In message
            messwithcrc.Add(b)
        Next
        ' The low byte of the CRC is appended before the high byte.
        messwithcrc.Add(CType(reg Mod 256, Byte))
        messwithcrc.Add(CType(reg \ 256, Byte))
        Return messwithcrc.ToArray()
    End Function
    ''' <summary>
    ''' The message must hold at least two bytes. The last two bytes are dropped, the CRC is
    ''' appended again, and the rebuilt frame is compared with the original. The payload bytes
    ''' always match, so the result turns on the two CRC bytes. A two-byte message passes only as FF
    ''' FF, the CRC of an empty payload.
    ''' </summary>
    Public Shared Function COMCheckCRC16(message As Byte()) As Boolean
        Dim messNocrc(0 To message.Length - 3) As Byte
        Array.Copy(message, messNocrc, message.Length - 2)
        Dim crc As Byte() = COMAppendCRC16(messNocrc)
        Dim resp As Boolean = True
        For I As Integer = 0 To message.Length - 1
            If message(I) <> crc(I) Then resp = False
        Next
        Return resp
    End Function

End Class
