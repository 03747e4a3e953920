' Builds a data-entry dialog at run time for one diagram shape. The action name selects an
' "azione" entry in a firmware-specific defaults XML, and each visible label entry of that action
' becomes a row of label, value, type, table or mask controls. Controls are linked only by name:
' the label's Name, with spaces turned into underscores, takes the suffixes _value, _type, _tab,
' _btn and _btnTable, and every handler finds its partner control by swapping these suffixes. On
' Load, LoadDefault builds the rows and frmData_Load then fills in any values saved in Dati.xml
' for the shape id. OK runs checkDataValue and checkDataType, rewrites the shape's node in
' Dati.xml and records the registers used in Generic.RegLinesTable.
Imports System.Xml

Public Class frmData

    ''' <summary>
    ''' The action name. It is matched against the "function" attribute in the defaults file and
    ''' written as the saved node's "function" attribute. It also turns on the Copy, Move and
    ''' numeric-limit checks.
    ''' </summary>
    Dim action As String
    ''' <summary>
    ''' Key of this shape's node in Dati.xml. It is compared as text with each node's "id"
    ''' attribute, both on Load and on OK.
    ''' </summary>
    Dim shapeid As Integer
    ''' <summary>
    ''' Page names offered by RUN_TIME combos. It is Nothing when the caller passes no array, and
    ''' those combos then stay empty.
    ''' </summary>
    Private ReadOnly diagramPages() As String
    ''' <summary>
    ''' This list is emptied by checkDataType at the start of every check.
    ''' </summary>
    Dim dataTypeWarningList As New List(Of String)
    ''' <summary>
    ''' Firmware code read from controller.xml. It picks the defaults file name and is appended to
    ''' the load-failure message.
    ''' </summary>
    Dim devFirmware As String
    ''' <summary>
    ''' Set when the defaults file cannot be loaded, so that frmData_Load stops before reading
    ''' Dati.xml for a form that is already closing.
    ''' </summary>
    Dim loadFailed As Boolean = False

    ''' <summary>
    ''' First entry deserialized from Tables.xml. LoadDefault or btnTable_click sets it, and
    ''' btnTable_click hands it to frmTables.
    ''' </summary>
    Private _table As Tables = New Tables


    Public Property table() As Tables
        Get
            Return _table
        End Get
        Set(ByVal Value As Tables)
            _table = Value
        End Set
    End Property

    ''' <summary>
    ''' Only stores the arguments; no field control exists until the Load event runs LoadDefault.
    ''' </summary>
    Public Sub New(_action As String, id As Integer, Optional ByRef _diagramPages() As String = Nothing)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        action = _action
        shapeid = id
        diagramPages = _diagramPages

    End Sub

    ''' <summary>
    ''' Lays out one row per visible label, starting at y=30 and stepping 50 px, with the label at
    ''' x=30, the value at x=100, buttons at x=200 and the type combo at x=250. For example, three
    ''' plain rows sit at 30, 80 and 130, top ends at 180, and the height of 250 is raised to the
    ''' 350 minimum.
    ''' </summary>
    Private Sub LoadDefault()
        Dim xmlFile As String

        ' controller.xml is read outside the Try below, so an error while loading it is not turned
        ' into the firmware message.
        devFirmware = getFirmwareCode()

        Dim top As Integer = 30

        Dim xmlDoc As XmlDocument = New XmlDocument

        Try
            ' With no firmware code the generic defaults file is used; otherwise the code is
            ' appended after a hyphen to pick a per-firmware file.
            If devFirmware = "" Then
                xmlFile = My.Settings.DirectoryXml & "DefaultDati.xml"
            Else
                xmlFile = My.Settings.DirectoryXml & "DefaultDati-" & devFirmware & ".xml"
            End If

            xmlDoc.Load(xmlFile)
        Catch ex As Exception
            ' On any load error the form shows the resource text with the firmware code, raises
            ' loadFailed and closes before any control is built.
            MessageBox.Show(Generic.GetResource("807") & devFirmware)
            loadFailed = True
            Me.Close()
            Exit Sub
        End Try


        Dim nodes As XmlNodeList
        ' Every action entry whose "function" equals the action builds rows in turn, so two
        ' matching entries would stack their rows on one form.
        nodes = xmlDoc.SelectNodes("dati/azioni/azione")

        Dim ele As Xml.XmlElement
        For Each ele In nodes
            If ele.GetAttribute("function") = action Then

                ' recupera la descrizione e visualizza nel riquadro laterale
                Dim child As Xml.XmlNode

                ' Only a "description" child carrying an id fills the side browser, and if several
                ' are present the last one shown wins.
                For Each child In ele.ChildNodes
                    If TypeOf (child) Is XmlElement Then
                        If CType(child, XmlElement).Name = "description" Then
                            If CType(child, XmlElement).HasAttribute("id") Then
                                Dim descriptionId As String = CType(child, XmlElement).GetAttribute("id")
                                '  richiama la funzione per il recupero della descrizione in funzione dell'id e del linguaggio
                                Dim idText As String = GetDescriptionText(descriptionId)
                                ' visualizzo la descrizione nel webBrowser Legenda
                                wbLegenda.DocumentText = idText
                                wbLegenda.Refresh()
                            End If
                        End If
                    End If
                Next

                Dim formNodes As XmlNodeList
                formNodes = ele.SelectNodes("form/label")

                Dim ele2 As Xml.XmlElement
                Dim ele3 As Xml.XmlElement

                For Each ele2 In formNodes
                    ' The attribute string is converted to Boolean for this test, so it has to
                    ' hold "true", "false" or a number.
                    If ele2.GetAttribute("visible") Then

                        Dim labelName As String
                        ' This name is the prefix of every related control, while the label Text
                        ' keeps the spaces and is what OK saves as the label "name".
                        labelName = Replace(ele2.GetAttribute("name"), " ", "_")
                        Dim fieldLabel As Telerik.WinControls.UI.RadLabel = New Telerik.WinControls.UI.RadLabel
                        fieldLabel.Name = labelName
                        fieldLabel.Text = ele2.GetAttribute("name")
                        fieldLabel.Left = 30
                        fieldLabel.Top = top
                        fieldLabel.AutoSize = True
                        Me.Controls.Add(fieldLabel)


                        '//////////////////////////////////////////////////////////////////////////////////////////////
                        '/////////////////////////////CONDIZIONE PER AGGIUNTA TABLE COMPONENT//////////////////////////
                        '//////////////////////////////////////////////////////////////////////////////////////////////
                        'aggiunta ComboBox e Button per Table Component 
                        If ele2.GetAttribute("withComboTypeValue") = "true" And ele2.GetAttribute("tableList") = "true" Then

                            Dim tableCombo As ComboBox
                            tableCombo = New ComboBox
                            tableCombo.Name = labelName & "_tab"
                            Dim xmlFile_Tab As String
                            Dim xmlDoc_Tab As XmlDocument = New XmlDocument
                            xmlFile_Tab = My.Settings.DirectoryXml & "Tables.xml"
                            xmlDoc_Tab.Load(xmlFile_Tab)
                            Dim serializer As System.Xml.Serialization.XmlSerializer
                            Dim lista_Tab As List(Of Tables)
                            Dim Stream As System.IO.StreamReader
                            lista_Tab = New List(Of Tables)()
                            serializer = New System.Xml.Serialization.XmlSerializer(GetType(List(Of Tables)))
                            Stream = New System.IO.StreamReader(My.Settings.DirectoryXml & "Tables.xml")
                            ' Tables.xml is deserialized as a List(Of Tables), and only the first
                            ' entry's ListTables fill the combo.
                            lista_Tab = CType(serializer.Deserialize(Stream), List(Of Tables))
                            Stream.Close()

                            Dim dict As Dictionary(Of Integer, String)
                            dict = New Dictionary(Of Integer, String)
                            If lista_Tab.Count > 0 Then

                                ' Stored in the form property so that the Table button can pass
                                ' the same object to frmTables.
                                table = lista_Tab(0)
                                Dim n As Integer
                                n = 0
                                'getting the rows one by one
                                For Each row In table.ListTables
                                    ' Keys are running positions 0, 1, 2 and values are the table
                                    ' names, so ValueMember gives a position and the display shows
                                    ' the name. The binding is rebuilt on each pass, so after the
                                    ' loop it holds every name.
                                    dict.Add(n, row.Name)
                                    n = n + 1
                                    tableCombo.DataSource = New BindingSource(dict, Nothing)
                                Next
                            Else
                                tableCombo.DataSource = Nothing
                            End If

                            tableCombo.DisplayMember = "Value"
                            tableCombo.ValueMember = "Key"
                            tableCombo.Width = 100
                            tableCombo.Left = 100
                            tableCombo.Top = top
                            tableCombo.AutoCompleteMode = AutoCompleteMode.Suggest
                            ' aggiunta della combobox alla form
                            Me.Controls.Add(tableCombo)

                            'aggiunta della btnTable alla form
                            If ele2.GetAttribute("withButtonTable") = "true" Then
                                Dim tableButton As Telerik.WinControls.UI.RadButton = New Telerik.WinControls.UI.RadButton
                                tableButton.Name = labelName & "_btnTable"
                                tableButton.Text = "Table"
                                tableButton.Width = 40
                                tableButton.Left = 200
                                tableButton.Top = top
                                AddHandler tableButton.Click, AddressOf btnTable_click
                                Me.Controls.Add(tableButton)
                            End If

                        Else

                            If ele2.GetAttribute("type") = "comboBox" Then

                                Dim valueCombo As ComboBox
                                valueCombo = New ComboBox
                                valueCombo.Name = labelName & "_value"
                                valueCombo.Left = 100
                                valueCombo.Width = 100
                                valueCombo.Top = top

                                ' The test ignores case, so names such as Source or Dest_Reg
                                ' qualify; the handler itself only acts when the action is Move.
                                If labelName.ToLower.Contains("source") Or labelName.ToLower.Contains("dest") Then
                                    AddHandler valueCombo.Validating, AddressOf cbSource_Validating
                                End If

                                ' RUN_TIME lists diagram pages without "main", and
                                ' ValidatingNotMain also refuses "main" when it is typed by hand.
                                If ele2.GetAttribute("comboItemsName") = "RUN_TIME" Then
                                    If Not (diagramPages Is Nothing) Then
                                        For Each idx In diagramPages
                                            If idx <> "main" Then valueCombo.Items.Add(idx)
                                        Next
                                    End If

                                    AddHandler valueCombo.Validating, AddressOf ValidatingNotMain
                                ElseIf ele2.GetAttribute("comboItemsName") = "RUN_TIME_REG" Then
                                    'Join registri a runtime
                                    Dim dsRegGroup = (From regLine In Generic.RegLinesTable
                                                    Order By regLine.Registro
                                                    Select regLine.Registro, regLine.TipoDato).Distinct().ToList()

                                    ' With no recorded registers the combo is bound to Nothing
                                    ' rather than to an empty list.
                                    If Generic.RegLinesTable.Count = 0 Then
                                        dsRegGroup = Nothing
                                    End If

                                    'alimentazione combo
                                    valueCombo.DataSource = New BindingSource(dsRegGroup, Nothing)
                                    valueCombo.DisplayMember = "Registro"
                                    valueCombo.ValueMember = "TipoDato"

                                    ' Clears the first item the binding selects automatically, so
                                    ' no register looks chosen until the user picks one.
                                    valueCombo.SelectedIndex = -1
                                    valueCombo.Text = ""

                                    AddHandler valueCombo.SelectedIndexChanged, AddressOf cbSelectedIndexChanged
                                    AddHandler valueCombo.KeyPress, AddressOf cbValue_KeyPress
                                Else

                                    ' The combo list comes from the "combos" section entry whose
                                    ' name equals comboItemsName. Each "campo" value becomes an
                                    ' Integer key, so a repeated value makes Dictionary.Add throw.
                                    Dim e3Nodes As XmlNodeList
                                    e3Nodes = xmlDoc.SelectNodes("dati/combos/combo")

                                    For Each ele3 In e3Nodes
                                        If ele3.GetAttribute("name") = ele2.GetAttribute("comboItemsName") Then
                                            Dim dict As Dictionary(Of Integer, String)
                                            dict = New Dictionary(Of Integer, String)()

                                            For Each subEle2 As Xml.XmlElement In ele3.SelectNodes("campo")
                                                dict.Add(subEle2.GetAttribute("value"), subEle2.GetAttribute("nome"))
                                            Next

                                            valueCombo.DataSource = New BindingSource(dict, Nothing)
                                            valueCombo.DisplayMember = "Value"
                                            valueCombo.ValueMember = "Key"
                                            valueCombo.AutoCompleteMode = AutoCompleteMode.Suggest
                                        End If

                                    Next
                                    'default per combo
                                    If ele2.GetAttribute("default") <> "" Then
                                        ' The default is kept in Tag and applied at the end of
                                        ' LoadDefault by matching it exactly against the shown
                                        ' text.
                                        valueCombo.Tag = ele2.GetAttribute("default")
                                    End If

                                    AddHandler valueCombo.KeyPress, AddressOf cbValue_KeyPress
                                End If

                                Me.Controls.Add(valueCombo)


                            Else

                                If ele2.GetAttribute("type") = "checkBox" Then

                                    Dim chk As CheckBox = New CheckBox
                                    chk.Name = labelName & "_value"
                                    chk.Left = 100
                                    chk.Width = 100
                                    chk.Top = top

                                    If ele2.GetAttribute("default") <> "" Then
                                        ' CBool accepts "true"/"false" or a number; any nonzero
                                        ' number checks the box.
                                        chk.Checked = CBool(ele2.GetAttribute("default"))
                                    End If

                                    If ele2.GetAttribute("text") <> "" Then
                                        chk.Text = ele2.GetAttribute("text")
                                    End If

                                    Me.Controls.Add(chk)

                                Else
                                    'RWBlockControl
                                    If ele2.GetAttribute("type") = "RWBlockControl" Then
                                        Dim rwAddr As New RWBlockControl()
                                        ' Boolean.Parse needs the "write" attribute to read true
                                        ' or false, ignoring case.
                                        rwAddr.Write = Boolean.Parse(ele2.GetAttribute("write"))
                                        rwAddr.Name = labelName & "_value"
                                        rwAddr.Left = 100
                                        rwAddr.Top = top
                                        Me.Controls.Add(rwAddr)

                                        ' A taller control pushes the next rows down. With Height
                                        ' 130, top rises by 100 and then by the usual 50, so the
                                        ' next row starts 20 px below the control's bottom.
                                        top += rwAddr.Height - 30

                                    Else
                                        Dim valueTextBox As TextBox
                                        valueTextBox = New TextBox

                                        valueTextBox.Name = labelName & "_value"
                                        valueTextBox.Left = 100
                                        valueTextBox.Top = top

                                        If ele2.GetAttribute("default") <> "" Then
                                            valueTextBox.Text = ele2.GetAttribute("default").ToString()
                                        End If

                                        ' Multiline only when both sizes are given. A height of 80
                                        ' adds 50 to top, leaving the same 20 px gap below the
                                        ' box.
                                        If ele2.HasAttribute("width") And ele2.HasAttribute("height") Then
                                            valueTextBox.Multiline = True
                                            valueTextBox.Width = Integer.Parse(ele2.GetAttribute("width"))
                                            valueTextBox.Height = Integer.Parse(ele2.GetAttribute("height"))
                                            valueTextBox.ScrollBars = ScrollBars.Vertical

                                            top += valueTextBox.Height - 30
                                        End If

                                        ' Limits typing to what the paired type combo allows;
                                        ' without a type combo only digits and backspace get
                                        ' through.
                                        AddHandler valueTextBox.KeyPress, AddressOf cbValue_KeyPress

                                        Me.Controls.Add(valueTextBox)
                                    End If
                                End If

                            End If
                        End If
                        'END VERIFIC GETATTRIBUT
                        '/////////////////////////////////////////////////////////////////////////////////////////////////////
                        '/////////////////////////////////////////////////////////////////////////////////////////////////////


                        If ele2.GetAttribute("withComboTypeValue") = "true" Then

                            Dim typeCombo As ComboBox
                            typeCombo = New ComboBox
                            typeCombo.Name = labelName & "_type"

                            Dim e3Nodes As XmlNodeList
                            e3Nodes = xmlDoc.SelectNodes("dati/combos/combo")

                            For Each ele3 In e3Nodes
                                If ele3.GetAttribute("name") = ele2.GetAttribute("comboName") Then
                                    Dim dict As Dictionary(Of Integer, String)
                                    dict = New Dictionary(Of Integer, String)()

                                    For Each subEle2 As Xml.XmlElement In ele3.SelectNodes("campo")
                                        dict.Add(subEle2.GetAttribute("value"), subEle2.GetAttribute("nome"))
                                    Next

                                    typeCombo.DataSource = New BindingSource(dict, Nothing)
                                    typeCombo.DisplayMember = "Value"
                                    typeCombo.ValueMember = "Key"
                                    typeCombo.Width = 100
                                    typeCombo.Left = 250
                                    typeCombo.Top = top
                                    typeCombo.AutoCompleteMode = AutoCompleteMode.Suggest
                                    ' Swallowing every key keeps the type to picks from the list,
                                    ' and picking recolours the value field.
                                    AddHandler typeCombo.KeyPress, AddressOf comboBox_KeyPress
                                    AddHandler typeCombo.SelectedIndexChanged, AddressOf cbTypeSelectedIndexChanged
                                    Me.Controls.Add(typeCombo)
                                End If
                            Next

                        End If


                        ' btnmask_click requires this row to have a TextBox named _value and a
                        ' ComboBox named _type.
                        If ele2.GetAttribute("withButtonMask") = "true" Then
                            Dim maskButton As Telerik.WinControls.UI.RadButton = New Telerik.WinControls.UI.RadButton
                            maskButton.Name = labelName & "_btn"
                            maskButton.Text = "Mask"
                            maskButton.Width = 40
                            maskButton.Left = 200
                            maskButton.Top = top
                            AddHandler maskButton.Click, AddressOf btnmask_click
                            Me.Controls.Add(maskButton)

                        End If

                        ' Fixed 50 px row step, added after any extra height from a multiline box
                        ' or an RWBlockControl.
                        top = top + 50
                    End If

                Next

            End If

        Next

        ' Leaves 70 px below the last row start, with 350 as the minimum height.
        Me.Height = top + 70
        If Me.Height < 350 Then
            Me.Height = 350
        End If
        ' Reads Owner, so the dialog needs an owner when shown. The top is set so the form sits
        ' vertically centred within the owner's height.
        If (Owner.Height - Me.Height) > 0 Then
            Me.Location = New Point(Me.Location.X, ((Owner.Height - Me.Height) / 2))
        End If
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen

        ' Every combo whose name contains "_value" is reset to empty text and to its default item
        ' (kept in Tag while building), or to no selection. The values saved in Dati.xml are
        ' applied afterwards in frmData_Load.
        For Each c In Me.Controls
            If TypeOf (c) Is ComboBox Then
                If CType(c, ComboBox).Name.Contains("_value") Then
                    CType(c, ComboBox).Text = ""
                    CType(c, ComboBox).SelectedIndex = CType(c, ComboBox).FindStringExact(CType(c, ComboBox).Tag)
                End If
            End If

        Next
    End Sub

    ''' <summary>
    ''' Marks every key as handled, so the combo keeps the value picked from its list.
    ''' </summary>
    Private Sub comboBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        e.Handled = True
    End Sub

    Private Sub btnmask_click(sender As Object, e As EventArgs)
        Dim nomecontrol As String
        ' Both names come from the button name, for example "Source_btn" gives "Source_value" and
        ' "Source_type".
        nomecontrol = Replace(sender.name, "_btn", "_value")

        Dim nomeControlType As String
        nomeControlType = Replace(sender.name, "_btn", "_type")

        Dim valoreControl As String
        ' The _value control must be a TextBox here, or the CType fails.
        valoreControl = CType(Controls.Find(nomecontrol, True)(0), TextBox).Text

        Dim typeControl As String
        ' frmSetMask names the types "uInt" and "uLong", the type combo "UInt" and "ULong".
        typeControl = Replace(CType(Controls.Find(nomeControlType, True)(0), ComboBox).Text, "U", "u", 1, 1)

        ' The text box itself is passed, so frmSetMask works on the field in place while
        ' ShowDialog blocks this form.
        Dim frmSetMask As frmSetMask = New frmSetMask(CType(Controls.Find(nomecontrol, True)(0), TextBox), typeControl)
        frmSetMask.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens frmTables for the table named in the paired _tab combo. It then reads Tables.xml again
    ''' so that tables added in the dialog appear, rebinds the combo and shows the name returned by
    ''' the dialog.
    ''' </summary>
    Private Sub btnTable_click(sender As Object, e As EventArgs)
        Dim xmlFile As String
        Dim xmlDoc As XmlDocument = New XmlDocument
        xmlFile = My.Settings.DirectoryXml & "Tables.xml"
        xmlDoc.Load(xmlFile)
        Dim serializer As System.Xml.Serialization.XmlSerializer
        Dim lista As List(Of Tables)
        Dim Stream As System.IO.StreamReader
        lista = New List(Of Tables)()
        serializer = New System.Xml.Serialization.XmlSerializer(GetType(List(Of Tables)))
        Stream = New System.IO.StreamReader(My.Settings.DirectoryXml & "Tables.xml")
        lista = CType(serializer.Deserialize(Stream), List(Of Tables))
        Stream.Close()

        Dim nomecontrol As String
        nomecontrol = Replace(sender.name, "_btnTable", "_tab")

        Dim tableName As String

        ' The name as typed or shown in the combo, not its key.
        tableName = CType(Controls.Find(nomecontrol, True)(0), ComboBox).Text


        If lista.Count > 0 Then

            table = lista(0)
            ' A name that is not among the first entry's tables is passed as empty.
            If lista(0).ListTables.Find(Function(c) c.Name = tableName) Is Nothing Then
                tableName = ""
            End If
        End If

        Dim frmTables As frmTables = New frmTables(table, tableName)
        frmTables.ShowDialog()
        ' Written once here and again after rebinding, because replacing the DataSource can change
        ' the shown item.
        CType(Controls.Find(nomecontrol, True)(0), ComboBox).Text = frmTables.nameTablesComponent
        Dim xmlFileT As String
        Dim xmlDocT As XmlDocument = New XmlDocument
        xmlFileT = My.Settings.DirectoryXml & "Tables.xml"
        xmlDocT.Load(xmlFileT)
        Dim serializerT As System.Xml.Serialization.XmlSerializer
        Dim StreamT As System.IO.StreamReader
        serializerT = New System.Xml.Serialization.XmlSerializer(GetType(List(Of Tables)))
        StreamT = New System.IO.StreamReader(My.Settings.DirectoryXml & "Tables.xml")
        ' Re-reads the file after the dialog closes so the list reflects its saved state.
        lista = CType(serializer.Deserialize(StreamT), List(Of Tables))
        StreamT.Close()

        Dim dictT As Dictionary(Of Integer, String)
        dictT = New Dictionary(Of Integer, String)

        If lista.Count > 0 Then
            Dim listaT As List(Of TablesComponent)
            listaT = lista(0).ListTables


            Dim n As Integer
            n = 0
            'getting the rows one by one
            For Each row In listaT
                ' Same key scheme as LoadDefault: running positions 0, 1, 2 mapped to table names.
                dictT.Add(n, row.Name)
                n = n + 1


                CType(Controls.Find(nomecontrol, True)(0), ComboBox).DataSource = New BindingSource(dictT, Nothing)
            Next
        Else
            CType(Controls.Find(nomecontrol, True)(0), ComboBox).DataSource = Nothing
        End If

        CType(Controls.Find(nomecontrol, True)(0), ComboBox).DisplayMember = "Value"
        CType(Controls.Find(nomecontrol, True)(0), ComboBox).ValueMember = "Key"
        CType(Controls.Find(nomecontrol, True)(0), ComboBox).Text = frmTables.nameTablesComponent
    End Sub

    ''' <summary>
    ''' Saves only after both checks return something other than Cancel. Any limit or Copy-type
    ''' failure exits before xmlDoc.Save, so Dati.xml stays as it was, but register lines are
    ''' recorded only after a successful save.
    ''' </summary>
    Private Sub ButtonOkClick(sender As Object, e As EventArgs) Handles Button_Ok.Click
        Dim srcType As String = ""
        Dim dstType As String = ""


        ' Cancel keeps the dialog open, and OK on the warning lets saving go on with empty fields.
        If Not checkDataValue() = DialogResult.Cancel Then

            If Not checkDataType() = DialogResult.Cancel Then
                ' serializzo i valori nell'xml

                Dim xmlDoc As XmlDocument = New XmlDocument
                Dim xmlFile As String

                xmlFile = My.Settings.DirectoryXml & "Dati.xml"
                xmlDoc.Load(xmlFile)

                Dim dati As Xml.XmlElement
                ' The first "dati" element in the document, which receives the new node.
                dati = xmlDoc.SelectSingleNode("descendant::dati")

                Dim e1Nodes As XmlNodeList
                e1Nodes = xmlDoc.SelectNodes("dati/nodo")

                Dim ele2 As Xml.XmlElement

                ' cancella i nodi attuali 
                For Each ele2 In e1Nodes
                    ' Every node whose id text equals the shape id is removed, so the shape keeps
                    ' exactly one node after saving.
                    If ele2.GetAttribute("id") = shapeid Then
                        dati.RemoveChild(ele2)
                    End If
                Next


                ' costruisce il nuovo nodo
                Dim nodo As Xml.XmlElement
                ' The rebuilt node is appended at the end of dati, with its label entries in the
                ' order the labels were added to the form.
                nodo = xmlDoc.CreateNode(XmlNodeType.Element, "nodo", "")
                nodo.SetAttribute("function", action)
                nodo.SetAttribute("id", CStr(shapeid))

                Dim subNodo2 As Xml.XmlElement

                dati.AppendChild(nodo)

                Dim c As Control

                For Each c In Me.Controls

                    ' Only labels drive the output; each label is paired with its _value control
                    ' by name.
                    If TypeOf (c) Is Telerik.WinControls.UI.RadLabel Then

                        Dim labelName As String
                        labelName = CType(c, Telerik.WinControls.UI.RadLabel).Name

                        Dim cValue = Controls.Find(labelName & "_value", False).FirstOrDefault

                        ' An RWBlockControl stores its data on the node itself, plus three fixed
                        ' entries (Address, Register, Number) with type 0.
                        If (Not cValue Is Nothing) AndAlso TypeOf (cValue) Is RWBlockControl Then

                            Dim rw = CType(Controls.Find(labelName & "_value", False).First, RWBlockControl)
                            nodo.SetAttribute("data", rw.Data)

                            subNodo2 = xmlDoc.CreateNode(XmlNodeType.Element, "label", "")
                            subNodo2.SetAttribute("name", "Address")
                            subNodo2.SetAttribute("value", rw.Address)
                            subNodo2.SetAttribute("type", "0")

                            nodo.AppendChild(subNodo2)

                            subNodo2 = xmlDoc.CreateNode(XmlNodeType.Element, "label", "")
                            subNodo2.SetAttribute("name", "Register")
                            subNodo2.SetAttribute("value", rw.Register)
                            subNodo2.SetAttribute("type", "0")

                            nodo.AppendChild(subNodo2)

                            subNodo2 = xmlDoc.CreateNode(XmlNodeType.Element, "label", "")
                            subNodo2.SetAttribute("name", "Number")
                            subNodo2.SetAttribute("value", rw.Number)
                            subNodo2.SetAttribute("type", "0")

                            nodo.AppendChild(subNodo2)


                        Else

                            subNodo2 = xmlDoc.CreateNode(XmlNodeType.Element, "label", "")
                            subNodo2.SetAttribute("name", CType(c, Telerik.WinControls.UI.RadLabel).Text)

                            Dim cValueTextBox As TextBox

                            ' The Function row saves the text of its _tab combo; the string
                            ' indexer ignores case, so "function_tab" finds Function_tab.
                            If Not labelName = "Function" Then
                                If TypeOf (Controls.Find(labelName & "_value", False).First) Is ComboBox Then

                                    cValueTextBox = New TextBox
                                    ' A combo saves its shown text, not its key, and frmData_Load
                                    ' later restores it by setting Text.
                                    cValueTextBox.Text = Controls.Find(labelName & "_value", False).First.Text

                                ElseIf TypeOf (Controls.Find(labelName & "_value", False).First) Is CheckBox Then

                                    cValueTextBox = New TextBox
                                    If CType(Controls.Find(labelName & "_value", False).First, CheckBox).Checked Then
                                        ' Check boxes are saved as 1 or 0, which ValoreCheckBox
                                        ' reads back.
                                        cValueTextBox.Text = 1
                                    Else
                                        cValueTextBox.Text = 0
                                    End If

                                ElseIf Not TypeOf (Controls.Find(labelName & "_value", False).First) Is RWBlockControl Then
                                    ' Any other control is taken to be a TextBox. Val reads the
                                    ' leading number, so "300s" gives 300 and exceeds the Delay
                                    ' limit of 255.
                                    cValueTextBox = Controls.Find(labelName & "_value", False).First
                                    'fisso il valore massimo di delay a 255secondi
                                    If labelName = "Delay" Then
                                        If Val(cValueTextBox.Text) > 255 Then
                                            'messaggio di errore
                                            MsgBox(Generic.GetResource("862"), vbCritical + vbOKOnly)
                                            Exit Sub
                                        End If
                                    End If
                                    'fisso il valore massimo del numero di reg. a 64
                                    If labelName = "Number" And (action = "ReadHolding" Or action = "ReadInput") Then
                                        If Val(cValueTextBox.Text) > 64 Then
                                            'messaggio di errore
                                            MsgBox(Generic.GetResource("861"), vbCritical + vbOKOnly)
                                            Exit Sub
                                        End If
                                    End If

                                    'fisso il valore massimo della copy a 32
                                    If labelName = "Block" And action = "Copy" Then
                                        If Val(cValueTextBox.Text) > 32 Then
                                            'messaggio di errore
                                            MsgBox(Generic.GetResource("869"), vbCritical + vbOKOnly)
                                            Exit Sub
                                        End If
                                    End If
                                End If

                            Else
                                cValueTextBox = New TextBox
                                cValueTextBox.Text = CType(Me.Controls("function_tab"), ComboBox).Text
                            End If

                            ' An empty text is saved as an empty value; checkDataValue has already
                            ' asked the user about it.
                            subNodo2.SetAttribute("value", cValueTextBox.Text)

                            Dim cTypeItem As KeyValuePair(Of Integer, String)
                            If Me.Controls.Find(labelName & "_type", False).Length > 0 Then
                                Dim [cType] As ComboBox = CType(Controls.Find(labelName & "_type", False).First, ComboBox)

                                'score aggiunto solo in caso di copy
                                If action = "Copy" Then
                                    If labelName = "Source" Then
                                        ' SelectedItem.ToString of a KeyValuePair gives "[key,
                                        ' name]", so Source and Dest must agree on both key and
                                        ' name.
                                        srcType = [cType].SelectedItem.ToString
                                    End If
                                    If labelName = "Dest" Then
                                        dstType = [cType].SelectedItem.ToString
                                    End If
                                End If

                                cTypeItem = [cType].SelectedItem
                                ' The type is saved as the selected item's Integer key, which
                                ' frmData_Load matches when restoring.
                                subNodo2.SetAttribute("type", cTypeItem.Key)
                            End If

                            nodo.AppendChild(subNodo2)
                        End If

                    End If
                Next


                If action = "Copy" Then
                    ' Checked only after the whole node is built. If neither Source nor Dest has a
                    ' type combo, both strings stay empty and the check passes.
                    If Not srcType = dstType Then
                        MsgBox(Generic.GetResource("870"), vbCritical + vbOKOnly)
                        Exit Sub
                    End If
                End If

                xmlDoc.Save(xmlFile)

                For Each ctrl In Me.Controls
                    If TypeOf (ctrl) Is ComboBox Then
                        ' After saving, each used register is recorded. Constant types (K_),
                        ' "Direct" and "Swap" are left out. The _value of the same label holds
                        ' the register.
                        If CType(ctrl, ComboBox).Name.Contains("_type") And Not CType(ctrl, ComboBox).Text.StartsWith("K_") And Not CType(ctrl, ComboBox).Text.Contains("Direct") And Not CType(ctrl, ComboBox).Text.Contains("Swap") Then
                            ' The partner value control, for example "Source_type" gives
                            ' "Source_value". Only combo values are recorded.
                            Dim cTypeValue = Controls.Find(CType(ctrl, ComboBox).Name.Replace("_type", "_value"), True).FirstOrDefault

                            If cTypeValue IsNot Nothing Then
                                If TypeOf (cTypeValue) Is ComboBox Then
                                    Dim rp As New RegisterLineInUse
                                    rp.IdFunzione = shapeid
                                    ' TryParse leaves 0 for text that is not a number, and
                                    ' register 0 is not recorded.
                                    Integer.TryParse(CType(cTypeValue, ComboBox).Text, rp.Registro)
                                    ' SelectedValue is the type key, which checkDataType compares
                                    ' with later entries for the same register.
                                    rp.TipoDato = CType(ctrl, ComboBox).SelectedValue

                                    If Not rp.Registro = 0 Then
                                        ' Entries are only appended here, so saving the same shape
                                        ' twice records the register twice.
                                        Generic.RegLinesTable.Add(rp)
                                    End If

                                End If
                            End If
                        End If
                    End If
                Next

                Me.Close()
            Else
                dataTypeWarningList.Clear()
            End If

        End If
    End Sub

    ''' <summary>
    ''' The title and panel header come from resources. LoadDefault builds the rows, and then this
    ''' shape's saved node fills them in.
    ''' </summary>
    Private Sub frmData_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = Generic.GetResource("648")
        Me.cpLegenda.HeaderText = Generic.GetResource("649")
        'end inizializzazione risorse



        Me.LoadDefault()
        ' LoadDefault has already shown the message and closed the form.
        If loadFailed Then Exit Sub

        ' carica i valori dal file di configurazione
        Dim xmlDoc As XmlDocument = New XmlDocument
        Dim xmlFile As String

        xmlFile = My.Settings.DirectoryXml & "Dati.xml"


        xmlDoc.Load(xmlFile)

        Dim nodes As XmlNodeList
        nodes = xmlDoc.SelectNodes("dati/nodo")

        Dim ele As Xml.XmlElement

        For Each ele In nodes
            If ele.GetAttribute("id") = shapeid Then

                ' Each saved label entry is matched to the row whose name equals its name with
                ' spaces changed to underscores.
                For Each subEle As Xml.XmlElement In ele
                    Dim labelName As String
                    labelName = Replace(subEle.GetAttribute("name"), " ", "_")

                    Dim function_ As String
                    function_ = ele.GetAttribute("function")
                    ' For ReadDevice and WriteDevice the three address parts belong to the
                    ' Data_value block and are restored from the node's "data" attribute. The type
                    ' step is skipped.
                    If (((function_.ToLower) = "readdevice") Or ((function_.ToLower) = "writedevice")) AndAlso ((labelName.ToLower = "address") Or (labelName.ToLower = "register") Or (labelName.ToLower = "number")) Then
                        Dim cRW = CType(Controls.Find("Data_value", False).First, RWBlockControl)
                        cRW.Data = ele.GetAttribute("data")
                        Continue For
                    ElseIf labelName = "Function" Then
                        CType(Controls.Find(labelName & "_tab", False).First, ComboBox).Text = subEle.GetAttribute("value")
                    Else
                        ' These saved entries have no row to fill and are skipped, together with
                        ' their type step.
                        If (function_ = "Scale") And (labelName = "Block") Then
                            Continue For
                        ElseIf ((function_ = "ReadHolding") Or (function_ = "ReadInput") Or (function_ = "WriteSingle") Or (function_ = "WriteMultiple") Or (function_ = "ReadDevice") Or (function_ = "WriteDevice")) And (labelName = "Break") Then
                            Continue For
                        Else

                            ' First throws when no row matches the saved name, so saved labels
                            ' have to match the current defaults file.
                            If TypeOf (Controls.Find(labelName & "_value", False).First) Is ComboBox Then
                                CType(Controls.Find(labelName & "_value", False).First, ComboBox).Text = subEle.GetAttribute("value")
                            ElseIf TypeOf (Controls.Find(labelName & "_value", False).First) Is CheckBox Then
                                CType(Controls.Find(labelName & "_value", False).First, CheckBox).Checked = ValoreCheckBox(subEle.GetAttribute("value"))
                            ElseIf TypeOf (Controls.Find(labelName & "_value", False).First) Is RWBlockControl Then
                            Else
                                CType(Controls.Find(labelName & "_value", False).First, TextBox).Text = subEle.GetAttribute("value")
                            End If
                        End If
                    End If

                    ' Verifico se sono presenti campi type e lo seleziono
                    If Me.Controls.Find(labelName & "_type", False).Length > 0 Then
                        Dim [cType] As ComboBox = CType(Controls.Find(labelName & "_type", False).First, ComboBox)
                        Dim val As Integer = Convert.ToInt32(subEle.GetAttribute("type"))
                        For i As Integer = 0 To [cType].Items.Count - 1
                            Dim cTypeItem As KeyValuePair(Of Integer, String) = [cType].Items(i)
                            If cTypeItem.Key = val Then
                                [cType].SelectedIndex = i
                            End If
                        Next
                    End If

                Next


            End If
        Next

    End Sub

    ''' <summary>
    ''' Accepts "True"/"False" in any case, then treats "" and "0" as false and any other text as
    ''' true, so "1" and "yes" both check the box.
    ''' </summary>
    Public Function ValoreCheckBox(ByVal value As String) As Boolean
        Dim bRes As Boolean = False

        If Boolean.TryParse(value, bRes) Then
            Return bRes
        End If

        If (value = String.Empty) Or (value = "0") Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Returns the value of the last device/Firmware element, or "" when there is none. It is
    ''' declared without a return type, so it returns Object.
    ''' </summary>
    Private Function getFirmwareCode()
        'Recupera il Firmware letto dallo scan dal file controller.xml
        Dim codeF As String = ""

        Dim xmlDoc As XmlDocument = New XmlDocument
        Dim xmlFile As String

        xmlFile = My.Settings.DirectoryXml & "controller.xml"
        xmlDoc.Load(xmlFile)


        Dim nodes As XmlNodeList
        nodes = xmlDoc.SelectNodes("device/Firmware")

        Dim ele As Xml.XmlElement

        For Each ele In nodes
            codeF = ele.GetAttribute("value")
        Next

        Return codeF

    End Function

    ''' <summary>
    ''' When a register is picked in a RUN_TIME_REG combo, its recorded data type is copied to the
    ''' row's type combo. This is skipped when the type combo's current key is 5. SelectedItem is an
    ''' anonymous type, so TipoDato is read late-bound.
    ''' </summary>
    Private Sub cbSelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If CType(sender, ComboBox).SelectedIndex <> -1 Then
            ' Strips the suffix to get the row name, for example "Source_value" gives "Source" and
            ' so "Source_type".
            Dim typeName As String = CType(sender, ComboBox).Name.Replace("_value", "")

            For Each c In Me.Controls
                If TypeOf (c) Is ComboBox AndAlso CType(c, ComboBox).Name = typeName & "_type" Then
                    If CType(c, ComboBox).SelectedValue <> 5 Then
                        CType(c, ComboBox).SelectedValue = CType(sender, ComboBox).SelectedItem.TipoDato
                    End If

                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Finds _value combos and text boxes, leaving out names that contain "Comment", and warns on
    ''' the first empty one only. The OK/Cancel answer is returned as is.
    ''' </summary>
    Private Function checkDataValue() As DialogResult
        For Each cCtrl In (From c As Object In Me.Controls
                       Where CType(c, Control).Name.Contains("_value") And Not CType(c, Control).Name.Contains("Comment") And (TypeOf (c) Is ComboBox Or TypeOf (c) Is TextBox)
                       Select c)

            If cCtrl IsNot Nothing Then

                If cCtrl.Text = String.Empty Then
                    Return MessageBox.Show(Generic.GetResource("829"), "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
                End If

            End If

        Next

        Return DialogResult.OK
    End Function

    ''' <summary>
    ''' For each type combo whose _value is a plain ComboBox and whose key is not 5 or 6, an integer
    ''' value is looked up in Generic.RegLinesTable. Any entry with the same register and a
    ''' different type adds a warning line. For example, register 100 recorded as type 1 but now set
    ''' to 2 gives "Reg: 100, Type 1 --&gt; 2".
    ''' </summary>
    Private Function checkDataType() As DialogResult
        dataTypeWarningList.Clear()
        'tutte le combo che prevdono il type
        For Each cCtrl In (From c As Object In Me.Controls
                            Where CType(c, Control).Name.Contains("_type") And TypeOf (c) Is ComboBox
                            Select c)

            Dim rf = Controls.Find(CType(cCtrl, ComboBox).Name.Replace("_type", "_value"), True).FirstOrDefault
            If rf IsNot Nothing Then


                ' The exact type name is compared, so a subclass of ComboBox is not checked.
                If rf.GetType.ToString = "System.Windows.Forms.ComboBox" Then
                    'sono solo quando selezione variabili e non costanti
                    If (CType(cCtrl, ComboBox).SelectedValue <> 5) And (CType(cCtrl, ComboBox).SelectedValue <> 6) Then
                        'verifico se il valore è un numero intero 

                        Dim fval As String = CType(Controls.Find(CType(cCtrl, ComboBox).Name.Replace("_type", "_value"), True).First, ComboBox).Text
                        Dim dmpVal As Integer


                        If Int32.TryParse(fval, dmpVal) Then
                            Dim selType As Integer = CType(cCtrl, ComboBox).SelectedValue

                            Dim alreadyInsert = From e As RegisterLineInUse In Generic.RegLinesTable
                                                Where (e.Registro = dmpVal) And (Not e.TipoDato = selType)
                                                Select e

                            ' Only the first conflicting entry's type is shown, even when several
                            ' exist.
                            If alreadyInsert.Count > 0 Then
                                dataTypeWarningList.Add(String.Format("Reg: {0}, Type {1} --> {2}", fval, alreadyInsert.First.TipoDato, selType))
                            End If
                        End If
                    End If
                End If

            End If

        Next

        If dataTypeWarningList.Count > 0 Then
            Dim msg As String = Generic.GetResource("830")
            For Each singleMsg As String In dataTypeWarningList
                msg = msg & vbCrLf & "   " & singleMsg
            Next
            msg = msg & vbCrLf & Generic.GetResource("831")

            ' All conflicts appear in one OK/Cancel box, and the answer decides whether
            ' ButtonOkClick saves.
            Return MessageBox.Show(msg, "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)
        Else
            Return DialogResult.OK

        End If


    End Function
    Private Sub cbTextChanged(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' A type whose text starts with "K_" turns the value field light green; any other type
    ''' restores the default colour.
    ''' </summary>
    Private Sub cbTypeSelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If CType(sender, ComboBox).SelectedIndex <> -1 Then
            If CType(sender, ComboBox).Text.StartsWith("K_") Then
                Controls.Find(CType(sender, ComboBox).Name.Replace("_type", "_value"), True).First.BackColor = Color.LightGreen
            Else
                Controls.Find(CType(sender, ComboBox).Name.Replace("_type", "_value"), True).First.BackColor = Color.Empty
            End If

        End If
    End Sub

    ''' <summary>
    ''' Filters keys in value fields. Without a type combo, digits and backspace are allowed, except
    ''' in Comment fields where every key is allowed. With a type not starting "K_", the same
    ''' digits-only rule applies. With a K_ type, digits, the culture's decimal separator, minus and
    ''' backspace are allowed, and K_Flt and K_Long also check the text that would result.
    ''' </summary>
    Private Sub cbValue_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)

        Dim cTypeName As String = sender.Name.Replace("_value", "_type")
        Dim cTypeValue = Controls.Find(cTypeName, True)

        ' The count of controls found by name; zero means the row has no type combo.
        If cTypeValue.Count = 0 Then       'caso Scale block  e combo non è settato
            If Not sender.Name.Contains("Comment") Then
                If Not Char.IsDigit(e.KeyChar.ToString) And (Not e.KeyChar = Convert.ToChar(Keys.Back)) Then
                    e.Handled = True
                End If
            End If

        Else

            Dim value_ As String
            'controllo se parametro è una K?
            Dim cKVariable As Boolean
            cKVariable = True
            If cTypeValue(0).Text.StartsWith("K_") Then
                cKVariable = False
            End If

            If cKVariable Then 'se è un variabile
                If Not Char.IsDigit(e.KeyChar.ToString) And (Not e.KeyChar = Convert.ToChar(Keys.Back)) Then
                    e.Handled = True
                End If

            Else
                Dim point As Char = e.KeyChar.ToString

                ' Read from the UI culture. If the separator is neither "," nor ".", neither
                ' branch runs and no key is blocked for K_ types.
                Dim DecimalSeparator As String = Globalization.CultureInfo.CurrentUICulture.NumberFormat.NumberDecimalSeparator

                If DecimalSeparator = "," Then
                    'verifico se sono solo numeri
                    If Not Char.IsDigit(point) And Not point = "," And Not point = "-" And (Not e.KeyChar = Convert.ToChar(Keys.Back)) Then
                        e.Handled = True
                    Else
                        'solo se è un backspace non aggiungo il carattere
                        If e.KeyChar = Convert.ToChar(Keys.Back) Then

                        Else
                            If CType(Controls.Find(Replace(sender.Name, "_value", "_type"), True)(0), Control).Text.StartsWith("K_Flt") Then
                                ' The candidate text is the current text with the key appended at
                                ' the end, as if the caret were there.
                                value_ = sender.Text + point.ToString
                                ' Allows "", "-", or digits with at most one comma, optionally led
                                ' by a minus. So "12," and "-3,5" pass, while "1,2," and "--" are
                                ' blocked.
                                Dim regexItem As New Text.RegularExpressions.Regex("(^-?$)|(^\d+(\,)?\d*$)|(^\-\d+(\,)?\d*$)")
                                regexItem.Match(value_)
                                If Not regexItem.IsMatch(value_) Then
                                    e.Handled = True
                                End If

                            ElseIf CType(Controls.Find(Replace(sender.Name, "_value", "_type"), True)(0), Control).Text.StartsWith("K_Long") Then
                                value_ = sender.Text + point.ToString
                                ' Allows "" or "-", or digits optionally led by a minus, so "-12"
                                ' passes and "12-" or "1,5" are blocked.
                                Dim regexItem As New Text.RegularExpressions.Regex("(^-?$)|(^-?\d+$)")
                                regexItem.Match(value_)
                                If Not regexItem.IsMatch(value_) Then
                                    e.Handled = True
                                End If

                            End If
                        End If


                    End If
                End If


                ' Same rules as above with "." as the separator; K_ types other than K_Flt and
                ' K_Long get only the character filter.
                If DecimalSeparator = "." Then
                    'verifico se sono solo numeri
                    If Not Char.IsDigit(point) And Not point = "." And Not point = "-" And (Not e.KeyChar = Convert.ToChar(Keys.Back)) Then
                        e.Handled = True
                        Exit Sub
                    Else
                        'solo se è un backspace non aggiungo il carattere
                        If Not e.KeyChar = Convert.ToChar(Keys.Back) Then

                            If CType(Controls.Find(Replace(sender.Name, "_value", "_type"), True)(0), Control).Text.StartsWith("K_Flt") Then
                                value_ = sender.Text + point.ToString
                                Dim regexItem As New Text.RegularExpressions.Regex("(^-?$)|(^\d+(\.)?\d*$)|(^\-\d+(\.)?\d*$)")
                                regexItem.Match(value_)
                                If Not regexItem.IsMatch(value_) Then
                                    e.Handled = True
                                    Exit Sub
                                End If

                            ElseIf CType(Controls.Find(Replace(sender.Name, "_value", "_type"), True)(0), Control).Text.StartsWith("K_Long") Then
                                value_ = sender.Text + point.ToString
                                Dim regexItem As New Text.RegularExpressions.Regex("(^-?$)|(^-?\d+$)")
                                regexItem.Match(value_)
                                If Not regexItem.IsMatch(value_) Then
                                    e.Handled = True
                                End If

                            End If
                        End If

                    End If
                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' Runs only for the Move action and only when this field's own type is a constant (starts with
    ''' "k_" in any case). The range is chosen from the Dest_type key. On failure the field turns
    ''' pink, focus stays and the range is shown; on success it turns light green.
    ''' </summary>
    Private Sub cbSource_Validating(sender As Object, e As ComponentModel.CancelEventArgs)
        If action.ToLower = "move" Then

            Dim touched As String = Controls.Find(CType(sender, ComboBox).Name.Replace("_value", "_type"), True).First.Text
            If touched.ToLower.StartsWith("k_") Then
                Dim typeId As Integer
                Dim vType As ComboBox = CType(Controls.Find("Dest_type", True).First, ComboBox)
                typeId = vType.SelectedValue

                ' Long.TryParse writes into myVal. Only values inside the range of the destination
                ' type set by Dest_type are accepted: 0 is 0..65535, 1 is -32768..32767, 2 is
                ' 0..4294967295 and 3 is the Int32 range. For 4 the text is only reformatted and
                ' not range-checked. Other types refuse text whose part before the first comma is
                ' not a whole number; an empty field is left to OK's empty-field warning.
                Dim myVal As Long = Long.MinValue

                'Value inserito in output con formattazione
                If Not Long.TryParse(CType(sender, ComboBox).Text.Split(","c)(0), myVal) AndAlso typeId <> 4 AndAlso CType(sender, ComboBox).Text <> "" Then myVal = Long.MinValue
                Dim checkVal As Boolean
                checkVal = True
                Dim infoMsg As String = ""

                ' A rejected parse skips every range branch, so infoMsg is still empty when the
                ' message box shows it.
                If myVal = Long.MinValue Then
                    checkVal = False
                Else
                    Dim tId = CType(Controls.Find("Dest_type", True).First, ComboBox).SelectedValue
                    If tId = 0 Then

                        ' For the integer keys, any decimal part is cut from the text before the
                        ' range test.
                        CType(sender, ComboBox).Text = CType(sender, ComboBox).Text.Split(","c)(0)

                        If myVal < 0 Or myVal > 65535 Then
                            checkVal = False
                        End If

                        infoMsg = "min: 0" & vbCrLf & "max: +65535"
                    ElseIf tId = 1 Then

                        CType(sender, ComboBox).Text = CType(sender, ComboBox).Text.Split(","c)(0)

                        If myVal < -32768 Or myVal > 32767 Then
                            checkVal = False
                        End If
                        infoMsg = "min: -32768" & vbCrLf & "max: +32767"

                    ElseIf tId = 2 Then

                        CType(sender, ComboBox).Text = CType(sender, ComboBox).Text.Split(","c)(0)

                        If myVal < 0 Or myVal > UInt32.MaxValue Then
                            checkVal = False
                        End If
                        infoMsg = "min: 0" & vbCrLf & "max: +4294967295"
                    ElseIf tId = 3 Then

                        CType(sender, ComboBox).Text = CType(sender, ComboBox).Text.Split(","c)(0)
                        If myVal < Int32.MinValue Or myVal > Int32.MaxValue Then
                            checkVal = False
                        End If
                        infoMsg = "min: -2147483648" & vbCrLf & "max: +2147483647"
                    Else
                        'float
                        If tId = 4 AndAlso touched.ToLower.StartsWith("k_f") Then

                            If Not (CType(sender, ComboBox).Text.StartsWith("-") Or CType(sender, ComboBox).Text.StartsWith("+")) Then
                                CType(sender, ComboBox).Text = "+" & CType(sender, ComboBox).Text
                            End If

                            If CType(sender, ComboBox).Text.Length = 1 Then
                                CType(sender, ComboBox).Text = "+0"
                            End If

                            If Not CType(sender, ComboBox).Text.Contains(",") Then
                                CType(sender, ComboBox).Text = CType(sender, ComboBox).Text & ",00"
                            End If


                        End If

                    End If

                End If

                If Not checkVal Then
                    e.Cancel = True
                    CType(sender, ComboBox).BackColor = Color.LightPink
                    MessageBox.Show(infoMsg)
                    Exit Sub
                End If

                CType(sender, ComboBox).BackColor = Color.LightGreen
            End If

        End If
    End Sub

    ''' <summary>
    ''' Refuses the exact text "main" (case-sensitive) by colouring the field pink and keeping
    ''' focus; any other text clears the colour.
    ''' </summary>
    Private Sub ValidatingNotMain(sender As Object, e As ComponentModel.CancelEventArgs)


        If CType(sender, ComboBox).Text = "main" Then
            CType(sender, ComboBox).BackColor = Color.LightPink
            e.Cancel = True
        Else
            CType(sender, ComboBox).BackColor = Color.Empty
        End If
    End Sub

    ''' <summary>
    ''' Keeps the legend panel 80 px shorter than the form after it collapses or expands and after a
    ''' resize.
    ''' </summary>
    Private Sub cpLegenda_height(sender As Object, e As EventArgs) Handles cpLegenda.Collapsed, cpLegenda.Expanded, cpLegenda.Collapsing, cpLegenda.Expanding, MyBase.ResizeEnd

        cpLegenda.Height = Me.Height - 80

    End Sub
