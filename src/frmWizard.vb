' Collects the settings of one logger entry in a dialog and turns them into a Scheduler added
' straight to the list the caller passed in. Load fills the captions and choice lists, reads the
' numeric variables and the text variables from their XML files, then selects the first type,
' which shows that type's groups. The variable and text buttons open the variables editor and
' reload the lists from the files afterwards. OK checks the date range, copies every control into
' a new entry, adds it to the shared list and returns OK.
Imports System.Xml.Serialization
Imports System.IO
Imports System.Globalization

''' <summary>
''' Builds one new logger entry and appends it to the list frmScheduler passes in. Nothing is
''' written to Scheduler.xml here: frmScheduler does that when it closes.
''' </summary>
Public Class frmWizard

    ''' <summary>
    ''' The caller's own list, not a copy, so the entry added in btnOk_Click is visible to the
    ''' caller at once.
    ''' </summary>
    Private Property listaScheduler As List(Of Scheduler)
    Private Property listaVariabiliEsistenti As New List(Of Variabile)
    Private Property listaVariabiliTesto As New List(Of VariabileText)
    ' TipoFunzione of each cmbType item, in the order of the palette in frmScheduler.
    Private ReadOnly tipi() As Integer = {138, 144, 143, 145}

    Public Sub New(list As List(Of Scheduler))
        InitializeComponent()
        listaScheduler = list
    End Sub

    Private Sub frmWizard_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = GetResource("470")
        lblType.Text = GetResource("201")
        Label1.Text = GetResource("471")
        Label2.Text = GetResource("473")
        Label3.Text = GetResource("474")
        grFile.Text = GetResource("475")
        grTrigger.Text = GetResource("476")
        grRecordFormat.Text = GetResource("477")
        grRecordFormat0.Text = GetResource("477")
        grAction.Text = GetResource("478")
        Label4.Text = GetResource("479")
        grNewFile.Text = GetResource("480")
        btnHour.Text = GetResource("481")
        btnDay.Text = GetResource("482")
        btnMonth.Text = GetResource("483")
        btnYear.Text = GetResource("484")
        checkTime.Text = GetResource("485")
        checkTrigger.Text = GetResource("486")
        Label6.Text = GetResource("487")
        Label7.Text = GetResource("488")
        checkTrigRes.Text = GetResource("489")
        Label8.Text = GetResource("490")
        Label9.Text = GetResource("491")
        Text_btn.Text = GetResource("492")
        txtRegSet.Text = GetResource("493")
        txtMaskSet.Text = GetResource("494")
        btnMask.Text = GetResource("494")
        Variables_btn.Text = GetResource("495")
        btnOk.Text = GetResource("539")
        btnCancel.Text = GetResource("538")

        ' Same order as frmScheduler.SetLanguage, since TimeType is stored as the index.
        TimeUnit.Items.AddRange({GetResource("484"), GetResource("483"), GetResource("482"), GetResource("481"), GetResource("497"), GetResource("498")})
        TimeUnit.SelectedIndex = 0
        cmbType.Items.AddRange({"CSV Standard", "CSV Header", "EMail", GetResource("496")})

        ' The defaults of a palette drop: from today to 2099-12-31, from 00:00:00 to 23:59:59.
        DateFrom.Value = Date.Today
        DateTo.Value = New Date(2099, 12, 31)
        timeFrom.Value = Date.Today
        timeTo.Value = Date.Today.Add(New TimeSpan(23, 59, 59))

        ' Input checks on the directory box come from Validazione's key and validation handlers.
        Dim vali As New Validazione
        AddHandler txtDirectory.KeyPress, AddressOf vali.tb_KeyPress
        AddHandler txtDirectory.Validating, AddressOf vali.tb_Validating

        LoadVariabili()
        LoadTesti()
        ' Going from no selection to index 0 raises cmbType_SelectedIndexChanged, so the CSV
        ' Standard groups show from the start; the lists it needs are already filled.
        cmbType.SelectedIndex = 0
    End Sub

    Private Sub LoadVariabili()
        ' Checked variables stay checked across a reload; those no longer in the file drop out.
        Dim scelti As List(Of Integer) = VariabiliScelte()
        Dim serializer As New XmlSerializer(GetType(List(Of Variabile)))
        Dim reader As New StreamReader(My.Settings.DirectoryXml & "Variabili.xml")
        listaVariabiliEsistenti = serializer.Deserialize(reader)
        reader.Close()
        lstVariabili.Items.Clear()
        For Each v As Variabile In listaVariabiliEsistenti
            ' Item text is the ID in three digits and the label, e.g. ID 7 with label Temp gives
            ' "#007 Temp"; checked again if its ID was checked before.
            lstVariabili.Items.Add($"#{v.ID:D3} {v.Label}", scelti.Contains(v.ID))
        Next
    End Sub

    Private Function VariabiliScelte() As List(Of Integer)
        Dim ids As New List(Of Integer)
        ' Item positions match listaVariabiliEsistenti because LoadVariabili adds one item per
        ' variable in list order.
        For Each i As Integer In lstVariabili.CheckedIndices
            ids.Add(listaVariabiliEsistenti(i).ID)
        Next
        Return ids
    End Function

    Private Sub LoadTesti()
        Dim serializer As New XmlSerializer(GetType(List(Of VariabileText)))
        Dim reader As New StreamReader(My.Settings.DirectoryXml & "VariabiliText.xml")
        listaVariabiliTesto = serializer.Deserialize(reader)
        reader.Close()
        ' The items of frmScheduler.LoadTesti: "*" plus the ID in three digits, e.g. "*007".
        txtFormatHeader.Items.Clear()
        txtFormatRecord.Items.Clear()
        For Each v As VariabileText In listaVariabiliTesto
            txtFormatHeader.Items.Add("*" & v.ID.ToString("000"))
            txtFormatRecord.Items.Add("*" & v.ID.ToString("000"))
        Next
        ' Both combos are filled in the same loop, so checking one count covers both.
        If txtFormatHeader.Items.Count > 0 Then
            txtFormatHeader.SelectedIndex = 0
            txtFormatRecord.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Shows the groups of the chosen type as frmScheduler.UpdateFirm does.
    ''' </summary>
    Private Sub cmbType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbType.SelectedIndexChanged
        ' The combo index selects the code in tipi, e.g. index 2 (EMail) gives 143, which shows
        ' none of the four groups; 145 shows only grAction.
        Dim tipo As Integer = tipi(cmbType.SelectedIndex)
        grFile.Visible = (tipo = 138 Or tipo = 144 Or tipo = 146)
        grRecordFormat.Visible = (tipo = 138)
        grRecordFormat0.Visible = (tipo = 144 Or tipo = 146)
        grAction.Visible = (tipo = 145)
    End Sub

    Private Sub Variables_btn_Click(sender As Object, e As EventArgs) Handles Variables_btn.Click
        Dim variabileForm As New frmVariabili
        variabileForm.ShowDialog()
        LoadVariabili()
    End Sub

    Private Sub Text_btn_Click(sender As Object, e As EventArgs) Handles Text_btn.Click
        Dim variabileForm As New frmVariabili
        ' Opens the variables editor on its third page; the text items are reloaded once it
        ' closes.
        variabileForm.Variables.SelectedPage = variabileForm.Variables.Pages(2)
        variabileForm.ShowDialog()
        LoadTesti()
    End Sub

    Private Sub btnMask_Click(sender As Object, e As EventArgs) Handles btnMask.Click
        ' txtActionMask is handed to the mask dialog; whatever text it holds afterwards is what
        ' btnOk stores as ActionMask.
        Dim frmMask As New frmSetMask(txtActionMask, "uInt")
        frmMask.ShowDialog()
    End Sub

    ''' <summary>
    ''' Fills the entry by the rules of frmScheduler.SaveScheduler and the palette drop.
    ''' </summary>
    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        ' Only the date parts are compared, so a range starting and ending on the same day is
        ' accepted.
        If Date.Compare(DateFrom.Value.Date, DateTo.Value.Date) > 0 Then
            MsgBox(GetResource("860"), MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim nuovoScheduler As New Scheduler()
        ' The ID follows the current count, e.g. a list of 3 entries gives ID 4.
        nuovoScheduler.ID = listaScheduler.Count + 1
        nuovoScheduler.TipoFunzione = tipi(cmbType.SelectedIndex)
        ' An empty title takes the type's caption, e.g. "CSV Header".
        nuovoScheduler.Label = If(txtTitolo.Text = "", cmbType.Text, txtTitolo.Text)
        ' The date part and the time text, both in the current culture, which is recorded.
        nuovoScheduler.DataInizio = DateFrom.Value.Date
        nuovoScheduler.DataFine = DateTo.Value.Date
        nuovoScheduler.OraInizio = timeFrom.Value.ToLongTimeString()
        nuovoScheduler.OraFine = timeTo.Value.ToLongTimeString()
        nuovoScheduler.Cultura = CultureInfo.CurrentCulture.ToString()
        nuovoScheduler.Directory = txtDirectory.Text

        ' 3 hour, 2 day, 1 month, 0 year.
        Select Case True
            Case btnHour.Checked
                nuovoScheduler.DurataFile = 3
            Case btnDay.Checked
                nuovoScheduler.DurataFile = 2
            Case btnMonth.Checked
                nuovoScheduler.DurataFile = 1
            Case btnYear.Checked
                nuovoScheduler.DurataFile = 0
        End Select

        nuovoScheduler.Time = If(checkTime.Checked, 1, 0)
        nuovoScheduler.Trigger = If(checkTrigger.Checked, 1, 0)
        ' Empty number boxes are stored as 0; any other text is converted to the property's type.
        nuovoScheduler.TimeNum = If(txtTime.Text = "", 0, txtTime.Text)
        nuovoScheduler.TimeType = TimeUnit.SelectedIndex
        nuovoScheduler.TrigReg = If(txtReg.Text = "", 0, txtReg.Text)
        nuovoScheduler.TrigBit = If(txtBit.Text = "", 0, txtBit.Text)
        nuovoScheduler.TrigReset = If(checkTrigRes.Checked, 1, 0)
        nuovoScheduler.TrigLatchUp = If(check01.Checked, 1, 0)
        nuovoScheduler.TrigLatchDown = If(check10.Checked, 1, 0)
        nuovoScheduler.ActionMask = If(txtActionMask.Text = "", 0, txtActionMask.Text)
        nuovoScheduler.ActionReg = If(txtActionReg.Text = "", 0, txtActionReg.Text)
        nuovoScheduler.FormatHeader = txtFormatHeader.Text
        nuovoScheduler.FormatRecord = txtFormatRecord.Text
        ' Stores IDs, not list positions, so the choice survives a change in the order of
        ' Variabili.xml.
        nuovoScheduler.ListVariabili = VariabiliScelte()

        ' Time 128, TrigReset 16, Trigger 8, TrigLatchDown 4, TrigLatchUp 2.
        nuovoScheduler.TriggerTotale = nuovoScheduler.Time * 128 + nuovoScheduler.Trigger * 8 + nuovoScheduler.TrigLatchDown * 4 + nuovoScheduler.TrigLatchUp * 2 + nuovoScheduler.TrigReset * 16

        listaScheduler.Add(nuovoScheduler)
        ' When the form is shown with ShowDialog, setting DialogResult closes it and the caller
        ' receives OK.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
