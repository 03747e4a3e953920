' This form edits three numbered tables for a device: variables, strings and texts. Each table is
' shown in a grid bound to an in-memory list. On load, each list is sized from a register-layout
' XML file picked by the firmware code in controller.xml, then filled from a customisation XML by
' ID, with defaults for IDs the file lacks. Edits move from the detail fields into the selected
' list item through the Save buttons, which then refresh the grid and the insert dropdowns.
' Moving, adding and removing variables renumber IDs so they stay in row order, and closing the
' form serializes the lists back to their files.
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports Telerik.WinControls.UI

Public Class frmVariabili
    ''' <summary>
    ''' Counts and start registers come from the num and startReg attributes of the layout file;
    ''' each loader builds exactly as many items as its count says.
    ''' </summary>
    Private Property numVariabili As Integer
    Private Property startVariabili As Integer
    Private Property numStringhe As Integer
    Private Property startStringhe As Integer
    Private Property numTesti As Integer
    Private Property startTesti As Integer
    ''' <summary>
    ''' These lists are the grids' data sources, and every handler uses a grid row index directly as
    ''' the index into its list, so rows and list positions must stay aligned.
    ''' </summary>
    Private Property listVariabili As New List(Of Variabile)
    Private Property listVariabiliString As New List(Of VariabileString)
    Private Property listVariabiliText As New List(Of VariabileText)
    ''' <summary>
    ''' Holds the firmware code read from controller.xml; each loader resets it, uses it to choose
    ''' the layout file and appends it to the load-error message.
    ''' </summary>
    Dim devFirmware As String
    ''' <summary>
    ''' Set only at the end of a successful LoadVariabili, so a failed load cannot replace
    ''' Variabili.xml with an empty or partial list when the form closes.
    ''' </summary>
    Dim variabiliLoaded As Boolean


    ''' <summary>
    ''' Public so the captions can be re-applied from outside; every caption is looked up by
    ''' resource number through Generic.GetResource.
    ''' </summary>
    Public Sub SetLanguage()
        Me.Text = Generic.GetResource("620")
        RadPageViewPage1.Text = Generic.GetResource("620")
        RadPageViewPage2.Text = Generic.GetResource("621")
        RadPageViewPage3.Text = Generic.GetResource("622")

        Label.Text = Generic.GetResource("623") 'Label
        [Type].Text = Generic.GetResource("624") 'Type
        Location.Text = Generic.GetResource("625") 'Location Reg
        groupFormat.Text = Generic.GetResource("626") 'Output Format
        Format.Text = Generic.GetResource("627") 'Format
        Digits.Text = Generic.GetResource("628") 'Digits
        Decimals.Text = Generic.GetResource("629") 'Decimals
        checkSigned.Text = Generic.GetResource("630") 'Signed
        checkAltern.Text = Generic.GetResource("631") 'Set Altern
        lblStringId.Text = Generic.GetResource("632") 'String Register (Alt)
        lbltxtTriggerReg.Text = Generic.GetResource("633") 'Trigger-Reg
        lbllMask.Text = Generic.GetResource("634") 'Mask
        CSVHeadername.Text = Generic.GetResource("635") 'CSV Header Name
        btnSystemVar.Text = Generic.GetResource("636") 'Set system var
        btnOk1.Text = Generic.GetResource("637") 'OK
        btnOk2.Text = Generic.GetResource("638") 'OK
        RadLabel1.Text = Generic.GetResource("639") 'Description
        RadLabel3.Text = Generic.GetResource("640") 'Variable
        RadLabel4.Text = Generic.GetResource("641") 'String
        RadLabel2.Text = Generic.GetResource("642")
        btnInsertVar.Text = Generic.GetResource("643") 'Insert
        btnInsertString.Text = Generic.GetResource("644") 'Insert
        btnOk3.Text = Generic.GetResource("645") 'OK
    End Sub

    ''' <summary>
    ''' Column formats are set before the lists are bound, and the lists are filled before the
    ''' dropdowns are built from them; an ID of 7 shows as "#007", "$007" or "*007". The final call
    ''' runs the type handler once so the format and alternate panels match the type shown in
    ''' txtType.
    ''' </summary>
    Private Sub frmVariabili_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Cursor.Current = Cursors.WaitCursor
        SetLanguage()

        '*******IMPOSTO LE COLONNE*******
        listVariables.Columns("ID").FormatString = "#{0:D3}"
        listStrings.Columns("ID").FormatString = "${0:D3}"
        listText.Columns("ID").FormatString = "*{0:D3}"
        LoadVariabili()
        LoadVariabiliString()
        LoadVariabiliText()
        AggiornaDropDownListVariabili()
        AggiornaDropDownListString()
        txtType_SelectedValueChanged(Me, EventArgs.Empty)
        Cursor.Current = Cursors.Default
    End Sub


    ''' <summary>
    ''' An empty firmware code selects RegisterLine.xml, and a code X selects RegisterLine-X.xml.
    ''' For each ID, exactly one matching entry in Variabili.xml overrides the defaults; no match or
    ''' a duplicate keeps them. Any exception shows the message and leaves variabiliLoaded False,
    ''' and the grid is not bound.
    ''' </summary>
    Private Sub LoadVariabili()
        'Prima carico il file standard
        devFirmware = getFirmwareCode()
        Dim xml As New XmlDocument()
        ' With no resolver, loading does not fetch external DTDs or entities that the XML refers
        ' to.
        xml.XmlResolver = Nothing
        Try
            Dim FileXml As String
            If devFirmware = "" Then
                FileXml = My.Settings.DirectoryXml & "RegisterLine.xml"
            Else
                FileXml = My.Settings.DirectoryXml & "RegisterLine-" & devFirmware & ".xml"
            End If
            xml.Load(FileXml)
            ' Takes the first "variabili" element anywhere in the document; a missing element or
            ' attribute throws into the Catch.
            numVariabili = CInt(xml.GetElementsByTagName("variabili")(0).Attributes("num").Value)
            startVariabili = CInt(xml.GetElementsByTagName("variabili")(0).Attributes("startReg").Value)

            'Poi carico il file coi dati personalizzati
            FileXml = My.Settings.DirectoryXml & "Variabili.xml"
            xml.Load(FileXml)
            ' IDs run from 0 to num-1, so a count of 0 gives an empty list, and entries in
            ' Variabili.xml with an ID at or above the count are ignored.
            For i = 0 To numVariabili - 1 Step 1
                Dim newItem As New Variabile
                Dim selectionList As XmlNodeList = xml.SelectNodes("/ArrayOfVariabile/Variabile[ID=" & i.ToString & "]")
                newItem.ID = i
                newItem.Label = "Var" & i.ToString
                newItem.Type = "UInt"
                newItem.RegisterType = 0
                ' Only IDs 28 and 29 default to Date and Time, and their register types 16 and 17
                ' match the mapping in btnSave_Click; an entry in the file overrides this.
                If i = 28 Then
                    newItem.Type = "Date"
                    newItem.RegisterType = 16
                End If
                If i = 29 Then
                    newItem.Type = "Time"
                    newItem.RegisterType = 17
                End If
                newItem.Register = 100
                ' Same string that btnSave_Click builds from signed True, 5 digits, 0 decimals and
                ' Decimal: "%" + "+" + "5" + "." + "0" + "f".
                newItem.Format = "%+5.0f" 'Decimal
                newItem.FormatType = "Decimal"
                newItem.FormatDigits = 5
                newItem.FormatDecimal = 0
                newItem.FormatSigned = True
                newItem.CSVHeader = "Var" & i.ToString
                newItem.Altern = False
                newItem.AlternstringID = 0
                newItem.AlterntriggerReg = 0
                newItem.AlterntriggerMask = &H0
                ' Each child is read with SelectSingleNode, which returns Nothing when the element
                ' is absent, so an entry missing any field throws on InnerText and ends the whole
                ' load in the Catch.
                If selectionList.Count = 1 Then
                    newItem.Label = selectionList(0).SelectSingleNode("Label").InnerText
                    newItem.Type = selectionList(0).SelectSingleNode("Type").InnerText
                    newItem.RegisterType = CInt(selectionList(0).SelectSingleNode("RegisterType").InnerText)
                    newItem.Register = CInt(selectionList(0).SelectSingleNode("Register").InnerText)
                    newItem.Format = selectionList(0).SelectSingleNode("Format").InnerText
                    newItem.FormatType = selectionList(0).SelectSingleNode("FormatType").InnerText
                    newItem.FormatDigits = CInt(selectionList(0).SelectSingleNode("FormatDigits").InnerText)
                    newItem.FormatDecimal = CInt(selectionList(0).SelectSingleNode("FormatDecimal").InnerText)
                    newItem.FormatSigned = CBool(selectionList(0).SelectSingleNode("FormatSigned").InnerText)
                    newItem.CSVHeader = selectionList(0).SelectSingleNode("CSVHeader").InnerText
                    newItem.Altern = CBool(selectionList(0).SelectSingleNode("Altern").InnerText)
                    newItem.AlternstringID = CInt(selectionList(0).SelectSingleNode("AlternstringID").InnerText)
                    newItem.AlterntriggerReg = CInt(selectionList(0).SelectSingleNode("AlterntriggerReg").InnerText)
                    newItem.AlterntriggerMask = CInt(selectionList(0).SelectSingleNode("AlterntriggerMask").InnerText)
                End If
                listVariabili.Add(newItem)
            Next
            ' Bound only after every item is added, so the grid never shows a half-built list.
            listVariables.DataSource = listVariabili
            variabiliLoaded = True

        Catch ex As Exception
            MessageBox.Show(Generic.GetResource("808") & devFirmware)
        End Try
    End Sub

    ''' <summary>
    ''' Same layout-file choice as LoadVariabili, but reads the "stringhe" counts, and a string
    ''' defaults to empty text. It does not touch variabiliLoaded, so VariabiliString.xml is written
    ''' on close even after a failed load.
    ''' </summary>
    Private Sub LoadVariabiliString()
        'Prima carico il file standard
        devFirmware = getFirmwareCode()
        Dim xml As New XmlDocument()
        xml.XmlResolver = Nothing
        Try
            Dim FileXml As String
            If devFirmware = "" Then
                FileXml = My.Settings.DirectoryXml & "RegisterLine.xml"
            Else
                FileXml = My.Settings.DirectoryXml & "RegisterLine-" & devFirmware & ".xml"
            End If
            xml.Load(FileXml)
            numStringhe = CInt(xml.GetElementsByTagName("stringhe")(0).Attributes("num").Value)
            startStringhe = CInt(xml.GetElementsByTagName("stringhe")(0).Attributes("startReg").Value)

            'Poi carico il file coi dati personalizzati
            FileXml = My.Settings.DirectoryXml & "VariabiliString.xml"
            xml.Load(FileXml)
            For i = 0 To numStringhe - 1 Step 1
                Dim newItem As New VariabileString
                Dim selectionList As XmlNodeList = xml.SelectNodes("/ArrayOfVariabileString/VariabileString[ID=" & i.ToString & "]")
                newItem.ID = i
                newItem.Text = ""
                If selectionList.Count = 1 Then
                    newItem.Text = selectionList(0).SelectSingleNode("Text").InnerText
                End If
                listVariabiliString.Add(newItem)
            Next
            listStrings.DataSource = listVariabiliString

        Catch ex As Exception
            MessageBox.Show(Generic.GetResource("808") & devFirmware)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for the "testi" section, where each entry overrides both Description and Text
    ''' together or not at all.
    ''' </summary>
    Private Sub LoadVariabiliText()
        'Prima carico il file standard
        devFirmware = getFirmwareCode()
        Dim xml As New XmlDocument()
        xml.XmlResolver = Nothing
        Try
            Dim FileXml As String
            If devFirmware = "" Then
                FileXml = My.Settings.DirectoryXml & "RegisterLine.xml"
            Else
                FileXml = My.Settings.DirectoryXml & "RegisterLine-" & devFirmware & ".xml"
            End If
            xml.Load(FileXml)
            numTesti = CInt(xml.GetElementsByTagName("testi")(0).Attributes("num").Value)
            startTesti = CInt(xml.GetElementsByTagName("testi")(0).Attributes("startReg").Value)

            'Poi carico il file coi dati personalizzati
            FileXml = My.Settings.DirectoryXml & "VariabiliText.xml"
            xml.Load(FileXml)
            For i = 0 To numTesti - 1 Step 1
                Dim newItem As New VariabileText
                Dim selectionList As XmlNodeList = xml.SelectNodes("/ArrayOfVariabileText/VariabileText[ID=" & i.ToString & "]")
                newItem.ID = i
                newItem.Description = ""
                newItem.Text = ""
                If selectionList.Count = 1 Then
                    newItem.Description = selectionList(0).SelectSingleNode("Description").InnerText
                    newItem.Text = selectionList(0).SelectSingleNode("Text").InnerText
                End If
                listVariabiliText.Add(newItem)
            Next
            listText.DataSource = listVariabiliText

        Catch ex As Exception
            MessageBox.Show(Generic.GetResource("808") & devFirmware)
        End Try
    End Sub


    ''' <summary>
    ''' Copies the selected variable into the editor; setting txtType.Text raises TextChanged, which
    ''' also updates the visible panels.
    ''' </summary>
    Private Sub listVariables_SelectionChanged(sender As Object, e As EventArgs) Handles listVariables.SelectionChanged
        Dim item As Variabile
        ' Returns when no row is selected, else uses its index directly as the position in listVariabili.
        If listVariables.SelectedRows.Count = 0 Then Return
        item = listVariabili(listVariables.SelectedRows(0).Index)

        txtLabel.Text = item.Label
        txtType.Text = item.Type
        txtLocationReg.Text = item.Register
        txtFormatType.Text = item.FormatType
        spinDigits.Value = item.FormatDigits
        spinDecimals.Value = item.FormatDecimal
        checkSigned.Checked = item.FormatSigned
        checkAltern.Checked = item.Altern
        txtStringId.Text = item.AlternstringID
        txtTriggerReg.Text = item.AlterntriggerReg
        txtMask.Text = item.AlterntriggerMask
        txtCSVHeaderName.Text = item.CSVHeader

        Dim index As Integer
        index = -1
        ' The first row disables Up and the last disables Down. With a single row, index 0 takes
        ' the first branch and Down stays enabled, but its handler returns without change.
        index = listVariables.CurrentRow.Index
        If index = 0 Then
            RadButton_UpVar.Enabled = False
            RadButton_DownVar.Enabled = True
        ElseIf index = listVariabili.Count - 1 Then
            RadButton_UpVar.Enabled = True
            RadButton_DownVar.Enabled = False
        Else
            RadButton_UpVar.Enabled = True
            RadButton_DownVar.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Uses the selected row's index as the position in listVariabiliString.
    ''' </summary>
    Private Sub listString_SelectionChanged(sender As Object, e As EventArgs) Handles listStrings.SelectionChanged
        Dim item As VariabileString
        item = listVariabiliString(listStrings.SelectedRows(0).Index)

        txtString.Text = item.Text
    End Sub

    ''' <summary>
    ''' Uses the selected row's index as the position in listVariabiliText and fills both editor
    ''' fields.
    ''' </summary>
    Private Sub listText_SelectionChanged(sender As Object, e As EventArgs) Handles listText.SelectionChanged
        Dim item As VariabileText
        item = listVariabiliText(listText.SelectedRows(0).Index)

        txtDescription.Text = item.Description
        txtText.Text = item.Text
    End Sub


    ''' <summary>
    ''' Bound to TextChanged, so it runs on every edit of the type text. Only the listed type names
    ''' change the panels; any other text leaves visibility as it was.
    ''' </summary>
    Private Sub txtType_SelectedValueChanged(sender As Object, e As EventArgs) Handles txtType.TextChanged
        ' AGGIORNA I VARI ITEM
        ' Update popup with new values
        Select Case txtType.Text
            Case "UInt", "Int", "ULong", "Long", "Float"
                groupFormat.Visible = True
                GroupAltern.Visible = False
                txtLocationReg.Visible = True
                Location.Visible = True
            Case "String(EPROM)"
                groupFormat.Visible = False
                GroupAltern.Visible = True
                txtLocationReg.Visible = True
                Location.Visible = True
            Case "Date", "Time"
                groupFormat.Visible = False
                GroupAltern.Visible = False
                txtLocationReg.Visible = False
                Location.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' Writes the editor fields into the selected variable. Remove, Add and the first OK button
    ''' also call it with Nothing arguments, which it never reads.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        'FAI UN UPDATE DELLA VARIABILE
        Dim item As Variabile
        item = listVariabili(listVariables.SelectedRows(0).Index)

        ' Empty or non-numeric location text is reported and nothing is written to the item.
        Dim register As Integer
        Try
            register = CInt(txtLocationReg.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return
        End Try
        item.Label = txtLabel.Text
        item.Type = txtType.Text
        item.Register = register
        item.FormatType = txtFormatType.Text
        ' Maps the type name to its register type code; a name not listed here keeps the item's
        ' previous RegisterType.
        Select Case txtType.Text
            Case "UInt"
                item.RegisterType = 0
            Case "Int"
                item.RegisterType = 1
            Case "ULong"
                item.RegisterType = 2
            Case "Long"
                item.RegisterType = 3
            Case "Float"
                item.RegisterType = 4
            Case "String(EPROM)"
                item.RegisterType = 14
            Case "Date"
                item.RegisterType = 16
            Case "Time"
                item.RegisterType = 17
        End Select
        item.FormatDigits = Convert.ToInt32(spinDigits.Value)
        item.FormatDecimal = Convert.ToInt32(spinDecimals.Value)
        item.FormatSigned = checkSigned.Checked
        'This part should be after settings digits etc
        item.Format = "%"
        If item.FormatSigned Then
            item.Format &= "+"
        Else
            item.Format &= " "
        End If
        item.Format &= item.FormatDigits.ToString
        item.Format &= "."
        item.Format &= item.FormatDecimal.ToString
        Select Case item.FormatType
            Case "Decimal"
                item.Format &= "f"
            Case "Exp"
                item.Format &= "e"
            Case "Hex"
                item.Format &= "x"
        End Select

        item.Altern = checkAltern.Checked
        ' Zeroing the fields on screen first means an item with the alternate option off always
        ' stores 0 in all three alternate fields.
        If checkAltern.Checked = False Then
            txtStringId.Text = 0
            txtTriggerReg.Text = 0
            txtMask.Text = 0
        End If
        ' Each text is converted implicitly to Integer, so non-numeric text throws here, after the
        ' fields above have already been written to the item.
        item.AlternstringID = txtStringId.Text
        item.AlterntriggerReg = txtTriggerReg.Text
        item.AlterntriggerMask = txtMask.Text
        item.CSVHeader = txtCSVHeaderName.Text

        ' List(Of T) raises no change notifications, so the grid is told explicitly to redraw the
        ' edited values.
        listVariables.TableElement.Update(GridUINotifyAction.DataChanged)
        AggiornaDropDownListVariabili()
    End Sub

    ''' <summary>
    ''' Stores the edited text in the selected string and rebuilds the string dropdown.
    ''' </summary>
    Private Sub btnSaveStrings_Click(sender As Object, e As EventArgs) Handles btnSaveStrings.Click
        Dim item As VariabileString
        item = listVariabiliString(listStrings.SelectedRows(0).Index)

        item.Text = txtString.Text

        listStrings.TableElement.Update(GridUINotifyAction.DataChanged)
        AggiornaDropDownListString()
    End Sub

    ''' <summary>
    ''' Stores the description and text in the selected entry; texts feed no dropdown, so only the
    ''' grid is refreshed.
    ''' </summary>
    Private Sub btnSaveDescription_Click(sender As Object, e As EventArgs) Handles btnSaveDescription.Click
        Dim item As VariabileText
        item = listVariabiliText(listText.SelectedRows(0).Index)

        item.Description = txtDescription.Text
        item.Text = txtText.Text

        listText.TableElement.Update(GridUINotifyAction.DataChanged)
    End Sub



    ''' <summary>
    ''' Keys and shown values are both "#" plus a three-digit ID (ID 5 gives "#005"), the same form
    ''' as the grid column. Dictionary.Add throws on a duplicate key, so variable IDs must be
    ''' unique.
    ''' </summary>
    Private Sub AggiornaDropDownListVariabili()
        'popola dropdownlist per ricerca variabili e inserimento in testi
        Dim listVarView As New Dictionary(Of String, String)

        For Each item In listVariabili
            listVarView.Add("#" & item.ID.ToString("000"), "#" & item.ID.ToString("000"))
        Next
        listVar.DataSource = New BindingSource(listVarView, Nothing)
        listVar.DisplayMember = "Value"
        listVar.ValueMember = "Key"

    End Sub

    ''' <summary>
    ''' Builds "$" plus a three-digit ID for each string, for insertion into texts; string IDs must
    ''' be unique for the same reason.
    ''' </summary>
    Private Sub AggiornaDropDownListString()
        'popola dropdownlist per ricerca stringhe e inserimento in testi
        Dim listVarView As New Dictionary(Of String, String)

        For Each item In listVariabiliString
            listVarView.Add("$" & item.ID.ToString("000"), "$" & item.ID.ToString("000"))
        Next
        listStr.DataSource = New BindingSource(listVarView, Nothing)
        listStr.DisplayMember = "Value"
        listStr.ValueMember = "Key"
    End Sub


    ''' <summary>
    ''' The lists are written every time the form closes, whichever way it was closed; the variable
    ''' list only when it was loaded in full. Each
    ''' file is replaced with the full list, defaults included.
    ''' </summary>
    Private Sub frmVariabili_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        'Scrivi le strutture nei file xml
        If variabiliLoaded Then ToXMLVariabili()
        ToXMLVariabiliString()
        ToXMLVariabiliText()
    End Sub


    ''' <summary>
    ''' XmlSerializer names the root ArrayOfVariabile and each element Variabile, which is the path
    ''' the loader's XPath reads back. The StreamWriter overwrites the file with the whole list.
    ''' </summary>
    Private Sub ToXMLVariabili()
        Dim writer As New XmlSerializer(GetType(List(Of Variabile)))
        Dim file As New System.IO.StreamWriter(My.Settings.DirectoryXml & "Variabili.xml")
        writer.Serialize(file, listVariabili)
        file.Close()
    End Sub


    ''' <summary>
    ''' Produces the ArrayOfVariabileString/VariabileString layout that LoadVariabiliString queries.
    ''' </summary>
    Private Sub ToXMLVariabiliString()
        Dim writer As New XmlSerializer(GetType(List(Of VariabileString)))
        Dim file As New System.IO.StreamWriter(My.Settings.DirectoryXml & "VariabiliString.xml")
        writer.Serialize(file, listVariabiliString)
        file.Close()
    End Sub

    ''' <summary>
    ''' Produces the ArrayOfVariabileText/VariabileText layout that LoadVariabiliText queries.
    ''' </summary>
    Private Sub ToXMLVariabiliText()
        Dim writer As New XmlSerializer(GetType(List(Of VariabileText)))
        Dim file As New System.IO.StreamWriter(My.Settings.DirectoryXml & "VariabiliText.xml")
        writer.Serialize(file, listVariabiliText)
        file.Close()
    End Sub


    ''' <summary>
    ''' Appends the dropdown's shown token, such as "#012", to the end of the text rather than at
    ''' the caret.
    ''' </summary>
    Private Sub btnInsertVar_Click(sender As Object, e As EventArgs) Handles btnInsertVar.Click
        Dim v As String
        v = listVar.Text
        txtText.Text &= v
    End Sub

    Private Sub btnInsertString_Click(sender As Object, e As EventArgs) Handles btnInsertString.Click
        Dim v As String
        v = listStr.Text
        txtText.Text &= v
    End Sub

    ''' <summary>
    ''' Declared with no return type, so it returns Object, which callers compare with "". The path
    ''' device/Firmware reads from a root element named device. If several Firmware elements exist,
    ''' the last one's value wins, and none leaves "". It runs before each loader's Try, so a
    ''' failure to load controller.xml is not caught there.
    ''' </summary>
    Private Function getFirmwareCode()
        Dim sDeviceFirmware As String
        sDeviceFirmware = "" 'il firmware 1.00 non dà informazioni, caso particolare
        Dim xml As New Xml.XmlDocument()
        xml.XmlResolver = Nothing
        Dim FileXml As String
        FileXml = My.Settings.DirectoryXml & "controller.xml"
        xml.Load(FileXml)

        Dim tagList As Xml.XmlNodeList
        tagList = xml.SelectNodes("device/Firmware")
        For Each myElement As Xml.XmlElement In tagList
            sDeviceFirmware = myElement.GetAttribute("value")
        Next

        Return sDeviceFirmware
    End Function

    ''' <summary>
    ''' Swaps the current variable with the one above while the grid is unbound, then exchanges
    ''' their IDs so IDs stay in row order. For example, moving the row at index 5 gives that
    ''' variable ID 4 and the other one ID 5. The selection follows the moved row.
    ''' </summary>
    Private Sub RadButton_UpVar_Click(sender As Object, e As EventArgs) Handles RadButton_UpVar.Click
        Dim index As Integer
        index = -1
        Dim User As New Variabile
        index = listVariables.CurrentRow.Index
        If index = 0 Then Return
        'Mando alle stelle iniziali l'elemento corrente e quello precedente
        listVariables.DataSource = Nothing
        User = listVariabili(index).Clone
        listVariabili(index) = listVariabili(index - 1).Clone
        listVariabili(index - 1) = User
        'Riscambio ID
        Dim num As Integer
        num = listVariabili(index).ID
        listVariabili(index).ID = listVariabili(index - 1).ID
        listVariabili(index - 1).ID = num
        listVariables.DataSource = listVariabili
        listVariables.CurrentRow = listVariables.Rows(index - 1)
    End Sub

    Private Function updateVar(i As Integer) As Object
        Return listVariabili(i)
    End Function

    ''' <summary>
    ''' Mirror of the Up move: swaps with the row below, exchanges IDs and selects the moved row;
    ''' the last row returns at once.
    ''' </summary>
    Private Sub RadButton_DownVar_Click(sender As Object, e As EventArgs) Handles RadButton_DownVar.Click
        Dim index As Integer
        index = -1
        Dim User As New Variabile
        index = listVariables.CurrentRow.Index
        If index = listVariabili.Count - 1 Then Return
        'Mando alle stelle iniziali l'elemento corrente e quello successivo
        listVariables.DataSource = Nothing
        User = listVariabili(index).Clone
        listVariabili(index) = listVariabili(index + 1).Clone
        listVariabili(index + 1) = User
        Dim num As Integer
        num = listVariabili(index).ID
        listVariabili(index).ID = listVariabili(index + 1).ID
        listVariabili(index + 1).ID = num
        listVariables.DataSource = listVariabili
        listVariables.CurrentRow = listVariables.Rows(index + 1)
    End Sub

    ''' <summary>
    ''' After removal, every later item's ID drops by one, so removing ID 3 from IDs 0 to 5 leaves 0
    ''' to 4 with no gap. btnSave_Click then writes the editor's fields into the row that is
    ''' selected after rebinding.
    ''' </summary>
    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        If MessageBox.Show(Me, Generic.GetResource("844") & listVariables.CurrentRow.Cells("ID").Value.ToString & "?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Dim index As Integer
            index = -1
            index = listVariables.CurrentRow.Index
            listVariables.DataSource = Nothing
            Dim User = listVariabili.ElementAt(index)
            listVariabili.Remove(User)
            For i = index To listVariabili.Count - 1 Step 1
                listVariabili(i).ID = listVariabili(i).ID - 1
            Next
            listVariables.DataSource = listVariabili
            btnSave_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Capped at 256 variables. The new ID is the last item's ID plus one, which needs at least one
    ''' item in the list. Defaults match those LoadVariabili uses, and after the new row is
    ''' selected, btnSave_Click stores the editor's values into it.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        If listVariabili.Count < 256 Then
            listVariables.DataSource = Nothing
            Dim item As New Variabile
            item.ID = listVariabili(listVariabili.Count - 1).ID + 1
            item.Register = 100
            item.Label = "Var" & item.ID.ToString
            item.CSVHeader = item.Label
            item.Type = "UInt"
            item.FormatDecimal = 0
            item.FormatDigits = 5
            item.FormatSigned = True
            item.FormatType = "Decimal"
            item.Format = "%+5.0f"
            listVariabili.Add(item)
            listVariables.DataSource = listVariabili
            'Seleziona elemento appena inserito
            listVariables.CurrentRow = listVariables.Rows(listVariabili.Count - 1)
            btnSave_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Saves the variable editor and then closes; FormClosed then writes the lists to their files.
    ''' </summary>
    Private Sub btnOk1_Click(sender As Object, e As EventArgs) Handles btnOk1.Click
        'Salvataggio automatico
        btnSave_Click(Nothing, Nothing)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the selected string, then closes, which triggers the file writes.
    ''' </summary>
    Private Sub btnOk2_Click(sender As Object, e As EventArgs) Handles btnOk2.Click
        'Salvataggio automatico
        btnSaveStrings_Click(Nothing, Nothing)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the selected text entry, then closes, which triggers the file writes.
    ''' </summary>
    Private Sub btnOk3_Click(sender As Object, e As EventArgs) Handles btnOk3.Click
        'Salvataggio automatico
        btnSaveDescription_Click(Nothing, Nothing)
        Me.Close()
    End Sub

    Private Sub btnSystemVar_Click(sender As Object, e As EventArgs) Handles btnSystemVar.Click

    End Sub


End Class