#Region "LEGENDA"

    ''' <summary>
    ''' Loads the legend file for Generic.language; only "italian" and "english" pick a file. The id
    ''' is placed inside a single-quoted XPath predicate, and text is returned only when the entry's
    ''' first child is a CDATA section, otherwise "".
    ''' </summary>
    Private Function GetDescriptionText(ByVal id As String) As String

        Dim xmlFile As String = String.Empty
        Dim idText As String = String.Empty

        Dim xmlDoc As XmlDocument = New XmlDocument
        ' recupera file xml legenda x lingua prestabilita
        Dim languageSelected As String = Generic.language
        Select Case languageSelected
            Case "italian"
                xmlFile = My.Settings.DirectoryXml & "Ita.xml"
            Case "english"
                xmlFile = My.Settings.DirectoryXml & "Eng.xml"
        End Select

        Try
            xmlDoc.Load(xmlFile)
            ' Any error, including an unset file name or an id with no entry, is caught below,
            ' shown in a box, and "" is returned.
            Dim parentel As XmlElement = CType(xmlDoc.SelectSingleNode("/text/idtext[@id='" & id & "']"), XmlElement)
            If TypeOf (parentel.FirstChild) Is XmlCDataSection Then
                idText = (CType(parentel.FirstChild, XmlCDataSection)).InnerText
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "GetDescriptionText")
        End Try
        Return idText
    End Function

#End Region


End Class
