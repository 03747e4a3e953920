Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports System.Xml.Serialization
Imports System.IO
Imports System.Globalization

Public Class frmScheduler

    ''' <summary>
    ''' Schedules shown in RadListViewLogger, in the same order as its rows, so a row's
    ''' SelectedIndex is used directly as the index here by saving, selecting and deleting.
    ''' </summary>
    Private Property listaScheduler As New List(Of Scheduler)
    ''' <summary>
    ''' Variables read from Variabili.xml; reloaded after the variable and wizard dialogs, and used
    ''' to turn the IDs in a schedule's ListVariabili back into named rows.
    ''' </summary>
    Private Property listaVariabiliEsistenti As New List(Of Variabile)
    ''' <summary>
    ''' Text variables read from VariabiliText.xml; only their IDs are used, to fill the header and
    ''' record format lists.
    ''' </summary>
    Private Property listaVariabiliTesto As New List(Of VariabileText)
    ''' <summary>
    ''' Set by the palette drag and cleared by the variable drag, so each DragEnter handler accepts
    ''' only drops that started from its own source list.
    ''' </summary>
    Private Property selScheduler As ListViewItem
    ''' <summary>
    ''' Set by the variable drag and cleared by the palette drag; varInserite_DragDrop reads the
    ''' dropped variable from here, not from the drag data.
    ''' </summary>
    Private Property selVariable As ListViewItem

    ''' <summary>
    ''' Fills captions from resource keys; besides the initial load, it can be called again, since
    ''' the TimeUnit items are cleared before being added.
    ''' </summary>
    Public Sub SetLanguage()
        btnWizard.Text = GetResource("470")
        Label1.Text = GetResource("471")
        btnSave.Text = GetResource("472")
        Label2.Text = GetResource("473")
        Label3.Text = GetResource("474")
        grFile.Text = GetResource("475")
        grTrigger.Text = GetResource("476")
        grRecordFormat0.Text = GetResource("477")
        grRecordFormat.Text = GetResource("477")
        grAction.Text = GetResource("478")
        Label4.Text = GetResource("479")
        RadGroupBox1.Text = GetResource("480")
        btnHour.Text = GetResource("481")
        btnDay.Text = GetResource("482")
        btnMonth.Text = GetResource("483")
        btnYear.Text = GetResource("484")
        checkTime.Text = GetResource("485")
        checkTrigger.Text = GetResource("486")
        Label6.Text = GetResource("487")
        Label7.Text = GetResource("488")
        checkTrigRes.Text = GetResource("489")
        RadLabel1.Text = GetResource("490")
        RadLabel2.Text = GetResource("491")
        Text_btn.Text = GetResource("492")
        txtRegSet.Text = GetResource("493")
        txtMaskSet.Text = GetResource("494")
        btnMask.Text = GetResource("494")
        Variables_btn.Text = GetResource("495")


        ' The item order defines the TimeType codes saved by SaveScheduler and restored by
        ' UpdateFirm: index 0 uses key 484 (the btnYear caption), 1 is 483, 2 is 482, 3 is 481,
        ' and 4 and 5 are 497 and 498.
        TimeUnit.Items.Clear()
        TimeUnit.Items.Add(GetResource("484"))
        TimeUnit.Items.Add(GetResource("483"))
        TimeUnit.Items.Add(GetResource("482"))
        TimeUnit.Items.Add(GetResource("481"))
        TimeUnit.Items.Add(GetResource("497"))
        TimeUnit.Items.Add(GetResource("498"))
    End Sub

    ''' <summary>
    ''' LoadVariabili and LoadScheduler add list columns, so this sequence runs once; the later
    ''' reload handlers refill items without touching columns.
    ''' </summary>
    Private Sub frmScheduler_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any other language value leaves the designer text of btn_today unchanged.
        If language = "italian" Then
            btn_today.Text = "Imposta data odierna"
        ElseIf language = "english" Then
            btn_today.Text = "Set From @ Today"
        End If
        SetLanguage()
        LoadVariabili()
        LoadTesti()
        LoadScheduler()
        ' The editor panel stays hidden and the form narrow until a schedule is selected, which
        ' widens it to 1220.
        grPage.Visible = False
        Me.Width = 480
        DateFrom.DateTimePickerElement.Value = Date.Now
        DateFrom.DateTimePickerElement.Calendar.FocusedDate = Date.Now
        DateFrom.DateTimePickerElement.Calendar.SelectedDate = Date.Now
        Dim giorno As String
        ' en-US shows weekday, month number, day and year; every other culture shows the Italian
        ' weekday, day, month name and year.
        If CultureInfo.CurrentCulture.ToString = "en-US" Then
            giorno = DateFrom.DateTimePickerElement.Calendar.SelectedDate.ToString("dddd MM dd yyyy", CultureInfo.CreateSpecificCulture("en-US"))
        Else
            giorno = DateFrom.DateTimePickerElement.Calendar.SelectedDate.ToString("dddd dd MMMM yyyy", CultureInfo.CreateSpecificCulture("it-IT"))
        End If
        DateFrom.DateTimePickerElement.Text = giorno
        DateFrom.Text = giorno

        ' DateTo starts with the same text as DateFrom; a selected schedule later replaces both.
        DateTo.DateTimePickerElement.Text = giorno
        DateTo.Text = giorno

        ' The handlers are instance methods of this one Validazione object, which the delegates
        ' keep reachable for as long as txtDirectory exists.
        Dim vali As New Validazione
        AddHandler txtDirectory.KeyPress, AddressOf vali.tb_KeyPress
        AddHandler txtDirectory.Validating, AddressOf vali.tb_Validating

    End Sub

    ''' <summary>
    ''' Builds the choices for both format lists from the text variable IDs; it runs at load and
    ''' again after the text editor closes, each time replacing the two data sources.
    ''' </summary>
    Private Sub LoadTesti()
        Dim reader As StreamReader
        Dim serializer As XmlSerializer
        serializer = New XmlSerializer(GetType(List(Of VariabileText)))
        reader = New StreamReader(My.Settings.DirectoryXml & "VariabiliText.xml")
        listaVariabiliTesto = serializer.Deserialize(reader)
        reader.Close()

        Dim stringhe As New Dictionary(Of String, String)

        For Each v As VariabileText In listaVariabiliTesto
            ' Key and value are both "*" plus the ID padded to three digits, so ID 7 becomes
            ' "*007"; Dictionary.Add throws on a repeated ID.
            stringhe.Add("*" & v.ID.ToString("000"), "*" & v.ID.ToString("000"))
        Next
        ' Bound as a list: under Mono a BindingSource over an empty dictionary throws.
        txtFormatHeader.DataSource = New BindingSource(stringhe.ToList(), Nothing)
        txtFormatHeader.DisplayMember = "Value"
        txtFormatHeader.ValueMember = "Key"
        txtFormatRecord.DataSource = New BindingSource(stringhe.ToList(), Nothing)
        txtFormatRecord.DisplayMember = "Value"
        txtFormatRecord.ValueMember = "Key"

    End Sub

    ''' <summary>
    ''' Reads the variables and fills varTotali with one row per variable: padded ID, label and
    ''' register.
    ''' </summary>
    Private Sub LoadVariabili()
        Dim reader As StreamReader
        Dim serializer As XmlSerializer
        serializer = New XmlSerializer(GetType(List(Of Variabile)))
        reader = New StreamReader(My.Settings.DirectoryXml & "Variabili.xml")
        listaVariabiliEsistenti = serializer.Deserialize(reader)
        reader.Close()

        varTotali.Columns.Add("ID")
        varTotali.Columns.Add("Name")
        varTotali.Columns.Add("Reg Used")
        varTotali.View = View.Details
        For Each varElem As Variabile In listaVariabiliEsistenti
            Dim variab(2) As String
            ' D3 pads to at least three digits: ID 5 gives "#005", while ID 1234 gives "#1234".
            variab(0) = $"#{varElem.ID:D3}"
            variab(1) = varElem.Label
            variab(2) = varElem.Register

            Dim scheduler_varTotali As New ListViewItem(variab)
            ' The integer ID in Tag is what varInserite_DragDrop copies into the added row, and
            ' from there into ListVariabili on save.
            scheduler_varTotali.Tag = varElem.ID
            varTotali.Items.Add(scheduler_varTotali)
        Next

        ' The column names ID and Name are the keys used by every litem("ID") and litem("Name")
        ' assignment in this form.
        varInserite.Columns.Add("ID")
        varInserite.Columns("ID").Width = 50
        varInserite.Columns.Add("Name")
        varInserite.Columns("Name").Width = 100
        varInserite.ViewType = ListViewType.DetailsView


    End Sub

    ''' <summary>
    ''' Builds the drag palette and the schedule list; each palette entry's Tag is the function code
    ''' that becomes TipoFunzione and drives the panel choice in UpdateFirm.
    ''' </summary>
    Private Sub LoadScheduler()

        Dim imglist As New System.Windows.Forms.ImageList()
        imglist.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        RadListView1.LargeImageList = imglist
        RadListView1.LargeImageList.ImageSize = New Size(25, 25)

        ' The drag handler is attached here rather than with Handles, and selScheduler is set from
        ' the palette's selected item when a drag starts.
        AddHandler RadListView1.ItemDrag, AddressOf listView1_ItemDrag
        RadListView1.AllowDrop = True

        Dim myitem As ListViewItem

        ' Code 138 is CSV Standard, the only type whose variables are size-checked in UpdateFirm.
        myitem = New ListViewItem
        myitem.Text = "CSV Standard"
        myitem.Tag = 138
        myitem.ImageKey = 138
        Dim myImg As System.Drawing.Image
        myImg = LoadImage(My.Settings.Directory & "Images\icons\Csvicon.png")
        ' The integer key is converted to the text "138", matching the ImageKey set above, so the
        ' item finds its icon.
        imglist.Images.Add(138, myImg)
        RadListView1.Items.Add(myitem)

        myitem = New ListViewItem
        myitem.Text = "CSV Header"
        myitem.Tag = 144
        myitem.ImageKey = 144
        myImg = LoadImage(My.Settings.Directory & "Images\icons\Csvicon.png")
        imglist.Images.Add(144, myImg)
        RadListView1.Items.Add(myitem)

        myitem = New ListViewItem
        myitem.Text = "EMail"
        myitem.Tag = 143
        myitem.ImageKey = 143
        myImg = LoadImage(My.Settings.Directory & "Images\icons\email_go.png")
        imglist.Images.Add(143, myImg)
        RadListView1.Items.Add(myitem)

        myitem = New ListViewItem
        ' The fourth entry, code 145, uses resource 496, which is also the form title set at the
        ' end of this method.
        myitem.Text = GetResource("496")
        myitem.Tag = 145
        myitem.ImageKey = 145
        myImg = LoadImage(My.Settings.Directory & "Images\icons\date.png")
        imglist.Images.Add(145, myImg)
        RadListView1.Items.Add(myitem)

        Dim reader As StreamReader
        Dim serializer As XmlSerializer
        serializer = New XmlSerializer(GetType(List(Of Scheduler)))
        reader = New StreamReader(My.Settings.DirectoryXml & "Scheduler.xml")
        listaScheduler = serializer.Deserialize(reader)
        reader.Close()

        ' Keeps the selection from moving to each row added below.
        RadListViewLogger.SelectLastAddedItem = False

        RadListViewLogger.Columns.Add("Id")
        RadListViewLogger.Columns("Id").Width = 50
        RadListViewLogger.Columns.Add("Title")
        RadListViewLogger.Columns("Title").Width = 100
        RadListViewLogger.ViewType = ListViewType.DetailsView
        ' Rows are added in list order, which is what lets a row index double as a list index.
        For Each elemento As Scheduler In listaScheduler

            Dim dataItem As New ListViewDataItem()
            RadListViewLogger.Items.Add(dataItem)

            dataItem("Id") = elemento.ID
            dataItem("Title") = elemento.Label

        Next
        Text = GetResource("496")
    End Sub

    ''' <summary>
    ''' Copies every editor control into the schedule at the selected row, changing that object in
    ''' place; nothing reaches the file until the form closes. A row must be selected, because its
    ''' index is used directly on listaScheduler.
    ''' </summary>
    Private Sub SaveScheduler(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim indexLogger = RadListViewLogger.SelectedIndex
        Dim currentScheduler As Scheduler = listaScheduler(indexLogger)
        currentScheduler.Label = txtTitolo.Text

        ' ListVariabili is rebuilt from the Tag of each added row, in row order and with any
        ' repeats kept.
        Dim listaVarInserite As List(Of ListViewDataItem) = varInserite.Items.ToList()
        Dim tagList As New List(Of Integer)
        For Each elem As ListViewDataItem In listaVarInserite
            tagList.Add(elem.Tag)
        Next
        currentScheduler.ListVariabili = tagList

        ' Only the date part is kept; the times come from the separate time fields.
        currentScheduler.DataInizio = DateFrom.Value.Date
        currentScheduler.DataFine = DateTo.Value.Date
        currentScheduler.OraInizio = timeFrom.Text
        currentScheduler.OraFine = timeTo.Text
        ' The culture is stored so that UpdateFirm knows how to parse these dates when the
        ' schedule is loaded again.
        currentScheduler.Cultura = CultureInfo.CurrentCulture.ToString()
        currentScheduler.Directory = txtDirectory.Text

        ' The first checked button wins, giving hour 3, day 2, month 1, year 0; if none is
        ' checked, DurataFile keeps its earlier value.
        Select Case True
            Case btnHour.IsChecked
                currentScheduler.DurataFile = 3
            Case btnDay.IsChecked
                currentScheduler.DurataFile = 2
            Case btnMonth.IsChecked
                currentScheduler.DurataFile = 1
            Case btnYear.IsChecked
                currentScheduler.DurataFile = 0
        End Select

        If checkTime.Checked Then
            currentScheduler.Time = 1
        Else
            currentScheduler.Time = 0
        End If

        If checkTrigger.Checked Then
            currentScheduler.Trigger = 1
        Else
            currentScheduler.Trigger = 0
        End If
        ' An empty field is stored as 0; otherwise the text is assigned as typed.
        currentScheduler.TimeNum = If(txtTime.Text = "", 0, txtTime.Text)
        ' The index follows the TimeUnit order set in SetLanguage, and is -1 when no unit is
        ' selected.
        currentScheduler.TimeType = TimeUnit.SelectedIndex

        currentScheduler.TrigReg = If(txtReg.Text = "", 0, txtReg.Text)
        currentScheduler.TrigBit = If(txtBit.Text = "", 0, txtBit.Text)
        If checkTrigRes.Checked Then
            currentScheduler.TrigReset = 1
        Else
            currentScheduler.TrigReset = 0
        End If


        If check01.Checked Then
            currentScheduler.TrigLatchUp = 1
        Else
            currentScheduler.TrigLatchUp = 0
        End If

        If check10.Checked Then
            currentScheduler.TrigLatchDown = 1
        Else
            currentScheduler.TrigLatchDown = 0
        End If

        currentScheduler.ActionMask = If(txtActionMask.Text = "", 0, txtActionMask.Text)
        currentScheduler.ActionReg = If(txtActionReg.Text = "", 0, txtActionReg.Text)

        currentScheduler.FormatHeader = txtFormatHeader.Text
        currentScheduler.FormatRecord = txtFormatRecord.Text

        ' Packs the flags into one value: Time is 128, TrigReset 16, Trigger 8, TrigLatchDown 4
        ' and TrigLatchUp 2. With Time, Trigger and TrigLatchUp set the result is 128+8+2 = 138;
        ' with Trigger, TrigReset and TrigLatchDown it is 8+16+4 = 28.
        currentScheduler.TriggerTotale = currentScheduler.Time * 128 + currentScheduler.Trigger * 8 + currentScheduler.TrigLatchDown * 4 + currentScheduler.TrigLatchUp * 2 + currentScheduler.TrigReset * 16

        ' The rows are rebuilt so an edited title shows, then the same index is selected again,
        ' because clearing the rows dropped the selection.
        RadListViewLogger.Items.Clear()
        For Each elemento As Scheduler In listaScheduler

            Dim dataItem As New ListViewDataItem()
            RadListViewLogger.Items.Add(dataItem)

            dataItem("Id") = elemento.ID
            dataItem("Title") = elemento.Label

        Next
        RadListViewLogger.SelectedItem = RadListViewLogger.Items(indexLogger)
    End Sub

    ''' <summary>
    ''' SelectedIndex is -1 while the rows are cleared or nothing is selected, and then nothing is
    ''' loaded.
    ''' </summary>
    Private Sub RadListViewLogger_SelectedItemChanged(sender As Object, e As EventArgs) Handles RadListViewLogger.SelectedItemChanged

        If RadListViewLogger.SelectedIndex > -1 Then
            grPage.Visible = True
            Me.Width = 1220
            Dim currentSched As Scheduler = listaScheduler(RadListViewLogger.SelectedIndex)
            UpdateFirm(currentSched)
        End If

    End Sub

    ''' <summary>
    ''' Loads a schedule into the editor and, for CSV Standard, checks its variables against the
    ''' firmware limits. It also rewrites the schedule's dates and Cultura, so the object changes
    ''' even if it is never saved.
    ''' </summary>
    Private Sub UpdateFirm(currentSched As Scheduler)
        Dim counter As Integer = 0
        Dim bitCount As Integer = 0
        Dim maxSampleBytes As UShort = 0
        Dim maxTotBytes As UShort = 0
        Dim firmType As String = ""

        Dim xmlDoc = New Xml.XmlDocument
        ' With no resolver, external resources referenced by controller.xml are not fetched.
        xmlDoc.XmlResolver = Nothing
        Dim fileName As String = My.Settings.DirectoryXml & "controller.xml"
        xmlDoc.Load(fileName)
        Dim xmlnode As Xml.XmlNodeList
        xmlnode = xmlDoc.SelectNodes("device/Firmware")
        ' If several Firmware nodes exist, the last value wins; with none, firmType stays empty
        ' and the size check further down is skipped.
        For Each node As Xml.XmlElement In xmlnode
            firmType = node.GetAttribute("value")
        Next

        ' 138 shows the record format, 144 and 146 the header format, 143 only the trigger, and
        ' 145 the trigger plus the action; any other code leaves the panels as they were.
        Select Case currentSched.TipoFunzione
            Case 138
                grTrigger.Visible = True
                grFile.Visible = True
                grRecordFormat.Visible = True
                grRecordFormat0.Visible = False
                grAction.Visible = False
            Case 144, 146
                grTrigger.Visible = True
                grFile.Visible = True
                grRecordFormat.Visible = False
                grRecordFormat0.Visible = True
                grAction.Visible = False
            Case 143
                grTrigger.Visible = True
                grFile.Visible = False
                grRecordFormat.Visible = False
                grRecordFormat0.Visible = False
                grAction.Visible = False
            Case 145
                grTrigger.Visible = True
                grFile.Visible = False
                grRecordFormat.Visible = False
                grRecordFormat0.Visible = False
                grAction.Visible = True
        End Select
        txtTitolo.Text = currentSched.Label

        ' Dates are parsed with the culture stored when the scheduler was saved. They are written
        ' back to the object in the current format, and Cultura is set to match after the Select.
        Dim loadCultura As String = CultureInfo.CurrentCulture.ToString()
        Select Case currentSched.Cultura
            ' en-US reads month before day and it-IT reads day before month, so the same digits
            ' name different dates; this is why the stored culture picks the parser.
            Case "en-US"
                If loadCultura <> "en-US" Then
                    DateFrom.Text = DateTime.Parse(currentSched.DataInizio, New CultureInfo("en-US", False)).ToString()
                    DateTo.Text = DateTime.Parse(currentSched.DataFine, New CultureInfo("en-US", False)).ToString()

                    currentSched.DataInizio = DateTime.Parse(currentSched.DataInizio, New CultureInfo("en-US", False))
                    currentSched.DataFine = DateTime.Parse(currentSched.DataFine, New CultureInfo("en-US", False))
                End If
                If loadCultura = "en-US" Then
                    DateFrom.Text = DateTime.Parse(currentSched.DataInizio, New CultureInfo("en-US", False)).ToString()
                    DateTo.Text = DateTime.Parse(currentSched.DataFine, New CultureInfo("en-US", False)).ToString()

                    currentSched.DataInizio = DateTime.Parse(currentSched.DataInizio, New CultureInfo("en-US", False))
                    currentSched.DataFine = DateTime.Parse(currentSched.DataFine, New CultureInfo("en-US", False))
                End If
            Case Else
                If loadCultura <> "en-US" Then
                    ' If a date does not parse as it-IT, it is left as it is and the fields show
                    ' it as read with the current culture.
                    Try
                        DateFrom.Text = DateTime.Parse(currentSched.DataInizio, New CultureInfo("it-IT", False)).ToString()
                        DateTo.Text = DateTime.Parse(currentSched.DataFine, New CultureInfo("it-IT", False)).ToString()

                        currentSched.DataInizio = DateTime.Parse(currentSched.DataInizio, New CultureInfo("it-IT", False))
                        currentSched.DataFine = DateTime.Parse(currentSched.DataFine, New CultureInfo("it-IT", False))
                    Catch ex As Exception
                        DateFrom.Value = Convert.ToDateTime(currentSched.DataInizio)
                        DateTo.Value = Convert.ToDateTime(currentSched.DataFine)
                    End Try
                Else

                    If loadCultura = "en-US" Then
                        DateFrom.Text = DateTime.Parse(currentSched.DataInizio, New CultureInfo("en-US", False)).ToString()
                        DateTo.Text = DateTime.Parse(currentSched.DataFine, New CultureInfo("en-US", False)).ToString()

                        currentSched.DataInizio = DateTime.Parse(currentSched.DataInizio, New CultureInfo("en-US", False))
                        currentSched.DataFine = DateTime.Parse(currentSched.DataFine, New CultureInfo("en-US", False))
                    Else
                        DateFrom.Text = currentSched.DataInizio
                        DateTo.Text = currentSched.DataFine
                    End If
                End If
        End Select
        currentSched.Cultura = loadCultura

        ' If the start date is after the end date, a warning is shown. The controls below are
        ' still loaded with this scheduler's values.
        Dim dataVerifica1 As Date = Convert.ToDateTime(currentSched.DataInizio)
        Dim dataVerifica2 As Date = Convert.ToDateTime(currentSched.DataFine)
        If Date.Compare(dataVerifica1, dataVerifica2) > 0 Then
            MsgBox(GetResource("860"), MsgBoxStyle.Critical)
        End If
        timeFrom.Text = currentSched.OraInizio
        timeTo.Text = currentSched.OraFine

        ' All four are cleared first, so a DurataFile outside 0 to 3 leaves none checked.
        btnHour.IsChecked = False
        btnDay.IsChecked = False
        btnMonth.IsChecked = False
        btnYear.IsChecked = False

        Select Case currentSched.DurataFile
            Case 3
                btnHour.IsChecked = True
            Case 2
                btnDay.IsChecked = True
            Case 1
                btnMonth.IsChecked = True
            Case 0
                btnYear.IsChecked = True
        End Select

        ' The panels follow the stored flags here, and the CheckStateChanged handlers keep them in
        ' step when the user clicks.
        If currentSched.Time = 1 Then
            checkTime.Checked = True
            Panel2.Visible = True
        Else
            checkTime.Checked = False

            Panel2.Visible = False

        End If

        If currentSched.Trigger = 1 Then
            checkTrigger.Checked = True
            Panel3.Visible = True

        Else
            checkTrigger.Checked = False
            Panel3.Visible = False


        End If
        txtTime.Text = currentSched.TimeNum

        TimeUnit.SelectedIndex = currentSched.TimeType


        txtReg.Text = currentSched.TrigReg
        txtBit.Text = currentSched.TrigBit
        If currentSched.TrigReset = 1 Then
            checkTrigRes.Checked = True
        Else
            checkTrigRes.Checked = False
        End If


        If currentSched.TrigLatchUp = 1 Then
            check01.Checked = True
        Else
            check01.Checked = False
        End If

        If currentSched.TrigLatchDown = 1 Then
            check10.Checked = True
        Else
            check10.Checked = False
        End If
        ' In Visual Basic, Nothing compares equal to "", so a missing directory also gets the
        ' default.
        If currentSched.Directory <> "" Then
            txtDirectory.Text = currentSched.Directory
        Else
            txtDirectory.Text = "\DIR0\"
        End If
        txtActionMask.Text = currentSched.ActionMask
        txtActionReg.Text = currentSched.ActionReg

        txtFormatHeader.Text = currentSched.FormatHeader
        txtFormatRecord.Text = currentSched.FormatRecord

        ' Turns stored IDs back into variables in ListVariabili order; an ID no longer in
        ' Variabili.xml is dropped, and a repeated ID appears once per repeat.
        Dim listOk As New List(Of Variabile)
        For Each num As Integer In currentSched.ListVariabili

            For Each v As Variabile In listaVariabiliEsistenti
                If v.ID = num Then
                    listOk.Add(v)
                End If
            Next

        Next

        varInserite.Items.Clear()

        If Not listOk Is Nothing Then
            For Each varOk As Variabile In listOk
                Dim litem As ListViewDataItem = New ListViewDataItem()
                varInserite.Items.Add(litem)
                litem.Tag = varOk.ID
                litem("ID") = $"#{varOk.ID:D3}"
                litem("Name") = varOk.Label

                ' For CSV Standard, counter adds up the CSV header text and bitCount the record
                ' width per variable: Date 11, Time 9, either string type 1, anything else
                ' FormatDecimal + FormatDigits + 2.
                If currentSched.TipoFunzione = 138 Then
                    counter = counter + varOk.CSVHeader.Length
                    Select Case varOk.Type
                        Case "Date"
                            bitCount = bitCount + 11
                        Case "Time"
                            bitCount = bitCount + 9
                        Case "String(RAM)", "String(EPROM)"
                            bitCount = bitCount + 1
                        Case Else
                            bitCount = bitCount + varOk.FormatDecimal + varOk.FormatDigits + 2
                    End Select
                End If
            Next

            ' One separator per variable is added to the header, and one is taken off the record.
            ' For a numeric variable with header "Temp", 1 decimal and 3 digits, plus a Date
            ' variable with header "Date": counter = 4 + 4 + 2 = 10, bitCount = 6 + 11 - 1 = 16.
            If currentSched.TipoFunzione = 138 Then
                counter = counter + listOk.Count
                bitCount = bitCount - 1

                ' Firmware 9BA8 allows 1024 for both totals, 9BB4 and 9BB5 allow 1024 for the
                ' header and 1350 for the record, and any other firmware value is not checked.
                If firmType = "9BA8" Then
                    maxSampleBytes = 1024
                    maxTotBytes = 1024
                    If counter > maxSampleBytes Then
                        ' The message uses three resource lines, with the computed total and the
                        ' limit on separate lines; Exit Sub means a too-long header hides the
                        ' record-size result.
                        MsgBox(GetResource("863") & Chr(13) & Chr(10) & GetResource("864") & counter & Chr(13) & Chr(10) & GetResource("865") & maxSampleBytes, MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                    If bitCount > maxTotBytes Then
                        MsgBox(GetResource("866") & Chr(13) & Chr(10) & GetResource("867") & bitCount & Chr(13) & Chr(10) & GetResource("868") & maxTotBytes, MsgBoxStyle.Critical)
                        Exit Sub
                    End If

                ElseIf firmType = "9BB4" Or firmType = "9BB5" Then
                    maxSampleBytes = 1024
                    maxTotBytes = 1350
                    If counter > maxSampleBytes Then
                        MsgBox(GetResource("863") & Chr(13) & Chr(10) & GetResource("864") & counter & Chr(13) & Chr(10) & GetResource("865") & maxSampleBytes, MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                    If bitCount > maxTotBytes Then
                        MsgBox(GetResource("866") & Chr(13) & Chr(10) & GetResource("867") & bitCount & Chr(13) & Chr(10) & GetResource("868") & maxTotBytes, MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' Closing writes the whole in-memory list, including added and deleted schedules and anything
    ''' saved with btnSave; control edits not yet saved are lost.
    ''' </summary>
    Private Sub frmScheduler_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ToXMLScheduler()
    End Sub

    ''' <summary>
    ''' The StreamWriter replaces the previous contents of Scheduler.xml with the serialized list.
    ''' </summary>
    Private Sub ToXMLScheduler()
        Dim writer As StreamWriter
        Dim serializer As XmlSerializer
        ' Create a new XmlSerializer instance for the scheduler list
        serializer = New XmlSerializer(GetType(List(Of Scheduler)))
        ' Create the TextWriter for the serializer
        writer = New StreamWriter(My.Settings.DirectoryXml & "Scheduler.xml")

        ' Serialize the New XML data And close the TextWriter
        serializer.Serialize(writer, listaScheduler)
        writer.Close()
    End Sub

    ''' <summary>
    ''' Needs an item selected in the palette, because SelectedItems(0) is read when the drag
    ''' starts.
    ''' </summary>
    Private Sub listView1_ItemDrag(sender As Object, e As ItemDragEventArgs)
        ' Selezione del ListViewItem che é First il trascinamento 
        selScheduler = CType(sender, ListView).SelectedItems(0)
        selVariable = Nothing
        ' Comando che consente il trascinamento tramite una "DragDropEffects"
        CType(sender, ListView).DoDragDrop(e.Item, DragDropEffects.Copy)
    End Sub

    Private Sub RadListViewLogger_DragEnter(sender As Object, e As DragEventArgs) Handles RadListViewLogger.DragEnter
        ' The drag must carry a WinForms ListViewItem and must have started from the palette,
        ' since only then is selScheduler set.
        If e.Data.GetDataPresent(GetType(System.Windows.Forms.ListViewItem)) And Not IsNothing(selScheduler) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Creates a schedule from the dragged palette entry, appends it to both the list and the rows,
    ''' selects it and loads it into the editor.
    ''' </summary>
    Private Sub RadListViewLogger_DragDrop(sender As Object, e As DragEventArgs) Handles RadListViewLogger.DragDrop
        Dim nuovoScheduler = New Scheduler()
        ' Count + 1 is the next free ID because deletion renumbers the remaining schedules 1 to n:
        ' with IDs 1, 2 and 3, the new one gets 4.
        nuovoScheduler.ID = listaScheduler.Count + 1
        nuovoScheduler.TipoFunzione = CInt(selScheduler.Tag)
        nuovoScheduler.Label = selScheduler.Text
        ' New schedules start now, end on a fixed far-off date, and cover a whole day, from
        ' 00:00:00 to 23:59:59.
        nuovoScheduler.DataInizio = Date.Now
        nuovoScheduler.DataFine = New Date(2099, 12, 31)
        nuovoScheduler.OraInizio = New Date(Now.Year, Now.Month, Now.Day, 0, 0, 0)
        nuovoScheduler.OraFine = New Date(Now.Year, Now.Month, Now.Day, 23, 59, 59)
        listaScheduler.Add(nuovoScheduler)

        Dim dataItem As New ListViewDataItem()
        RadListViewLogger.Items.Add(dataItem)

        dataItem("Id") = nuovoScheduler.ID
        dataItem("Title") = nuovoScheduler.Label

        RadListViewLogger.SelectedItem = dataItem

        ' Called directly so the new schedule's panels and fields are filled at once.
        UpdateFirm(nuovoScheduler)
    End Sub

    Private Sub varTotali_ItemDrag_1(sender As Object, e As ItemDragEventArgs) Handles varTotali.ItemDrag
        ' Selezione del ListViewItem che é First il trascinamento 
        selVariable = CType(sender, ListView).SelectedItems(0)
        selScheduler = Nothing
        ' Comando che consente il trascinamento tramite una "DragDropEffects"
        CType(sender, ListView).DoDragDrop(e.Item, DragDropEffects.Copy)
    End Sub

    Private Sub varInserite_DragEnter(sender As Object, e As DragEventArgs) Handles varInserite.DragEnter
        ' Accepts only drags that started from varTotali, since that handler sets selVariable and
        ' clears selScheduler.
        If e.Data.GetDataPresent(GetType(System.Windows.Forms.ListViewItem)) And Not IsNothing(selVariable) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Adds a row to varInserite carrying the dragged variable's ID in Tag and its name from the
    ''' second column; the same variable can be dropped more than once, and each drop becomes one
    ''' entry in ListVariabili on save.
    ''' </summary>
    Private Sub varInserite_DragDrop(sender As Object, e As DragEventArgs) Handles varInserite.DragDrop

        Dim nuovaVariabile = New Variabile()

        nuovaVariabile.ID = CInt(selVariable.Tag)
        nuovaVariabile.Label = selVariable.SubItems(1).Text

        Dim litem As ListViewDataItem = New ListViewDataItem()
        varInserite.Items.Add(litem)
        litem.Tag = nuovaVariabile.ID
        litem("ID") = $"#{nuovaVariabile.ID:D3}"
        litem("Name") = nuovaVariabile.Label

    End Sub

    Private Sub checkTime_CheckStateChanged(sender As Object, e As EventArgs) Handles checkTime.CheckStateChanged
        If checkTime.Checked Then
            Panel2.Visible = True
        Else
            Panel2.Visible = False
        End If
    End Sub

    Private Sub checkTrigger_CheckStateChanged(sender As Object, e As EventArgs) Handles checkTrigger.CheckStateChanged
        If checkTrigger.Checked Then
            Panel3.Visible = True
        Else
            Panel3.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the mask editor modally with the action mask text box and the type "uInt";
    ''' SaveScheduler later reads whatever text that box holds.
    ''' </summary>
    Private Sub btnMask_Click(sender As Object, e As EventArgs) Handles btnMask.Click
        Dim destinazione As String = Replace(CStr(sender.name), "_btn", "_value")
        Dim provenienza As String = txtActionMask.Text
        Dim mask As String = "uInt"
        Dim frmMask As New frmSetMask(txtActionMask, mask)
        frmMask.ShowDialog()
    End Sub


    ''' <summary>
    ''' SelectedIndex is -1 when no added variable is selected, and then nothing is removed.
    ''' </summary>
    Private Sub RadButton_deleteVar_Click(sender As Object, e As EventArgs) Handles RadButton_deleteVar.Click
        Dim x As Integer = -1
        x = varInserite.SelectedIndex
        If x <> -1 Then
            varInserite.Items.RemoveAt(x)
        End If
    End Sub


    ''' <summary>
    ''' Removes the row and the schedule at the same index so the two stay aligned, then renumbers
    ''' and hides the editor.
    ''' </summary>
    Private Sub btnDeleteLogger_Click(sender As Object, e As EventArgs) Handles btnDeleteLogger.Click

        Dim y As Integer = -1
        y = RadListViewLogger.SelectedIndex
        If y <> -1 Then
            RadListViewLogger.Items.RemoveAt(y)
            listaScheduler.RemoveAt(y)

            updateRadListViewLogger()
            grPage.Visible = False
            Me.Width = 480
        End If
    End Sub

    ''' <summary>
    ''' Renumbers the schedules 1 to n in list order, changing the objects themselves: deleting ID 2
    ''' from 1, 2, 3 leaves IDs 1 and 2.
    ''' </summary>
    Private Sub updateRadListViewLogger()
        Dim currentSched As New Scheduler
        RadListViewLogger.Items.Clear()
        For i As Integer = 0 To listaScheduler.Count - 1
            currentSched = listaScheduler(i)
            currentSched.ID = (i + 1)

            Dim dataItem As New ListViewDataItem()
            RadListViewLogger.Items.Add(dataItem)

            dataItem("Id") = currentSched.ID
            dataItem("Title") = currentSched.Label

        Next
    End Sub


    ''' <summary>
    ''' After the variable editor closes, varTotali is refilled from the file, and the added rows
    ''' are matched again by ID, so deleted variables drop out and renamed ones show their new
    ''' label.
    ''' </summary>
    Private Sub Variables_btn_Click(sender As Object, e As EventArgs) Handles Variables_btn.Click
        Dim variabileForm As New frmVariabili

        variabileForm.ShowDialog()

        varTotali.Items.Clear()
        Dim serializer As New XmlSerializer(GetType(List(Of Variabile)))
        Dim reader As New StreamReader(My.Settings.DirectoryXml & "Variabili.xml")
        listaVariabiliEsistenti = serializer.Deserialize(reader)
        reader.Close()
        varTotali.View = View.Details
        For Each schedule As Variabile In listaVariabiliEsistenti
            Dim variab(2) As String
            variab(0) = $"#{schedule.ID:D3}"
            variab(1) = schedule.Label
            variab(2) = schedule.Register

            Dim scheduler_varTotali As New ListViewItem(variab)
            scheduler_varTotali.Tag = schedule.ID
            varTotali.Items.Add(scheduler_varTotali)
        Next

        Dim listOk As New List(Of Variabile)
        For Each numeris As ListViewDataItem In varInserite.Items
            Dim num As Integer = CInt(numeris.Tag)
            For Each v As Variabile In listaVariabiliEsistenti
                If v.ID = num Then
                    listOk.Add(v)
                End If
            Next
        Next

        varInserite.Items.Clear()

        If Not listOk Is Nothing Then
            For Each schedule As Variabile In listOk
                Dim litem As ListViewDataItem = New ListViewDataItem()
                varInserite.Items.Add(litem)
                litem.Tag = schedule.ID
                litem("ID") = $"#{schedule.ID:D3}"
                litem("Name") = schedule.Label
            Next
        End If

    End Sub


    ''' <summary>
    ''' The wizard gets the shared list itself, so schedules it adds appear here once the rows are
    ''' rebuilt; afterwards the last schedule is selected and loaded, whether or not the wizard
    ''' added one.
    ''' </summary>
    Private Sub btnWizard_Click(sender As Object, e As EventArgs) Handles btnWizard.Click
        Dim newScheduler As New frmWizard(listaScheduler)
        newScheduler.ShowDialog()
        RadListViewLogger.Items.Clear()
        For Each elemento As Scheduler In listaScheduler
            Dim dataItem As New ListViewDataItem()
            RadListViewLogger.Items.Add(dataItem)
            dataItem("Id") = elemento.ID
            dataItem("Title") = elemento.Label
        Next
        varTotali.Items.Clear()
        Dim serializer As New XmlSerializer(GetType(List(Of Variabile)))
        Dim reader As New StreamReader(My.Settings.DirectoryXml & "Variabili.xml")
        listaVariabiliEsistenti = serializer.Deserialize(reader)
        reader.Close()
        varTotali.View = View.Details
        For Each schedule As Variabile In listaVariabiliEsistenti
            Dim variab(2) As String
            variab(0) = $"#{schedule.ID:D3}"
            variab(1) = schedule.Label
            variab(2) = schedule.Register

            Dim scheduler_varTotali As New ListViewItem(variab)
            scheduler_varTotali.Tag = schedule.ID
            varTotali.Items.Add(scheduler_varTotali)
        Next
        If listaScheduler.Count <> 0 Then
            Dim ida As Integer = listaScheduler.Count - 1
            RadListViewLogger.SelectedItem = RadListViewLogger.Items(ida)
            UpdateFirm(listaScheduler(ida))
        End If
    End Sub

    ''' <summary>
    ''' Opens the same editor on its third page, index 2, then rebinds the format lists through
    ''' LoadTesti and refreshes the variables as Variables_btn_Click does.
    ''' </summary>
    Private Sub Text_btn_Click(sender As Object, e As EventArgs) Handles Text_btn.Click
        Dim variabileForm As New frmVariabili

        variabileForm.Variables.SelectedPage = variabileForm.Variables.Pages(2)

        variabileForm.ShowDialog()
        LoadTesti()

        varTotali.Items.Clear()
        Dim serializer As New XmlSerializer(GetType(List(Of Variabile)))
        Dim reader As New StreamReader(My.Settings.DirectoryXml & "Variabili.xml")
        listaVariabiliEsistenti = serializer.Deserialize(reader)
        reader.Close()
        varTotali.View = View.Details
        For Each schedule As Variabile In listaVariabiliEsistenti
            Dim variab(2) As String
            variab(0) = $"#{schedule.ID:D3}"
            variab(1) = schedule.Label
            variab(2) = schedule.Register

            Dim scheduler_varTotali As New ListViewItem(variab)
            scheduler_varTotali.Tag = schedule.ID
            varTotali.Items.Add(scheduler_varTotali)
        Next

        Dim listOk As New List(Of Variabile)
        For Each numeris As ListViewDataItem In varInserite.Items
            Dim num As Integer = CInt(numeris.Tag)
            For Each v As Variabile In listaVariabiliEsistenti
                If v.ID = num Then
                    listOk.Add(v)
                End If
            Next
        Next

        varInserite.Items.Clear()

        If Not listOk Is Nothing Then
            For Each schedule As Variabile In listOk
                Dim litem As ListViewDataItem = New ListViewDataItem()
                varInserite.Items.Add(litem)
                litem.Tag = schedule.ID
                litem("ID") = $"#{schedule.ID:D3}"
                litem("Name") = schedule.Label
            Next
        End If

    End Sub

    Private Sub btn_today_Click(sender As Object, e As EventArgs) Handles btn_today.Click
        ' Only the start date changes; the end date and both times keep their values.
        DateFrom.Value = Date.Now
    End Sub

End Class
