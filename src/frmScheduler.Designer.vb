<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScheduler
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim RadListDataItem1 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem
        Dim RadListDataItem2 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem
        Dim RadListDataItem3 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem
        Dim RadListDataItem4 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem
        Dim RadListDataItem5 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem
        Dim RadListDataItem6 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScheduler))
        Me.grPage = New Telerik.WinControls.UI.RadGroupBox
        Me.timeTo = New Telerik.WinControls.UI.RadDateTimePicker
        Me.timeFrom = New Telerik.WinControls.UI.RadDateTimePicker
        Me.btnSave = New Telerik.WinControls.UI.RadButton
        Me.grRecordFormat0 = New Telerik.WinControls.UI.RadGroupBox
        Me.Text_btn = New Telerik.WinControls.UI.RadButton
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel
        Me.txtFormatRecord = New Telerik.WinControls.UI.RadDropDownList
        Me.txtFormatHeader = New Telerik.WinControls.UI.RadDropDownList
        Me.grTrigger = New Telerik.WinControls.UI.RadGroupBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.txtReg = New Telerik.WinControls.UI.RadTextBox
        Me.checkTrigRes = New Telerik.WinControls.UI.RadCheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.check10 = New Telerik.WinControls.UI.RadCheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.check01 = New Telerik.WinControls.UI.RadCheckBox
        Me.txtBit = New Telerik.WinControls.UI.RadTextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.checkTrigger = New Telerik.WinControls.UI.RadCheckBox
        Me.checkTime = New Telerik.WinControls.UI.RadCheckBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.txtTime = New Telerik.WinControls.UI.RadTextBox
        Me.TimeUnit = New Telerik.WinControls.UI.RadDropDownList
        Me.grFile = New Telerik.WinControls.UI.RadGroupBox
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox
        Me.btnYear = New Telerik.WinControls.UI.RadRadioButton
        Me.btnDay = New Telerik.WinControls.UI.RadRadioButton
        Me.btnMonth = New Telerik.WinControls.UI.RadRadioButton
        Me.btnHour = New Telerik.WinControls.UI.RadRadioButton
        Me.txtDirectory = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.DateTo = New Telerik.WinControls.UI.RadDateTimePicker
        Me.DateFrom = New Telerik.WinControls.UI.RadDateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtTitolo = New Telerik.WinControls.UI.RadTextBox
        Me.grAction = New Telerik.WinControls.UI.RadGroupBox
        Me.btnMask = New Telerik.WinControls.UI.RadButton
        Me.txtActionMask = New System.Windows.Forms.TextBox
        Me.txtActionReg = New System.Windows.Forms.TextBox
        Me.txtMaskSet = New Telerik.WinControls.UI.RadLabel
        Me.txtRegSet = New Telerik.WinControls.UI.RadLabel
        Me.grRecordFormat = New Telerik.WinControls.UI.RadGroupBox
        Me.Variables_btn = New Telerik.WinControls.UI.RadButton
        Me.RadButton_deleteVar = New Telerik.WinControls.UI.RadButton
        Me.varInserite = New Telerik.WinControls.UI.RadListView
        Me.varTotali = New System.Windows.Forms.ListView
        Me.RadListViewLogger = New Telerik.WinControls.UI.RadListView
        Me.RadListView1 = New System.Windows.Forms.ListView
        Me.btnWizard = New Telerik.WinControls.UI.RadButton
        Me.btnDeleteLogger = New Telerik.WinControls.UI.RadButton
        Me.btn_today = New Telerik.WinControls.UI.RadButton
        CType(Me.grPage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grPage.SuspendLayout()
        CType(Me.timeTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grRecordFormat0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grRecordFormat0.SuspendLayout()
        CType(Me.Text_btn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFormatRecord, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFormatHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grTrigger, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grTrigger.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.txtReg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.checkTrigRes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.check10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.check01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.checkTrigger, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.checkTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.txtTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimeUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grFile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grFile.SuspendLayout()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.btnYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHour, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitolo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grAction, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grAction.SuspendLayout()
        CType(Me.btnMask, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaskSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRegSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grRecordFormat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grRecordFormat.SuspendLayout()
        CType(Me.Variables_btn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton_deleteVar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.varInserite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadListViewLogger, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnWizard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDeleteLogger, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btn_today, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grPage
        '
        Me.grPage.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.grPage.BackColor = System.Drawing.SystemColors.Control
        Me.grPage.Controls.Add(Me.btn_today)
        Me.grPage.Controls.Add(Me.timeTo)
        Me.grPage.Controls.Add(Me.timeFrom)
        Me.grPage.Controls.Add(Me.btnSave)
        Me.grPage.Controls.Add(Me.grRecordFormat0)
        Me.grPage.Controls.Add(Me.grTrigger)
        Me.grPage.Controls.Add(Me.grFile)
        Me.grPage.Controls.Add(Me.Label3)
        Me.grPage.Controls.Add(Me.Label2)
        Me.grPage.Controls.Add(Me.DateTo)
        Me.grPage.Controls.Add(Me.DateFrom)
        Me.grPage.Controls.Add(Me.Label1)
        Me.grPage.Controls.Add(Me.txtTitolo)
        Me.grPage.Controls.Add(Me.grAction)
        Me.grPage.Controls.Add(Me.grRecordFormat)
        Me.grPage.HeaderText = ""
        Me.grPage.Location = New System.Drawing.Point(421, 12)
        Me.grPage.Name = "grPage"
        Me.grPage.Size = New System.Drawing.Size(761, 541)
        Me.grPage.TabIndex = 30
        '
        'timeTo
        '
        Me.timeTo.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.timeTo.Location = New System.Drawing.Point(554, 89)
        Me.timeTo.Name = "timeTo"
        Me.timeTo.ShowUpDown = True
        Me.timeTo.Size = New System.Drawing.Size(80, 20)
        Me.timeTo.TabIndex = 43
        Me.timeTo.TabStop = False
        Me.timeTo.Text = "16:48:46"
        Me.timeTo.Value = New Date(2015, 11, 4, 16, 48, 46, 643)
        '
        'timeFrom
        '
        Me.timeFrom.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.timeFrom.Location = New System.Drawing.Point(248, 89)
        Me.timeFrom.Name = "timeFrom"
        Me.timeFrom.ShowUpDown = True
        Me.timeFrom.Size = New System.Drawing.Size(80, 20)
        Me.timeFrom.TabIndex = 42
        Me.timeFrom.TabStop = False
        Me.timeFrom.Text = "16:48:32"
        Me.timeFrom.Value = New Date(2015, 11, 4, 16, 48, 32, 191)
        '
        'btnSave
        '
        Me.btnSave.BackgroundImage = My.Resources.Resources.add
        Me.btnSave.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.btnSave.Image = My.Resources.Resources.pencil
        Me.btnSave.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnSave.Location = New System.Drawing.Point(575, 30)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 27)
        Me.btnSave.TabIndex = 41
        Me.btnSave.Text = "SAVE"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'grRecordFormat0
        '
        Me.grRecordFormat0.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.grRecordFormat0.Controls.Add(Me.Text_btn)
        Me.grRecordFormat0.Controls.Add(Me.RadLabel2)
        Me.grRecordFormat0.Controls.Add(Me.RadLabel1)
        Me.grRecordFormat0.Controls.Add(Me.txtFormatRecord)
        Me.grRecordFormat0.Controls.Add(Me.txtFormatHeader)
        Me.grRecordFormat0.HeaderText = "Record Format"
        Me.grRecordFormat0.Location = New System.Drawing.Point(262, 132)
        Me.grRecordFormat0.Name = "grRecordFormat0"
        Me.grRecordFormat0.Size = New System.Drawing.Size(250, 161)
        Me.grRecordFormat0.TabIndex = 39
        Me.grRecordFormat0.Text = "Record Format"
        '
        'Text_btn
        '
        Me.Text_btn.Location = New System.Drawing.Point(165, 78)
        Me.Text_btn.Name = "Text_btn"
        Me.Text_btn.Size = New System.Drawing.Size(69, 24)
        Me.Text_btn.TabIndex = 37
        Me.Text_btn.Text = "Text"
        '
        'RadLabel2
        '
        Me.RadLabel2.Location = New System.Drawing.Point(18, 81)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(80, 18)
        Me.RadLabel2.TabIndex = 3
        Me.RadLabel2.Text = "Record Format"
        '
        'RadLabel1
        '
        Me.RadLabel1.Location = New System.Drawing.Point(18, 27)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(81, 18)
        Me.RadLabel1.TabIndex = 2
        Me.RadLabel1.Text = "Header Format"
        '
        'txtFormatRecord
        '
        Me.txtFormatRecord.AllowShowFocusCues = False
        Me.txtFormatRecord.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.txtFormatRecord.Location = New System.Drawing.Point(18, 105)
        Me.txtFormatRecord.Name = "txtFormatRecord"
        Me.txtFormatRecord.Size = New System.Drawing.Size(125, 20)
        Me.txtFormatRecord.TabIndex = 1
        Me.txtFormatRecord.Text = "RecordFormat"
        '
        'txtFormatHeader
        '
        Me.txtFormatHeader.AllowShowFocusCues = False
        Me.txtFormatHeader.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.txtFormatHeader.Location = New System.Drawing.Point(18, 51)
        Me.txtFormatHeader.Name = "txtFormatHeader"
        Me.txtFormatHeader.Size = New System.Drawing.Size(125, 20)
        Me.txtFormatHeader.TabIndex = 0
        Me.txtFormatHeader.Text = "HeaderFormat"
        '
        'grTrigger
        '
        Me.grTrigger.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.grTrigger.Controls.Add(Me.Panel3)
        Me.grTrigger.Controls.Add(Me.Panel1)
        Me.grTrigger.Controls.Add(Me.Panel2)
        Me.grTrigger.HeaderText = "Trigger"
        Me.grTrigger.Location = New System.Drawing.Point(17, 307)
        Me.grTrigger.Name = "grTrigger"
        Me.grTrigger.Size = New System.Drawing.Size(200, 219)
        Me.grTrigger.TabIndex = 37
        Me.grTrigger.Text = "Trigger"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txtReg)
        Me.Panel3.Controls.Add(Me.checkTrigRes)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.check10)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.check01)
        Me.Panel3.Controls.Add(Me.txtBit)
        Me.Panel3.Location = New System.Drawing.Point(11, 106)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(173, 100)
        Me.Panel3.TabIndex = 25
        '
        'txtReg
        '
        Me.txtReg.Location = New System.Drawing.Point(57, 10)
        Me.txtReg.Name = "txtReg"
        Me.txtReg.Size = New System.Drawing.Size(34, 20)
        Me.txtReg.TabIndex = 2
        '
        'checkTrigRes
        '
        Me.checkTrigRes.Location = New System.Drawing.Point(100, 47)
        Me.checkTrigRes.Name = "checkTrigRes"
        Me.checkTrigRes.Size = New System.Drawing.Size(67, 18)
        Me.checkTrigRes.TabIndex = 0
        Me.checkTrigRes.Text = "Trig reset"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 13)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "Registro"
        '
        'check10
        '
        Me.check10.Location = New System.Drawing.Point(16, 71)
        Me.check10.Name = "check10"
        Me.check10.Size = New System.Drawing.Size(55, 18)
        Me.check10.TabIndex = 30
        Me.check10.Text = "1 --> 0"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(97, 14)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(21, 13)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "Bit"
        '
        'check01
        '
        Me.check01.Location = New System.Drawing.Point(16, 47)
        Me.check01.Name = "check01"
        Me.check01.Size = New System.Drawing.Size(55, 18)
        Me.check01.TabIndex = 29
        Me.check01.Text = "0 --> 1"
        '
        'txtBit
        '
        Me.txtBit.Location = New System.Drawing.Point(124, 10)
        Me.txtBit.Name = "txtBit"
        Me.txtBit.Size = New System.Drawing.Size(36, 20)
        Me.txtBit.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.checkTrigger)
        Me.Panel1.Controls.Add(Me.checkTime)
        Me.Panel1.Location = New System.Drawing.Point(18, 22)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(164, 25)
        Me.Panel1.TabIndex = 31
        '
        'checkTrigger
        '
        Me.checkTrigger.Location = New System.Drawing.Point(84, 3)
        Me.checkTrigger.Name = "checkTrigger"
        Me.checkTrigger.Size = New System.Drawing.Size(56, 18)
        Me.checkTrigger.TabIndex = 28
        Me.checkTrigger.Text = "Trigger"
        '
        'checkTime
        '
        Me.checkTime.Location = New System.Drawing.Point(14, 3)
        Me.checkTime.Name = "checkTime"
        Me.checkTime.Size = New System.Drawing.Size(45, 18)
        Me.checkTime.TabIndex = 27
        Me.checkTime.Text = "Time"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.txtTime)
        Me.Panel2.Controls.Add(Me.TimeUnit)
        Me.Panel2.Location = New System.Drawing.Point(11, 53)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(177, 47)
        Me.Panel2.TabIndex = 24
        '
        'txtTime
        '
        Me.txtTime.Location = New System.Drawing.Point(9, 15)
        Me.txtTime.Name = "txtTime"
        Me.txtTime.Size = New System.Drawing.Size(50, 20)
        Me.txtTime.TabIndex = 1
        '
        'TimeUnit
        '
        Me.TimeUnit.AllowShowFocusCues = False
        RadListDataItem1.TextWrap = True
        RadListDataItem2.TextWrap = True
        RadListDataItem3.TextWrap = True
        RadListDataItem4.TextWrap = True
        RadListDataItem5.TextWrap = True
        RadListDataItem6.TextWrap = True
        Me.TimeUnit.Items.Add(RadListDataItem1)
        Me.TimeUnit.Items.Add(RadListDataItem2)
        Me.TimeUnit.Items.Add(RadListDataItem3)
        Me.TimeUnit.Items.Add(RadListDataItem4)
        Me.TimeUnit.Items.Add(RadListDataItem5)
        Me.TimeUnit.Items.Add(RadListDataItem6)
        Me.TimeUnit.Location = New System.Drawing.Point(65, 15)
        Me.TimeUnit.Name = "TimeUnit"
        Me.TimeUnit.Size = New System.Drawing.Size(99, 20)
        Me.TimeUnit.TabIndex = 25
        '
        'grFile
        '
        Me.grFile.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.grFile.Controls.Add(Me.RadGroupBox1)
        Me.grFile.Controls.Add(Me.txtDirectory)
        Me.grFile.Controls.Add(Me.Label4)
        Me.grFile.HeaderText = "File"
        Me.grFile.Location = New System.Drawing.Point(17, 129)
        Me.grFile.Name = "grFile"
        Me.grFile.Size = New System.Drawing.Size(200, 164)
        Me.grFile.TabIndex = 36
        Me.grFile.Text = "File"
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.btnYear)
        Me.RadGroupBox1.Controls.Add(Me.btnDay)
        Me.RadGroupBox1.Controls.Add(Me.btnMonth)
        Me.RadGroupBox1.Controls.Add(Me.btnHour)
        Me.RadGroupBox1.HeaderText = "New File Each"
        Me.RadGroupBox1.Location = New System.Drawing.Point(17, 61)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(167, 91)
        Me.RadGroupBox1.TabIndex = 21
        Me.RadGroupBox1.Text = "New File Each"
        '
        'btnYear
        '
        Me.btnYear.Location = New System.Drawing.Point(95, 56)
        Me.btnYear.Name = "btnYear"
        Me.btnYear.Size = New System.Drawing.Size(42, 18)
        Me.btnYear.TabIndex = 3
        Me.btnYear.Text = "Year"
        '
        'btnDay
        '
        Me.btnDay.Location = New System.Drawing.Point(95, 22)
        Me.btnDay.Name = "btnDay"
        Me.btnDay.Size = New System.Drawing.Size(39, 18)
        Me.btnDay.TabIndex = 2
        Me.btnDay.Text = "Day"
        '
        'btnMonth
        '
        Me.btnMonth.Location = New System.Drawing.Point(6, 56)
        Me.btnMonth.Name = "btnMonth"
        Me.btnMonth.Size = New System.Drawing.Size(54, 18)
        Me.btnMonth.TabIndex = 1
        Me.btnMonth.Text = "Month"
        '
        'btnHour
        '
        Me.btnHour.Location = New System.Drawing.Point(6, 22)
        Me.btnHour.Name = "btnHour"
        Me.btnHour.Size = New System.Drawing.Size(45, 18)
        Me.btnHour.TabIndex = 0
        Me.btnHour.Text = "Hour"
        '
        'txtDirectory
        '
        Me.txtDirectory.Location = New System.Drawing.Point(57, 24)
        Me.txtDirectory.Name = "txtDirectory"
        Me.txtDirectory.Size = New System.Drawing.Size(130, 20)
        Me.txtDirectory.TabIndex = 17
        Me.txtDirectory.Text = "\DIR0\"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 13)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Path"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(335, 91)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(18, 13)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "To"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 13)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "From"
        '
        'DateTo
        '
        Me.DateTo.Location = New System.Drawing.Point(360, 89)
        Me.DateTo.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.DateTo.Name = "DateTo"
        Me.DateTo.Size = New System.Drawing.Size(189, 20)
        Me.DateTo.TabIndex = 33
        Me.DateTo.TabStop = False
        Me.DateTo.Text = "giovedì 31 dicembre 2099"
        Me.DateTo.Value = New Date(2099, 12, 31, 23, 59, 59, 999)
        '
        'DateFrom
        '
        Me.DateFrom.EnableAnalytics = False
        Me.DateFrom.EnableGestures = False
        Me.DateFrom.Location = New System.Drawing.Point(53, 89)
        Me.DateFrom.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.DateFrom.Name = "DateFrom"
        Me.DateFrom.Size = New System.Drawing.Size(189, 20)
        Me.DateFrom.TabIndex = 32
        Me.DateFrom.TabStop = False
        Me.DateFrom.Text = "lunedì 2 dicembre 2024"
        Me.DateFrom.UseCompatibleTextRendering = False
        Me.DateFrom.Value = New Date(2024, 12, 2, 10, 55, 2, 0)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(25, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 13)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Title"
        '
        'txtTitolo
        '
        Me.txtTitolo.BackColor = System.Drawing.SystemColors.Control
        Me.txtTitolo.Location = New System.Drawing.Point(28, 28)
        Me.txtTitolo.Name = "txtTitolo"
        Me.txtTitolo.Size = New System.Drawing.Size(279, 20)
        Me.txtTitolo.TabIndex = 31
        '
        'grAction
        '
        Me.grAction.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.grAction.Controls.Add(Me.btnMask)
        Me.grAction.Controls.Add(Me.txtActionMask)
        Me.grAction.Controls.Add(Me.txtActionReg)
        Me.grAction.Controls.Add(Me.txtMaskSet)
        Me.grAction.Controls.Add(Me.txtRegSet)
        Me.grAction.HeaderText = "Action"
        Me.grAction.Location = New System.Drawing.Point(262, 307)
        Me.grAction.Name = "grAction"
        Me.grAction.Size = New System.Drawing.Size(211, 161)
        Me.grAction.TabIndex = 40
        Me.grAction.Text = "Action"
        '
        'btnMask
        '
        Me.btnMask.Location = New System.Drawing.Point(134, 104)
        Me.btnMask.Name = "btnMask"
        Me.btnMask.Size = New System.Drawing.Size(60, 24)
        Me.btnMask.TabIndex = 20
        Me.btnMask.Text = "Mask"
        '
        'txtActionMask
        '
        Me.txtActionMask.Location = New System.Drawing.Point(28, 104)
        Me.txtActionMask.Name = "txtActionMask"
        Me.txtActionMask.Size = New System.Drawing.Size(100, 20)
        Me.txtActionMask.TabIndex = 19
        '
        'txtActionReg
        '
        Me.txtActionReg.Location = New System.Drawing.Point(28, 56)
        Me.txtActionReg.Name = "txtActionReg"
        Me.txtActionReg.Size = New System.Drawing.Size(100, 20)
        Me.txtActionReg.TabIndex = 18
        '
        'txtMaskSet
        '
        Me.txtMaskSet.Location = New System.Drawing.Point(28, 82)
        Me.txtMaskSet.Name = "txtMaskSet"
        Me.txtMaskSet.Size = New System.Drawing.Size(33, 18)
        Me.txtMaskSet.TabIndex = 7
        Me.txtMaskSet.Text = "Mask"
        '
        'txtRegSet
        '
        Me.txtRegSet.Location = New System.Drawing.Point(28, 34)
        Me.txtRegSet.Name = "txtRegSet"
        Me.txtRegSet.Size = New System.Drawing.Size(26, 18)
        Me.txtRegSet.TabIndex = 6
        Me.txtRegSet.Text = "Reg"
        '
        'grRecordFormat
        '
        Me.grRecordFormat.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.grRecordFormat.Controls.Add(Me.Variables_btn)
        Me.grRecordFormat.Controls.Add(Me.RadButton_deleteVar)
        Me.grRecordFormat.Controls.Add(Me.varInserite)
        Me.grRecordFormat.Controls.Add(Me.varTotali)
        Me.grRecordFormat.HeaderText = "Record Format"
        Me.grRecordFormat.Location = New System.Drawing.Point(273, 132)
        Me.grRecordFormat.Name = "grRecordFormat"
        Me.grRecordFormat.Size = New System.Drawing.Size(456, 394)
        Me.grRecordFormat.TabIndex = 38
        Me.grRecordFormat.Text = "Record Format"
        '
        'Variables_btn
        '
        Me.Variables_btn.Location = New System.Drawing.Point(123, 357)
        Me.Variables_btn.Name = "Variables_btn"
        Me.Variables_btn.Size = New System.Drawing.Size(88, 24)
        Me.Variables_btn.TabIndex = 36
        Me.Variables_btn.Text = "Variables"
        '
        'RadButton_deleteVar
        '
        Me.RadButton_deleteVar.DisplayStyle = Telerik.WinControls.DisplayStyle.Text
        Me.RadButton_deleteVar.Image = My.Resources.Resources.delete
        Me.RadButton_deleteVar.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadButton_deleteVar.Location = New System.Drawing.Point(427, 21)
        Me.RadButton_deleteVar.Name = "RadButton_deleteVar"
        Me.RadButton_deleteVar.Size = New System.Drawing.Size(24, 24)
        Me.RadButton_deleteVar.TabIndex = 7
        Me.RadButton_deleteVar.Text = "RadButton7"
        '
        'varInserite
        '
        Me.varInserite.AllowDragDrop = True
        Me.varInserite.AllowDrop = True
        Me.varInserite.ItemSpacing = -1
        Me.varInserite.Location = New System.Drawing.Point(245, 51)
        Me.varInserite.Name = "varInserite"
        Me.varInserite.Size = New System.Drawing.Size(206, 326)
        Me.varInserite.TabIndex = 35
        Me.varInserite.Text = "RadListView2"
        Me.varInserite.ViewType = Telerik.WinControls.UI.ListViewType.DetailsView
        '
        'varTotali
        '
        Me.varTotali.FullRowSelect = True
        Me.varTotali.Location = New System.Drawing.Point(5, 21)
        Me.varTotali.Name = "varTotali"
        Me.varTotali.Size = New System.Drawing.Size(206, 325)
        Me.varTotali.TabIndex = 34
        Me.varTotali.UseCompatibleStateImageBehavior = False
        Me.varTotali.View = System.Windows.Forms.View.List
        '
        'RadListViewLogger
        '
        Me.RadListViewLogger.AllowDrop = True
        Me.RadListViewLogger.ItemSpacing = -1
        Me.RadListViewLogger.Location = New System.Drawing.Point(124, 42)
        Me.RadListViewLogger.Name = "RadListViewLogger"
        Me.RadListViewLogger.Size = New System.Drawing.Size(291, 511)
        Me.RadListViewLogger.TabIndex = 32
        Me.RadListViewLogger.Text = "RadListView2"
        Me.RadListViewLogger.ViewType = Telerik.WinControls.UI.ListViewType.DetailsView
        '
        'RadListView1
        '
        Me.RadListView1.Location = New System.Drawing.Point(13, 42)
        Me.RadListView1.Name = "RadListView1"
        Me.RadListView1.Size = New System.Drawing.Size(91, 396)
        Me.RadListView1.TabIndex = 33
        Me.RadListView1.UseCompatibleStateImageBehavior = False
        '
        'btnWizard
        '
        Me.btnWizard.Image = My.Resources.Resources.add
        Me.btnWizard.ImageAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.btnWizard.Location = New System.Drawing.Point(13, 452)
        Me.btnWizard.Name = "btnWizard"
        Me.btnWizard.Size = New System.Drawing.Size(91, 81)
        Me.btnWizard.TabIndex = 34
        Me.btnWizard.Text = "Create New"
        Me.btnWizard.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.btnWizard.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnDeleteLogger
        '
        Me.btnDeleteLogger.DisplayStyle = Telerik.WinControls.DisplayStyle.Text
        Me.btnDeleteLogger.Image = My.Resources.Resources.delete
        Me.btnDeleteLogger.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnDeleteLogger.Location = New System.Drawing.Point(391, 12)
        Me.btnDeleteLogger.Name = "btnDeleteLogger"
        Me.btnDeleteLogger.Size = New System.Drawing.Size(24, 24)
        Me.btnDeleteLogger.TabIndex = 6
        Me.btnDeleteLogger.Text = "RadButton7"
        '
        'btn_today
        '
        Me.btn_today.Location = New System.Drawing.Point(53, 59)
        Me.btn_today.Name = "btn_today"
        Me.btn_today.Size = New System.Drawing.Size(146, 24)
        Me.btn_today.TabIndex = 44
        Me.btn_today.Text = "Set From @ today"
        '
        'frmScheduler
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1203, 567)
        Me.Controls.Add(Me.btnWizard)
        Me.Controls.Add(Me.RadListView1)
        Me.Controls.Add(Me.RadListViewLogger)
        Me.Controls.Add(Me.grPage)
        Me.Controls.Add(Me.btnDeleteLogger)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmScheduler"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Scheduler"
        CType(Me.grPage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grPage.ResumeLayout(False)
        Me.grPage.PerformLayout()
        CType(Me.timeTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grRecordFormat0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grRecordFormat0.ResumeLayout(False)
        Me.grRecordFormat0.PerformLayout()
        CType(Me.Text_btn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFormatRecord, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFormatHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grTrigger, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grTrigger.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.txtReg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.checkTrigRes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.check10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.check01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.checkTrigger, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.checkTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.txtTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeUnit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grFile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grFile.ResumeLayout(False)
        Me.grFile.PerformLayout()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.btnYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitolo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grAction, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grAction.ResumeLayout(False)
        Me.grAction.PerformLayout()
        CType(Me.btnMask, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaskSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRegSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grRecordFormat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grRecordFormat.ResumeLayout(False)
        CType(Me.Variables_btn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton_deleteVar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.varInserite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadListViewLogger, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnWizard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDeleteLogger, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btn_today, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnDeleteLogger As Telerik.WinControls.UI.RadButton
    Friend WithEvents grPage As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents timeTo As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents timeFrom As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents btnSave As Telerik.WinControls.UI.RadButton
    Friend WithEvents grRecordFormat0 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtFormatRecord As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents txtFormatHeader As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents grTrigger As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtReg As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents checkTrigRes As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents check10 As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents check01 As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents txtBit As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents checkTrigger As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents checkTime As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtTime As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents TimeUnit As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents grFile As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents btnYear As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents btnDay As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents btnMonth As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents btnHour As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents txtDirectory As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DateTo As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents DateFrom As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTitolo As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents grAction As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents txtActionMask As System.Windows.Forms.TextBox
    Friend WithEvents txtActionReg As System.Windows.Forms.TextBox
    Friend WithEvents txtMaskSet As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtRegSet As Telerik.WinControls.UI.RadLabel
    Friend WithEvents grRecordFormat As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadListViewLogger As Telerik.WinControls.UI.RadListView
    Friend WithEvents RadListView1 As System.Windows.Forms.ListView
    Friend WithEvents varInserite As Telerik.WinControls.UI.RadListView
    Friend WithEvents varTotali As System.Windows.Forms.ListView
    Friend WithEvents RadButton_deleteVar As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnMask As Telerik.WinControls.UI.RadButton
    Friend WithEvents Variables_btn As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnWizard As Telerik.WinControls.UI.RadButton
    Friend WithEvents Text_btn As Telerik.WinControls.UI.RadButton
    Friend WithEvents btn_today As Telerik.WinControls.UI.RadButton
End Class
