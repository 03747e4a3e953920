<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVariabili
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
        Dim RadListDataItem1 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem2 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem3 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem4 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem5 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem6 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem7 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem8 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem9 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim SortDescriptor1 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVariabili))
        Me.Variables = New Telerik.WinControls.UI.RadPageView()
        Me.RadPageViewPage1 = New Telerik.WinControls.UI.RadPageViewPage()
        Me.btnOk1 = New Telerik.WinControls.UI.RadButton()
        Me.btnSystemVar = New Telerik.WinControls.UI.RadButton()
        Me.GroupAltern = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtMask = New Telerik.WinControls.UI.RadTextBox()
        Me.txtTriggerReg = New Telerik.WinControls.UI.RadTextBox()
        Me.lbllMask = New Telerik.WinControls.UI.RadLabel()
        Me.lbltxtTriggerReg = New Telerik.WinControls.UI.RadLabel()
        Me.txtStringId = New Telerik.WinControls.UI.RadTextBox()
        Me.checkAltern = New Telerik.WinControls.UI.RadCheckBox()
        Me.lblStringId = New Telerik.WinControls.UI.RadLabel()
        Me.txtCSVHeaderName = New Telerik.WinControls.UI.RadTextBox()
        Me.CSVHeadername = New Telerik.WinControls.UI.RadLabel()
        Me.groupFormat = New Telerik.WinControls.UI.RadGroupBox()
        Me.checkSigned = New Telerik.WinControls.UI.RadCheckBox()
        Me.spinDecimals = New Telerik.WinControls.UI.RadSpinEditor()
        Me.spinDigits = New Telerik.WinControls.UI.RadSpinEditor()
        Me.txtFormatType = New Telerik.WinControls.UI.RadDropDownList()
        Me.Decimals = New Telerik.WinControls.UI.RadLabel()
        Me.Digits = New Telerik.WinControls.UI.RadLabel()
        Me.Format = New Telerik.WinControls.UI.RadLabel()
        Me.txtLocationReg = New Telerik.WinControls.UI.RadTextBox()
        Me.Location = New Telerik.WinControls.UI.RadLabel()
        Me.txtType = New Telerik.WinControls.UI.RadDropDownList()
        Me.Type = New Telerik.WinControls.UI.RadLabel()
        Me.Label = New Telerik.WinControls.UI.RadLabel()
        Me.txtLabel = New Telerik.WinControls.UI.RadTextBox()
        Me.btnSave = New Telerik.WinControls.UI.RadButton()
        Me.RadButton_DownVar = New Telerik.WinControls.UI.RadButton()
        Me.btnRemove = New Telerik.WinControls.UI.RadButton()
        Me.RadButton_UpVar = New Telerik.WinControls.UI.RadButton()
        Me.btnAdd = New Telerik.WinControls.UI.RadButton()
        Me.listVariables = New Telerik.WinControls.UI.RadGridView()
        Me.RadPageViewPage2 = New Telerik.WinControls.UI.RadPageViewPage()
        Me.btnOk2 = New Telerik.WinControls.UI.RadButton()
        Me.btnSaveStrings = New Telerik.WinControls.UI.RadButton()
        Me.txtString = New Telerik.WinControls.UI.RadTextBox()
        Me.listStrings = New Telerik.WinControls.UI.RadGridView()
        Me.RadPageViewPage3 = New Telerik.WinControls.UI.RadPageViewPage()
        Me.btnOk3 = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.btnInsertString = New Telerik.WinControls.UI.RadButton()
        Me.btnInsertVar = New Telerik.WinControls.UI.RadButton()
        Me.listStr = New Telerik.WinControls.UI.RadDropDownList()
        Me.listVar = New Telerik.WinControls.UI.RadDropDownList()
        Me.btnSaveDescription = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.txtText = New Telerik.WinControls.UI.RadTextBoxControl()
        Me.listText = New Telerik.WinControls.UI.RadGridView()
        Me.txtDescription = New Telerik.WinControls.UI.RadTextBox()
        CType(Me.Variables, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Variables.SuspendLayout()
        Me.RadPageViewPage1.SuspendLayout()
        CType(Me.btnOk1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSystemVar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupAltern, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupAltern.SuspendLayout()
        CType(Me.txtMask, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTriggerReg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbllMask, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbltxtTriggerReg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStringId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.checkAltern, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStringId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCSVHeaderName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSVHeadername, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.groupFormat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupFormat.SuspendLayout()
        CType(Me.checkSigned, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinDecimals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinDigits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFormatType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Decimals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Digits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Format, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLocationReg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Location, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Type, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton_DownVar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnRemove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton_UpVar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.listVariables, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.listVariables.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPageViewPage2.SuspendLayout()
        CType(Me.btnOk2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSaveStrings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtString, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.listStrings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.listStrings.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPageViewPage3.SuspendLayout()
        CType(Me.btnOk3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnInsertString, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnInsertVar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.listStr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.listVar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSaveDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.listText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.listText.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Variables
        '
        Me.Variables.Controls.Add(Me.RadPageViewPage1)
        Me.Variables.Controls.Add(Me.RadPageViewPage2)
        Me.Variables.Controls.Add(Me.RadPageViewPage3)
        Me.Variables.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Variables.Location = New System.Drawing.Point(0, 0)
        Me.Variables.Name = "Variables"
        Me.Variables.SelectedPage = Me.RadPageViewPage1
        Me.Variables.Size = New System.Drawing.Size(1047, 783)
        Me.Variables.TabIndex = 0
        CType(Me.Variables.GetChildAt(0), Telerik.WinControls.UI.RadPageViewStripElement).StripButtons = CType(-1, Telerik.WinControls.UI.StripViewButtons)
        '
        'RadPageViewPage1
        '
        Me.RadPageViewPage1.Controls.Add(Me.btnOk1)
        Me.RadPageViewPage1.Controls.Add(Me.btnSystemVar)
        Me.RadPageViewPage1.Controls.Add(Me.GroupAltern)
        Me.RadPageViewPage1.Controls.Add(Me.txtCSVHeaderName)
        Me.RadPageViewPage1.Controls.Add(Me.CSVHeadername)
        Me.RadPageViewPage1.Controls.Add(Me.groupFormat)
        Me.RadPageViewPage1.Controls.Add(Me.txtLocationReg)
        Me.RadPageViewPage1.Controls.Add(Me.Location)
        Me.RadPageViewPage1.Controls.Add(Me.txtType)
        Me.RadPageViewPage1.Controls.Add(Me.Type)
        Me.RadPageViewPage1.Controls.Add(Me.Label)
        Me.RadPageViewPage1.Controls.Add(Me.txtLabel)
        Me.RadPageViewPage1.Controls.Add(Me.btnSave)
        Me.RadPageViewPage1.Controls.Add(Me.RadButton_DownVar)
        Me.RadPageViewPage1.Controls.Add(Me.btnRemove)
        Me.RadPageViewPage1.Controls.Add(Me.RadButton_UpVar)
        Me.RadPageViewPage1.Controls.Add(Me.btnAdd)
        Me.RadPageViewPage1.Controls.Add(Me.listVariables)
        Me.RadPageViewPage1.ItemSize = New System.Drawing.SizeF(62.0!, 28.0!)
        Me.RadPageViewPage1.Location = New System.Drawing.Point(10, 37)
        Me.RadPageViewPage1.Name = "RadPageViewPage1"
        Me.RadPageViewPage1.Size = New System.Drawing.Size(1026, 735)
        Me.RadPageViewPage1.Text = "Variables"
        '
        'btnOk1
        '
        Me.btnOk1.Location = New System.Drawing.Point(944, 708)
        Me.btnOk1.Name = "btnOk1"
        Me.btnOk1.Size = New System.Drawing.Size(77, 24)
        Me.btnOk1.TabIndex = 20
        Me.btnOk1.Text = "OK"
        '
        'btnSystemVar
        '
        Me.btnSystemVar.Location = New System.Drawing.Point(753, 708)
        Me.btnSystemVar.Name = "btnSystemVar"
        Me.btnSystemVar.Size = New System.Drawing.Size(159, 24)
        Me.btnSystemVar.TabIndex = 19
        Me.btnSystemVar.Text = "Set system var"
        Me.btnSystemVar.Visible = False
        '
        'GroupAltern
        '
        Me.GroupAltern.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.GroupAltern.Controls.Add(Me.txtMask)
        Me.GroupAltern.Controls.Add(Me.txtTriggerReg)
        Me.GroupAltern.Controls.Add(Me.lbllMask)
        Me.GroupAltern.Controls.Add(Me.lbltxtTriggerReg)
        Me.GroupAltern.Controls.Add(Me.txtStringId)
        Me.GroupAltern.Controls.Add(Me.checkAltern)
        Me.GroupAltern.Controls.Add(Me.lblStringId)
        Me.GroupAltern.HeaderText = ""
        Me.GroupAltern.Location = New System.Drawing.Point(752, 362)
        Me.GroupAltern.Name = "GroupAltern"
        Me.GroupAltern.Size = New System.Drawing.Size(269, 126)
        Me.GroupAltern.TabIndex = 18
        '
        'txtMask
        '
        Me.txtMask.Location = New System.Drawing.Point(111, 100)
        Me.txtMask.MaxLength = 5
        Me.txtMask.Name = "txtMask"
        Me.txtMask.Size = New System.Drawing.Size(100, 20)
        Me.txtMask.TabIndex = 24
        '
        'txtTriggerReg
        '
        Me.txtTriggerReg.Location = New System.Drawing.Point(6, 100)
        Me.txtTriggerReg.MaxLength = 5
        Me.txtTriggerReg.Name = "txtTriggerReg"
        Me.txtTriggerReg.Size = New System.Drawing.Size(100, 20)
        Me.txtTriggerReg.TabIndex = 22
        '
        'lbllMask
        '
        Me.lbllMask.Location = New System.Drawing.Point(111, 75)
        Me.lbllMask.Name = "lbllMask"
        Me.lbllMask.Size = New System.Drawing.Size(33, 18)
        Me.lbllMask.TabIndex = 23
        Me.lbllMask.Text = "Mask"
        '
        'lbltxtTriggerReg
        '
        Me.lbltxtTriggerReg.Location = New System.Drawing.Point(6, 75)
        Me.lbltxtTriggerReg.Name = "lbltxtTriggerReg"
        Me.lbltxtTriggerReg.Size = New System.Drawing.Size(64, 18)
        Me.lbltxtTriggerReg.TabIndex = 21
        Me.lbltxtTriggerReg.Text = "Trigger Reg"
        '
        'txtStringId
        '
        Me.txtStringId.Location = New System.Drawing.Point(5, 48)
        Me.txtStringId.MaxLength = 5
        Me.txtStringId.Name = "txtStringId"
        Me.txtStringId.Size = New System.Drawing.Size(100, 20)
        Me.txtStringId.TabIndex = 20
        '
        'checkAltern
        '
        Me.checkAltern.Location = New System.Drawing.Point(14, 0)
        Me.checkAltern.Name = "checkAltern"
        Me.checkAltern.Size = New System.Drawing.Size(68, 18)
        Me.checkAltern.TabIndex = 19
        Me.checkAltern.Text = "Set altern"
        '
        'lblStringId
        '
        Me.lblStringId.Location = New System.Drawing.Point(5, 24)
        Me.lblStringId.Name = "lblStringId"
        Me.lblStringId.Size = New System.Drawing.Size(103, 18)
        Me.lblStringId.TabIndex = 0
        Me.lblStringId.Text = "String Register (Alt)"
        '
        'txtCSVHeaderName
        '
        Me.txtCSVHeaderName.Location = New System.Drawing.Point(754, 518)
        Me.txtCSVHeaderName.MaxLength = 22
        Me.txtCSVHeaderName.Name = "txtCSVHeaderName"
        Me.txtCSVHeaderName.Size = New System.Drawing.Size(249, 20)
        Me.txtCSVHeaderName.TabIndex = 17
        '
        'CSVHeadername
        '
        Me.CSVHeadername.Location = New System.Drawing.Point(752, 494)
        Me.CSVHeadername.Name = "CSVHeadername"
        Me.CSVHeadername.Size = New System.Drawing.Size(99, 18)
        Me.CSVHeadername.TabIndex = 16
        Me.CSVHeadername.Text = "CSV Header Name"
        '
        'groupFormat
        '
        Me.groupFormat.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.groupFormat.Controls.Add(Me.checkSigned)
        Me.groupFormat.Controls.Add(Me.spinDecimals)
        Me.groupFormat.Controls.Add(Me.spinDigits)
        Me.groupFormat.Controls.Add(Me.txtFormatType)
        Me.groupFormat.Controls.Add(Me.Decimals)
        Me.groupFormat.Controls.Add(Me.Digits)
        Me.groupFormat.Controls.Add(Me.Format)
        Me.groupFormat.HeaderText = "Output Format"
        Me.groupFormat.Location = New System.Drawing.Point(753, 230)
        Me.groupFormat.Name = "groupFormat"
        Me.groupFormat.Size = New System.Drawing.Size(269, 126)
        Me.groupFormat.TabIndex = 14
        Me.groupFormat.Text = "Output Format"
        '
        'checkSigned
        '
        Me.checkSigned.CheckAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.checkSigned.Location = New System.Drawing.Point(150, 86)
        Me.checkSigned.Name = "checkSigned"
        Me.checkSigned.Size = New System.Drawing.Size(55, 18)
        Me.checkSigned.TabIndex = 17
        Me.checkSigned.Text = "Signed"
        '
        'spinDecimals
        '
        Me.spinDecimals.Location = New System.Drawing.Point(191, 60)
        Me.spinDecimals.Name = "spinDecimals"
        Me.spinDecimals.Size = New System.Drawing.Size(44, 20)
        Me.spinDecimals.TabIndex = 16
        Me.spinDecimals.TabStop = False
        '
        'spinDigits
        '
        Me.spinDigits.Location = New System.Drawing.Point(191, 35)
        Me.spinDigits.Name = "spinDigits"
        Me.spinDigits.Size = New System.Drawing.Size(44, 20)
        Me.spinDigits.TabIndex = 15
        Me.spinDigits.TabStop = False
        '
        'txtFormatType
        '
        Me.txtFormatType.AllowShowFocusCues = False
        RadListDataItem1.Text = "Decimal"
        RadListDataItem1.TextWrap = True
        RadListDataItem2.Text = "Exp"
        RadListDataItem2.TextWrap = True
        RadListDataItem3.Text = "Hex"
        RadListDataItem3.TextWrap = True
        Me.txtFormatType.Items.Add(RadListDataItem1)
        Me.txtFormatType.Items.Add(RadListDataItem2)
        Me.txtFormatType.Items.Add(RadListDataItem3)
        Me.txtFormatType.Location = New System.Drawing.Point(13, 40)
        Me.txtFormatType.Name = "txtFormatType"
        Me.txtFormatType.Size = New System.Drawing.Size(87, 20)
        Me.txtFormatType.TabIndex = 16
        '
        'Decimals
        '
        Me.Decimals.Location = New System.Drawing.Point(132, 61)
        Me.Decimals.Name = "Decimals"
        Me.Decimals.Size = New System.Drawing.Size(51, 18)
        Me.Decimals.TabIndex = 15
        Me.Decimals.Text = "Decimals"
        '
        'Digits
        '
        Me.Digits.Location = New System.Drawing.Point(132, 37)
        Me.Digits.Name = "Digits"
        Me.Digits.Size = New System.Drawing.Size(35, 18)
        Me.Digits.TabIndex = 1
        Me.Digits.Text = "Digits"
        '
        'Format
        '
        Me.Format.Location = New System.Drawing.Point(13, 21)
        Me.Format.Name = "Format"
        Me.Format.Size = New System.Drawing.Size(42, 18)
        Me.Format.TabIndex = 0
        Me.Format.Text = "Format"
        '
        'txtLocationReg
        '
        Me.txtLocationReg.Location = New System.Drawing.Point(753, 189)
        Me.txtLocationReg.MaxLength = 5
        Me.txtLocationReg.Name = "txtLocationReg"
        Me.txtLocationReg.Size = New System.Drawing.Size(100, 20)
        Me.txtLocationReg.TabIndex = 12
        '
        'Location
        '
        Me.Location.Location = New System.Drawing.Point(753, 164)
        Me.Location.Name = "Location"
        Me.Location.Size = New System.Drawing.Size(71, 18)
        Me.Location.TabIndex = 11
        Me.Location.Text = "Location Reg"
        '
        'txtType
        '
        Me.txtType.AllowShowFocusCues = False
        Me.txtType.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        RadListDataItem4.Text = "UInt"
        RadListDataItem4.TextWrap = True
        RadListDataItem5.Text = "Int"
        RadListDataItem5.TextWrap = True
        RadListDataItem6.Text = "ULong"
        RadListDataItem6.TextWrap = True
        RadListDataItem7.Text = "Long"
        RadListDataItem7.TextWrap = True
        RadListDataItem8.Text = "Float"
        RadListDataItem8.TextWrap = True
        RadListDataItem9.Text = "String(EPROM)"
        RadListDataItem9.TextWrap = True
        Dim RadListDataItem10 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        RadListDataItem10.Text = "Date"
        RadListDataItem10.TextWrap = True
        Dim RadListDataItem11 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        RadListDataItem11.Text = "Time"
        RadListDataItem11.TextWrap = True
        Me.txtType.Items.Add(RadListDataItem4)
        Me.txtType.Items.Add(RadListDataItem5)
        Me.txtType.Items.Add(RadListDataItem6)
        Me.txtType.Items.Add(RadListDataItem7)
        Me.txtType.Items.Add(RadListDataItem8)
        Me.txtType.Items.Add(RadListDataItem9)
        Me.txtType.Items.Add(RadListDataItem10)
        Me.txtType.Items.Add(RadListDataItem11)
        Me.txtType.Location = New System.Drawing.Point(751, 137)
        Me.txtType.Name = "txtType"
        Me.txtType.Size = New System.Drawing.Size(270, 20)
        Me.txtType.TabIndex = 10
        '
        'Type
        '
        Me.Type.Location = New System.Drawing.Point(752, 112)
        Me.Type.Name = "Type"
        Me.Type.Size = New System.Drawing.Size(30, 18)
        Me.Type.TabIndex = 9
        Me.Type.Text = "Type"
        '
        'Label
        '
        Me.Label.Location = New System.Drawing.Point(753, 62)
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.Size(33, 18)
        Me.Label.TabIndex = 8
        Me.Label.Text = "Label"
        '
        'txtLabel
        '
        Me.txtLabel.Location = New System.Drawing.Point(752, 86)
        Me.txtLabel.MaxLength = 30
        Me.txtLabel.Name = "txtLabel"
        Me.txtLabel.Size = New System.Drawing.Size(212, 20)
        Me.txtLabel.TabIndex = 7
        '
        'btnSave
        '
        Me.btnSave.BackgroundImage = My.Resources.Resources.add
        Me.btnSave.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.btnSave.Image = My.Resources.Resources.pencil
        Me.btnSave.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnSave.Location = New System.Drawing.Point(973, 0)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(49, 24)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "RadButton1"
        '
        'RadButton_DownVar
        '
        Me.RadButton_DownVar.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.RadButton_DownVar.Image = My.Resources.Resources.bullet_arrow_down
        Me.RadButton_DownVar.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadButton_DownVar.Location = New System.Drawing.Point(918, 0)
        Me.RadButton_DownVar.Name = "RadButton_DownVar"
        Me.RadButton_DownVar.Size = New System.Drawing.Size(49, 24)
        Me.RadButton_DownVar.TabIndex = 4
        Me.RadButton_DownVar.Text = "RadButton2"
        '
        'btnRemove
        '
        Me.btnRemove.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.btnRemove.Image = My.Resources.Resources.delete
        Me.btnRemove.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnRemove.Location = New System.Drawing.Point(808, 0)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(49, 24)
        Me.btnRemove.TabIndex = 2
        Me.btnRemove.Text = "RadButton1"
        Me.btnRemove.Visible = False
        '
        'RadButton_UpVar
        '
        Me.RadButton_UpVar.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.RadButton_UpVar.Image = My.Resources.Resources.bullet_arrow_up
        Me.RadButton_UpVar.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadButton_UpVar.Location = New System.Drawing.Point(863, 0)
        Me.RadButton_UpVar.Name = "RadButton_UpVar"
        Me.RadButton_UpVar.Size = New System.Drawing.Size(49, 24)
        Me.RadButton_UpVar.TabIndex = 3
        Me.RadButton_UpVar.Text = "RadButton1"
        '
        'btnAdd
        '
        Me.btnAdd.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.btnAdd.Image = My.Resources.Resources.add
        Me.btnAdd.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnAdd.Location = New System.Drawing.Point(753, 0)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(49, 24)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "RadButton1"
        Me.btnAdd.Visible = False
        '
        'listVariables
        '
        Me.listVariables.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.listVariables.BeginEditMode = Telerik.WinControls.RadGridViewBeginEditMode.BeginEditProgrammatically
        Me.listVariables.Cursor = System.Windows.Forms.Cursors.Default
        Me.listVariables.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.listVariables.ForeColor = System.Drawing.SystemColors.ControlText
        Me.listVariables.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.listVariables.Location = New System.Drawing.Point(0, 0)
        '
        'listVariables
        '
        Me.listVariables.MasterTemplate.AllowAddNewRow = False
        Me.listVariables.MasterTemplate.AllowCellContextMenu = False
        Me.listVariables.MasterTemplate.AllowColumnChooser = False
        Me.listVariables.MasterTemplate.AllowColumnHeaderContextMenu = False
        Me.listVariables.MasterTemplate.AllowColumnReorder = False
        Me.listVariables.MasterTemplate.AllowColumnResize = False
        Me.listVariables.MasterTemplate.AllowDeleteRow = False
        Me.listVariables.MasterTemplate.AllowDragToGroup = False
        Me.listVariables.MasterTemplate.AllowEditRow = False
        Me.listVariables.MasterTemplate.AllowRowReorder = True
        Me.listVariables.MasterTemplate.AllowRowResize = False
        Me.listVariables.MasterTemplate.AutoGenerateColumns = False
        Me.listVariables.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.AllowGroup = False
        GridViewTextBoxColumn1.AllowSort = False
        GridViewTextBoxColumn1.EnableExpressionEditor = False
        GridViewTextBoxColumn1.Expression = ""
        GridViewTextBoxColumn1.FieldName = "ID"
        GridViewTextBoxColumn1.HeaderText = "ID"
        GridViewTextBoxColumn1.Name = "ID"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 91
        GridViewTextBoxColumn2.AllowGroup = False
        GridViewTextBoxColumn2.AllowSort = False
        GridViewTextBoxColumn2.EnableExpressionEditor = False
        GridViewTextBoxColumn2.Expression = ""
        GridViewTextBoxColumn2.FieldName = "RegisterStr"
        GridViewTextBoxColumn2.HeaderText = "Reg"
        GridViewTextBoxColumn2.Name = "Reg"
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn2.Width = 133
        GridViewTextBoxColumn3.AllowGroup = False
        GridViewTextBoxColumn3.AllowSort = False
        GridViewTextBoxColumn3.EnableExpressionEditor = False
        GridViewTextBoxColumn3.Expression = ""
        GridViewTextBoxColumn3.FieldName = "Type"
        GridViewTextBoxColumn3.HeaderText = "Type"
        GridViewTextBoxColumn3.Name = "Type"
        GridViewTextBoxColumn3.ReadOnly = True
        GridViewTextBoxColumn3.Width = 151
        GridViewTextBoxColumn4.AllowGroup = False
        GridViewTextBoxColumn4.AllowSort = False
        GridViewTextBoxColumn4.EnableExpressionEditor = False
        GridViewTextBoxColumn4.FieldName = "FormatStr"
        GridViewTextBoxColumn4.HeaderText = "Format"
        GridViewTextBoxColumn4.Name = "Format"
        GridViewTextBoxColumn4.ReadOnly = True
        GridViewTextBoxColumn4.Width = 209
        GridViewTextBoxColumn5.AllowGroup = False
        GridViewTextBoxColumn5.AllowSort = False
        GridViewTextBoxColumn5.EnableExpressionEditor = False
        GridViewTextBoxColumn5.FieldName = "Label"
        GridViewTextBoxColumn5.HeaderText = "Label"
        GridViewTextBoxColumn5.Name = "Label"
        GridViewTextBoxColumn5.ReadOnly = True
        GridViewTextBoxColumn5.Width = 165
        Me.listVariables.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5})
        Me.listVariables.MasterTemplate.EnableAlternatingRowColor = True
        Me.listVariables.MasterTemplate.EnableGrouping = False
        Me.listVariables.MasterTemplate.ShowGroupedColumns = True
        Me.listVariables.MasterTemplate.ShowRowHeaderColumn = False
        SortDescriptor1.Direction = System.ComponentModel.ListSortDirection.Descending
        SortDescriptor1.PropertyName = "column1"
        Me.listVariables.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor1})
        Me.listVariables.Name = "listVariables"
        Me.listVariables.ReadOnly = True
        Me.listVariables.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.listVariables.Size = New System.Drawing.Size(746, 732)
        Me.listVariables.TabIndex = 0
        Me.listVariables.Text = "RadGridView1"
        '
        'RadPageViewPage2
        '
        Me.RadPageViewPage2.Controls.Add(Me.btnOk2)
        Me.RadPageViewPage2.Controls.Add(Me.btnSaveStrings)
        Me.RadPageViewPage2.Controls.Add(Me.txtString)
        Me.RadPageViewPage2.Controls.Add(Me.listStrings)
        Me.RadPageViewPage2.ItemSize = New System.Drawing.SizeF(51.0!, 28.0!)
        Me.RadPageViewPage2.Location = New System.Drawing.Point(10, 37)
        Me.RadPageViewPage2.Name = "RadPageViewPage2"
        Me.RadPageViewPage2.Size = New System.Drawing.Size(1026, 735)
        Me.RadPageViewPage2.Text = "Strings"
        '
        'btnOk2
        '
        Me.btnOk2.Location = New System.Drawing.Point(924, 534)
        Me.btnOk2.Name = "btnOk2"
        Me.btnOk2.Size = New System.Drawing.Size(77, 24)
        Me.btnOk2.TabIndex = 21
        Me.btnOk2.Text = "OK"
        '
        'btnSaveStrings
        '
        Me.btnSaveStrings.BackgroundImage = My.Resources.Resources.add
        Me.btnSaveStrings.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.btnSaveStrings.Image = My.Resources.Resources.pencil
        Me.btnSaveStrings.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnSaveStrings.Location = New System.Drawing.Point(807, 534)
        Me.btnSaveStrings.Name = "btnSaveStrings"
        Me.btnSaveStrings.Size = New System.Drawing.Size(49, 24)
        Me.btnSaveStrings.TabIndex = 3
        Me.btnSaveStrings.Text = "RadButton1"
        '
        'txtString
        '
        Me.txtString.Location = New System.Drawing.Point(361, 538)
        Me.txtString.MaxLength = 31
        Me.txtString.Name = "txtString"
        Me.txtString.Size = New System.Drawing.Size(426, 20)
        Me.txtString.TabIndex = 1
        '
        'listStrings
        '
        Me.listStrings.BeginEditMode = Telerik.WinControls.RadGridViewBeginEditMode.BeginEditProgrammatically
        Me.listStrings.Location = New System.Drawing.Point(2, 3)
        '
        'listStrings
        '
        Me.listStrings.MasterTemplate.AllowAddNewRow = False
        Me.listStrings.MasterTemplate.AllowCellContextMenu = False
        Me.listStrings.MasterTemplate.AllowColumnChooser = False
        Me.listStrings.MasterTemplate.AllowColumnHeaderContextMenu = False
        Me.listStrings.MasterTemplate.AllowColumnReorder = False
        Me.listStrings.MasterTemplate.AllowColumnResize = False
        Me.listStrings.MasterTemplate.AllowDeleteRow = False
        Me.listStrings.MasterTemplate.AllowDragToGroup = False
        Me.listStrings.MasterTemplate.AllowEditRow = False
        Me.listStrings.MasterTemplate.AllowRowReorder = True
        Me.listStrings.MasterTemplate.AllowRowResize = False
        Me.listStrings.MasterTemplate.AutoGenerateColumns = False
        Me.listStrings.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn6.FieldName = "ID"
        GridViewTextBoxColumn6.HeaderText = "ID"
        GridViewTextBoxColumn6.Name = "ID"
        GridViewTextBoxColumn6.ReadOnly = True
        GridViewTextBoxColumn6.Width = 121
        GridViewTextBoxColumn6.WrapText = True
        GridViewTextBoxColumn7.FieldName = "Text"
        GridViewTextBoxColumn7.HeaderText = "Text"
        GridViewTextBoxColumn7.Name = "Text"
        GridViewTextBoxColumn7.Width = 733
        Me.listStrings.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn6, GridViewTextBoxColumn7})
        Me.listStrings.MasterTemplate.EnableAlternatingRowColor = True
        Me.listStrings.MasterTemplate.EnableGrouping = False
        Me.listStrings.MasterTemplate.ShowRowHeaderColumn = False
        Me.listStrings.Name = "listStrings"
        Me.listStrings.ReadOnly = True
        Me.listStrings.Size = New System.Drawing.Size(854, 481)
        Me.listStrings.TabIndex = 0
        Me.listStrings.Text = "RadGridView1"
        '
        'RadPageViewPage3
        '
        Me.RadPageViewPage3.Controls.Add(Me.btnOk3)
        Me.RadPageViewPage3.Controls.Add(Me.RadLabel4)
        Me.RadPageViewPage3.Controls.Add(Me.RadLabel3)
        Me.RadPageViewPage3.Controls.Add(Me.btnInsertString)
        Me.RadPageViewPage3.Controls.Add(Me.btnInsertVar)
        Me.RadPageViewPage3.Controls.Add(Me.listStr)
        Me.RadPageViewPage3.Controls.Add(Me.listVar)
        Me.RadPageViewPage3.Controls.Add(Me.btnSaveDescription)
        Me.RadPageViewPage3.Controls.Add(Me.RadLabel2)
        Me.RadPageViewPage3.Controls.Add(Me.RadLabel1)
        Me.RadPageViewPage3.Controls.Add(Me.txtText)
        Me.RadPageViewPage3.Controls.Add(Me.listText)
        Me.RadPageViewPage3.Controls.Add(Me.txtDescription)
        Me.RadPageViewPage3.ItemSize = New System.Drawing.SizeF(37.0!, 28.0!)
        Me.RadPageViewPage3.Location = New System.Drawing.Point(10, 37)
        Me.RadPageViewPage3.Name = "RadPageViewPage3"
        Me.RadPageViewPage3.Size = New System.Drawing.Size(1026, 735)
        Me.RadPageViewPage3.Text = "Text"
        '
        'btnOk3
        '
        Me.btnOk3.Location = New System.Drawing.Point(923, 658)
        Me.btnOk3.Name = "btnOk3"
        Me.btnOk3.Size = New System.Drawing.Size(77, 24)
        Me.btnOk3.TabIndex = 21
        Me.btnOk3.Text = "OK"
        '
        'RadLabel4
        '
        Me.RadLabel4.Location = New System.Drawing.Point(803, 91)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(36, 18)
        Me.RadLabel4.TabIndex = 11
        Me.RadLabel4.Text = "String"
        '
        'RadLabel3
        '
        Me.RadLabel3.Location = New System.Drawing.Point(540, 91)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(47, 18)
        Me.RadLabel3.TabIndex = 10
        Me.RadLabel3.Text = "Variable"
        '
        'btnInsertString
        '
        Me.btnInsertString.Location = New System.Drawing.Point(845, 115)
        Me.btnInsertString.Name = "btnInsertString"
        Me.btnInsertString.Size = New System.Drawing.Size(78, 24)
        Me.btnInsertString.TabIndex = 9
        Me.btnInsertString.Text = "Insert"
        '
        'btnInsertVar
        '
        Me.btnInsertVar.Location = New System.Drawing.Point(593, 115)
        Me.btnInsertVar.Name = "btnInsertVar"
        Me.btnInsertVar.Size = New System.Drawing.Size(78, 24)
        Me.btnInsertVar.TabIndex = 8
        Me.btnInsertVar.Text = "Insert"
        '
        'listStr
        '
        Me.listStr.AllowShowFocusCues = False
        Me.listStr.Location = New System.Drawing.Point(714, 119)
        Me.listStr.Name = "listStr"
        Me.listStr.Size = New System.Drawing.Size(125, 20)
        Me.listStr.TabIndex = 7
        Me.listStr.Text = "RadDropDownList2"
        '
        'listVar
        '
        Me.listVar.AllowShowFocusCues = False
        Me.listVar.Location = New System.Drawing.Point(462, 119)
        Me.listVar.Name = "listVar"
        Me.listVar.Size = New System.Drawing.Size(125, 20)
        Me.listVar.TabIndex = 6
        Me.listVar.Text = "RadDropDownList1"
        '
        'btnSaveDescription
        '
        Me.btnSaveDescription.BackgroundImage = My.Resources.Resources.add
        Me.btnSaveDescription.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.btnSaveDescription.Image = My.Resources.Resources.pencil
        Me.btnSaveDescription.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnSaveDescription.Location = New System.Drawing.Point(951, 603)
        Me.btnSaveDescription.Name = "btnSaveDescription"
        Me.btnSaveDescription.Size = New System.Drawing.Size(49, 24)
        Me.btnSaveDescription.TabIndex = 5
        Me.btnSaveDescription.Text = "RadButton1"
        '
        'RadLabel2
        '
        Me.RadLabel2.Location = New System.Drawing.Point(376, 121)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(27, 18)
        Me.RadLabel2.TabIndex = 4
        Me.RadLabel2.Text = "Text"
        '
        'RadLabel1
        '
        Me.RadLabel1.Location = New System.Drawing.Point(376, 17)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(63, 18)
        Me.RadLabel1.TabIndex = 3
        Me.RadLabel1.Text = "Description"
        '
        'txtText
        '
        Me.txtText.AcceptsReturn = True
        Me.txtText.AcceptsTab = True
        Me.txtText.Location = New System.Drawing.Point(376, 145)
        Me.txtText.MaxLength = 512
        Me.txtText.Multiline = True
        Me.txtText.Name = "txtText"
        Me.txtText.Size = New System.Drawing.Size(624, 429)
        Me.txtText.TabIndex = 2
        '
        'listText
        '
        Me.listText.BeginEditMode = Telerik.WinControls.RadGridViewBeginEditMode.BeginEditProgrammatically
        Me.listText.Location = New System.Drawing.Point(3, 3)
        '
        'listText
        '
        Me.listText.MasterTemplate.AllowAddNewRow = False
        Me.listText.MasterTemplate.AllowCellContextMenu = False
        Me.listText.MasterTemplate.AllowColumnChooser = False
        Me.listText.MasterTemplate.AllowColumnHeaderContextMenu = False
        Me.listText.MasterTemplate.AllowColumnReorder = False
        Me.listText.MasterTemplate.AllowColumnResize = False
        Me.listText.MasterTemplate.AllowDeleteRow = False
        Me.listText.MasterTemplate.AllowDragToGroup = False
        Me.listText.MasterTemplate.AllowEditRow = False
        Me.listText.MasterTemplate.AllowRowReorder = True
        Me.listText.MasterTemplate.AllowRowResize = False
        Me.listText.MasterTemplate.AutoGenerateColumns = False
        Me.listText.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn8.AllowReorder = False
        GridViewTextBoxColumn8.FieldName = "ID"
        GridViewTextBoxColumn8.HeaderText = "ID"
        GridViewTextBoxColumn8.Name = "ID"
        GridViewTextBoxColumn8.Width = 88
        GridViewTextBoxColumn9.AllowReorder = False
        GridViewTextBoxColumn9.FieldName = "Description"
        GridViewTextBoxColumn9.HeaderText = "Description"
        GridViewTextBoxColumn9.Name = "Description"
        GridViewTextBoxColumn9.Width = 114
        GridViewTextBoxColumn10.AllowReorder = False
        GridViewTextBoxColumn10.FieldName = "Text"
        GridViewTextBoxColumn10.HeaderText = "Text"
        GridViewTextBoxColumn10.Name = "Text"
        GridViewTextBoxColumn10.Width = 137
        Me.listText.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn8, GridViewTextBoxColumn9, GridViewTextBoxColumn10})
        Me.listText.MasterTemplate.EnableAlternatingRowColor = True
        Me.listText.MasterTemplate.EnableGrouping = False
        Me.listText.MasterTemplate.ShowRowHeaderColumn = False
        Me.listText.Name = "listText"
        Me.listText.ReadOnly = True
        Me.listText.Size = New System.Drawing.Size(338, 679)
        Me.listText.TabIndex = 1
        Me.listText.Text = "RadGridView2"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(376, 41)
        Me.txtDescription.MaxLength = 32
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(624, 20)
        Me.txtDescription.TabIndex = 0
        '
        'frmVariabili
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1047, 783)
        Me.Controls.Add(Me.Variables)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmVariabili"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmVariables"
        CType(Me.Variables, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Variables.ResumeLayout(False)
        Me.RadPageViewPage1.ResumeLayout(False)
        Me.RadPageViewPage1.PerformLayout()
        CType(Me.btnOk1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSystemVar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupAltern, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupAltern.ResumeLayout(False)
        Me.GroupAltern.PerformLayout()
        CType(Me.txtMask, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTriggerReg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbllMask, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbltxtTriggerReg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStringId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.checkAltern, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStringId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCSVHeaderName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSVHeadername, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.groupFormat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupFormat.ResumeLayout(False)
        Me.groupFormat.PerformLayout()
        CType(Me.checkSigned, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinDecimals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinDigits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFormatType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Decimals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Digits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Format, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLocationReg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Location, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Type, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton_DownVar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnRemove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton_UpVar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.listVariables.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.listVariables, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPageViewPage2.ResumeLayout(False)
        Me.RadPageViewPage2.PerformLayout()
        CType(Me.btnOk2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSaveStrings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtString, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.listStrings.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.listStrings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPageViewPage3.ResumeLayout(False)
        Me.RadPageViewPage3.PerformLayout()
        CType(Me.btnOk3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnInsertString, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnInsertVar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.listStr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.listVar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSaveDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.listText.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.listText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents Variables As Telerik.WinControls.UI.RadPageView
    Friend WithEvents RadPageViewPage1 As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents listVariables As Telerik.WinControls.UI.RadGridView
    Friend WithEvents btnAdd As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnSave As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadButton_DownVar As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnRemove As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadButton_UpVar As Telerik.WinControls.UI.RadButton
    Friend WithEvents Label As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtLabel As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtType As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents [Type] As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtLocationReg As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents Location As Telerik.WinControls.UI.RadLabel
    Friend WithEvents groupFormat As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents txtFormatType As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents Decimals As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Digits As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Format As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtCSVHeaderName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents CSVHeadername As Telerik.WinControls.UI.RadLabel
    Friend WithEvents checkSigned As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents spinDecimals As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents spinDigits As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents RadPageViewPage2 As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents RadPageViewPage3 As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents GroupAltern As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents txtMask As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtTriggerReg As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents lbllMask As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lbltxtTriggerReg As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtStringId As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents checkAltern As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents lblStringId As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnSystemVar As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnSaveStrings As Telerik.WinControls.UI.RadButton
    Friend WithEvents txtString As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents listStrings As Telerik.WinControls.UI.RadGridView
    Friend WithEvents btnSaveDescription As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtText As Telerik.WinControls.UI.RadTextBoxControl
    Friend WithEvents listText As Telerik.WinControls.UI.RadGridView
    Friend WithEvents txtDescription As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents btnInsertString As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnInsertVar As Telerik.WinControls.UI.RadButton
    Friend WithEvents listStr As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents listVar As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnOk1 As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnOk2 As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnOk3 As Telerik.WinControls.UI.RadButton
End Class
