' Keeps a watch list of register lines picked from a shared list, shows them in a grid, and can
' poll their values on a background thread. The constructor receives the full list and a starting
' watch list. On load the watch list is rebuilt from the full list's own objects, so reads and
' edits land on the shared instances. Start launches a loop that runs each read on the UI thread,
' and Stop or closing the form ends it. Closing also saves the watch list to XML, and
' WriteRegisters turns each read's raw bytes into the values stored on a line.
Imports System.Threading.Thread
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO

Public Class frmWatch

    Private Property registerLenth As Integer
    Private Property lineslist As List(Of RegisterLine)
    Private Property reglist As List(Of RegisterLine)
    Private Property count As Integer = 0

    Dim threadUpdateWatch As System.Threading.Thread
    ''' <summary>
    ''' True means no polling thread is running, so starting sets it False and both stop paths check
    ''' it before calling Abort.
    ''' </summary>
    Dim stopupdate As Boolean = True
    ''' <summary>
    ''' Shared holder reused by ReloadReglist and LoadDataGrid; startUpdate and the double-click
    ''' handler declare their own local r instead.
    ''' </summary>
    Dim r As New RegisterLine

    Public Sub New(ByRef _lineslist As List(Of RegisterLine), _reglist As List(Of RegisterLine))
        InitializeComponent()
        Me.lineslist = _lineslist
        reglist = _reglist
    End Sub

    Private Sub frmWatch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = "Watch"
        StartRead_btn.Text = Generic.GetResource("646")
        stop_btn.Text = Generic.GetResource("647")

        LoadComboBox()

        DataGridView_Reg.DataSource = Nothing
        DataGridView_Reg.DataSource = reglist
        ' The hidden columns 2, 4, 6 and 7 follow the order of RegisterLine's properties; column 4
        ' is still read by the formatting handler while hidden.
        DataGridView_Reg.Columns(2).Visible = False
        DataGridView_Reg.Columns(4).Visible = False
        DataGridView_Reg.Columns(6).Visible = False
        DataGridView_Reg.Columns(7).Visible = False
        DataGridView_Reg.Refresh()

        ReloadReglist()

    End Sub

    ''' <summary>
    ''' Rebuilds reglist from the grid rows, matching each row's first cell against Address in
    ''' lineslist and keeping that lineslist object. The new list replaces the reference, so later
    ''' adds and removals change it rather than the list passed to the constructor.
    ''' </summary>
    Private Sub ReloadReglist()
        Dim templist As New List(Of RegisterLine)

        For Each row As DataGridViewRow In DataGridView_Reg.Rows
            Dim address As String = CStr(row.Cells(0).Value)
            Dim indice As Integer = -1
            For Each _r As RegisterLine In lineslist
                If _r.Address = address Then
                    indice = lineslist.IndexOf(_r)
                    Exit For
                End If
            Next
            ' An address with no match in lineslist leaves indice at -1, so that row is dropped.
            If indice >= 0 Then
                r = lineslist.Item(indice)
                templist.Add(r)
            End If
        Next

        reglist = templist
        DataGridView_Reg.DataSource = Nothing
        ' Binding to an array copy means the grid does not follow later list changes, so each
        ' change rebinds and hides the same columns again, since rebinding regenerates them.
        DataGridView_Reg.DataSource = reglist.ToArray
        DataGridView_Reg.Columns(2).Visible = False
        DataGridView_Reg.Columns(4).Visible = False
        DataGridView_Reg.Columns(6).Visible = False
        DataGridView_Reg.Columns(7).Visible = False
        DataGridView_Reg.Refresh()
    End Sub

    Private Sub frmWatch_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FormClosed
        ToXMLPages()
    End Sub

    Private Sub LoadComboBox()

        ' Key and value are both the address, and Dictionary.Add throws if two lines share an
        ' address. The selected index is later used as a lineslist index, so the combo order must
        ' match lineslist.
        Dim source As New Dictionary(Of String, String)

        For Each r As RegisterLine In lineslist
            source.Add(r.Address.ToString, r.Address.ToString)
        Next
        ComboBox_SelectReg.DataSource = New BindingSource(source, Nothing)
        ComboBox_SelectReg.DisplayMember = "Value"
        ComboBox_SelectReg.ValueMember = "Key"

    End Sub

    ''' <summary>
    ''' i is a position in lineslist, and the object taken from there is appended to reglist.
    ''' </summary>
    Private Sub LoadDataGrid(ByVal i As Integer)

        r = lineslist.Item(i)
        reglist.Add(r)

        DataGridView_Reg.DataSource = Nothing
        DataGridView_Reg.DataSource = reglist.ToArray
        DataGridView_Reg.Columns(2).Visible = False
        DataGridView_Reg.Columns(4).Visible = False
        DataGridView_Reg.Columns(6).Visible = False
        DataGridView_Reg.Columns(7).Visible = False
        DataGridView_Reg.Refresh()

    End Sub

    ''' <summary>
    ''' i is a grid row index, which equals the reglist position because the grid is bound to
    ''' reglist's array in the same order.
    ''' </summary>
    Private Sub RemoveFromDataGrid(ByVal i As Integer)

        reglist.RemoveAt(i)

        DataGridView_Reg.DataSource = Nothing
        DataGridView_Reg.DataSource = reglist.ToArray
        DataGridView_Reg.Columns(2).Visible = False
        DataGridView_Reg.Columns(4).Visible = False
        DataGridView_Reg.Columns(6).Visible = False
        DataGridView_Reg.Columns(7).Visible = False
        DataGridView_Reg.Refresh()


    End Sub

    Private Sub LoadRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_AddReg.Click
        Dim itemindex As Integer = ComboBox_SelectReg.SelectedIndex
        Dim itemselected = ComboBox_SelectReg.SelectedItem
        ' SelectedIndex is -1 when nothing is selected.
        If itemindex < 0 Then
            Exit Sub
        End If
        LoadDataGrid(itemindex)
    End Sub

    Private Sub datagridview_register_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_Reg.CellDoubleClick


        Dim r As RegisterLine = CType(DataGridView_Reg.CurrentRow.DataBoundItem,  _
             RegisterLine)

        ' reglist holds the lineslist objects themselves, so the bound item is found in lineslist
        ' and the edit form gets its index there.
        Dim indexlines As Integer = lineslist.IndexOf(r)
        Dim setreg As New frmSetRegister(lineslist, indexlines, Me)

        ' Show is modeless, so updateView refreshes right away rather than after the edit.
        setreg.Show(frmDiagram)
        updateView()

    End Sub

    Private Sub RemoveRegister_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_RemoveReg.Click
        If IsNothing(DataGridView_Reg.CurrentRow) Then
            Exit Sub
        End If
        Dim i As Integer = DataGridView_Reg.CurrentRow.Index
        RemoveFromDataGrid(i)
    End Sub

    Public Sub updateView()
        Me.DataGridView_Reg.Refresh()
    End Sub

    Private Sub ToXMLPages()


        ' Renaming the root gives Watch.xml the root element ArrayOfRegisterLineWatch instead of
        ' the serializer's default for List(Of RegisterLine).
        Dim xRoot As New XmlRootAttribute()
        xRoot.ElementName = "ArrayOfRegisterLineWatch"
        Dim writer As New XmlSerializer(GetType(List(Of RegisterLine)), xRoot)
        ' The file name is appended directly, so DirectoryXml must end with a path separator.
        Dim file As New StreamWriter(My.MySettings.Default.DirectoryXml & "Watch.xml")
        writer.Serialize(file, reglist)
        file.Close()

    End Sub

    Private Sub StartRead_btn_Click(sender As Object, e As EventArgs) Handles StartRead_btn.Click
        stopupdate = False
        threadUpdateWatch = New System.Threading.Thread(AddressOf updatecontinuoWatch)
        ' As a background thread, the loop does not keep the process alive after the forms close.
        threadUpdateWatch.IsBackground = True
        threadUpdateWatch.Start()

    End Sub

    Private Sub stop_btn_Click(sender As Object, e As EventArgs) Handles stop_btn.Click
        If Not stopupdate Then
            stopupdate = True
            threadUpdateWatch.Abort()
        End If

    End Sub

    Private Sub FormWatch_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Not stopupdate Then
            stopupdate = True
            threadUpdateWatch.Abort()
        End If
    End Sub

    Private Sub updatecontinuoWatch()

        While Not stopupdate
            ' Invoke blocks until startUpdate finishes on the UI thread, so one cycle's reads
            ' never overlap the next.
            Me.Invoke(New MethodInvoker(AddressOf startUpdate))
            If UpdateSpeed_txt.Text <> "" Then
                ' The interval is read from the text box on every cycle. Text that is not a
                ' non-negative whole number gives no pause. Empty text gives Sleep(0),
                ' so reads follow each other with no pause.
                Dim interval As Integer
                If Integer.TryParse(UpdateSpeed_txt.Text, interval) AndAlso interval >= 0 Then
                    Sleep(interval)
                End If
            Else
                Sleep(0)
            End If

        End While

    End Sub

    Private Sub startUpdate()

        ' When not connected, a cycle reads nothing but the loop still waits its interval.
        If isConnected Then

            Dim percorso As String = ""
            Dim origineXML As XmlDocument = New XmlDocument
            percorso = My.MySettings.Default.DirectoryXml & "controller.xml"
            origineXML.Load(percorso)
            ' The controller address is read again each cycle from the value attribute of the
            ' first Address element in controller.xml.
            Dim ip As String = CType(origineXML.SelectSingleNode("descendant::Address"), XmlElement).GetAttribute("value")

            For Each r As DataGridViewRow In DataGridView_Reg.Rows
                Dim address As String = CStr(r.Cells(0).Value)
                ' An unmatched address leaves indice at 0, so the first line in lineslist is read
                ' and written.
                Dim indice As Integer = 0
                For Each _r As RegisterLine In lineslist
                    If _r.Address = address Then
                        indice = lineslist.IndexOf(_r)
                        Exit For
                    End If
                Next

                ' The lineslist index, not the address, is passed to ReadRegister together with 2.
                Dim valoreRegister As List(Of Byte) = ReadRegister(ip, indice, 2)

                WriteRegisters(indice, valoreRegister)

            Next
            Me.BringToFront()
            updateView()
            ' The diagram form's register grid is refreshed as well, because it shows the same
            ' line objects.
            frmDiagram.datagridview_register.Refresh()


        End If

    End Sub

    Private Sub DataGridView_RegisterCellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView_Reg.CellFormatting
        ' Each formatting event walks every row and colours it red where hidden column 4 is True.
        For Each row As DataGridViewRow In DataGridView_Reg.Rows
            If row.Cells(4).Value = True Then
                row.DefaultCellStyle.ForeColor = Color.Red
            Else
                row.DefaultCellStyle.ForeColor = Color.Black
            End If

        Next
    End Sub

    ''' <summary>
    ''' Sets ActualVal on lineslist(indice) to ByteToInt of the first two bytes with False in every
    ''' case. ShowVal is then set according to the line's RegisterType, and a type outside the
    ''' listed cases changes neither value.
    ''' </summary>
    Friend Sub WriteRegisters(indice As Integer, register As List(Of Byte))
        Dim str As String

        Dim byte1 As String = CStr(register(0))
        ' Padding to even length leaves the number unchanged, so the Hex call below gets the same
        ' value. For example, 5 becomes "05", and 200 becomes "0200" and still gives C8.
        If byte1.Length Mod 2 <> 0 Then
            byte1 = "0" & byte1
        End If
        Dim byte2 As String = CStr(register(1))
        If byte2.Length Mod 2 <> 0 Then
            byte2 = "0" & byte2
        End If

        Dim x = CStr(byte1 & byte2)

        Dim regType As RegisterLine.RegisterAddressType

        regType = lineslist.Item(indice).RegisterType

        Select Case regType

            Case RegisterLine.RegisterAddressType.Hex

                ' Hex of the decimal string gives the byte in hex, padded to two digits. For
                ' example, 10 gives "A" and then "0A", so bytes 10 and 255 show as "0AFF".
                Dim byte1txt As Object = IIf(Hex(byte1).Length = 1, "0" & Hex(byte1), Hex(byte1))
                Dim byte2txt As Object = IIf(Hex(byte2).Length = 1, "0" & Hex(byte2), Hex(byte2))
                lineslist.Item(indice).ActualVal = ByteToInt(register(0), register(1), False)
                lineslist.Item(indice).ShowVal = byte1txt & byte2txt

            Case RegisterLine.RegisterAddressType.Long_

                lineslist.Item(indice).ActualVal = ByteToInt(register(0), register(1), False)
                ' These types use four bytes, with bytes 2 and 3 passed ahead of bytes 0 and 1, so
                ' the read must return at least four bytes.
                lineslist.Item(indice).ShowVal = ByteToLong(register(2), register(3), register(0), register(1), True)  'da 2 registri in 4 byte a LONG

            Case RegisterLine.RegisterAddressType.u_Long

                lineslist.Item(indice).ActualVal = ByteToInt(register(0), register(1), False)
                lineslist.Item(indice).ShowVal = ByteToLong(register(2), register(3), register(0), register(1), False)  'da 2 registri in 4 byte a LONG

            Case RegisterLine.RegisterAddressType.Float

                lineslist.Item(indice).ActualVal = ByteToInt(register(0), register(1), False)
                lineslist.Item(indice).ShowVal = FloatToVal(register(2), register(3), register(0), register(1))

            Case RegisterLine.RegisterAddressType.used

                lineslist.Item(indice).ActualVal = ByteToInt(register(0), register(1), False)
                lineslist.Item(indice).ShowVal = "- -"
            Case RegisterLine.RegisterAddressType.Int

                lineslist.Item(indice).ActualVal = ByteToInt(register(0), register(1), False)
                lineslist.Item(indice).ShowVal = ByteToInt(register(0), register(1), True)

            Case RegisterLine.RegisterAddressType.u_Int

                lineslist.Item(indice).ActualVal = ByteToInt(register(0), register(1), False)
                lineslist.Item(indice).ShowVal = ByteToInt(register(0), register(1), False)

            Case RegisterLine.RegisterAddressType.ASCII
                Dim byte1txt As Object = IIf(Hex(byte1).Length = 1, "0" & Hex(byte1), Hex(byte1))
                Dim byte2txt As Object = IIf(Hex(byte2).Length = 1, "0" & Hex(byte2), Hex(byte2))

                byte1txt = byte1txt & byte2txt

                str = ""
                ' The step works out to 2, so the four hex digits are taken in pairs and each pair
                ' becomes one character. For example, "4142" gives "AB".
                For i As Integer = 1 To Len(byte1txt) Step +4 - 2
                    Dim x1 As String = Mid(byte1txt, i, 2)
                    str = str & ChrW(Val("&h" & x1))
                Next
                lineslist.Item(indice).ActualVal = ByteToInt(register(0), register(1), False)
                lineslist.Item(indice).ShowVal = str

            Case RegisterLine.RegisterAddressType.String_Ram

                Dim byte1txt As Object = IIf(Hex(byte1).Length = 1, "0" & Hex(byte1), Hex(byte1))
                Dim byte2txt As Object = IIf(Hex(byte2).Length = 1, "0" & Hex(byte2), Hex(byte2))

                byte1txt = byte1txt & byte2txt

                str = ""
                For i As Integer = 1 To Len(byte1txt) Step +4 - 2
                    Dim x1 As String = Mid(byte1txt, i, 2)
                    str = str & ChrW(Val("&h" & x1))
                Next
                lineslist.Item(indice).ActualVal = ByteToInt(register(0), register(1), False)
                lineslist.Item(indice).ShowVal = str


            Case RegisterLine.RegisterAddressType.Bin

                lineslist.Item(indice).ActualVal = ByteToInt(register(0), register(1), False)
                ' The unsigned value of the first two bytes is passed to IntToBin with True to
                ' build the shown text.
                lineslist.Item(indice).ShowVal = IntToBin(ByteToInt(register(0), register(1), False), True)

        End Select

    End Sub

End Class
