<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWizard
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
        Me.lblType = New System.Windows.Forms.Label()
        Me.cmbType = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTitolo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DateFrom = New System.Windows.Forms.DateTimePicker()
        Me.timeFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DateTo = New System.Windows.Forms.DateTimePicker()
        Me.timeTo = New System.Windows.Forms.DateTimePicker()
        Me.grFile = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDirectory = New System.Windows.Forms.TextBox()
        Me.grNewFile = New System.Windows.Forms.GroupBox()
        Me.btnHour = New System.Windows.Forms.RadioButton()
        Me.btnDay = New System.Windows.Forms.RadioButton()
        Me.btnMonth = New System.Windows.Forms.RadioButton()
        Me.btnYear = New System.Windows.Forms.RadioButton()
        Me.grTrigger = New System.Windows.Forms.GroupBox()
        Me.checkTime = New System.Windows.Forms.CheckBox()
        Me.txtTime = New System.Windows.Forms.TextBox()
        Me.TimeUnit = New System.Windows.Forms.ComboBox()
        Me.checkTrigger = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtReg = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtBit = New System.Windows.Forms.TextBox()
        Me.check01 = New System.Windows.Forms.CheckBox()
        Me.check10 = New System.Windows.Forms.CheckBox()
        Me.checkTrigRes = New System.Windows.Forms.CheckBox()
        Me.grRecordFormat = New System.Windows.Forms.GroupBox()
        Me.lstVariabili = New System.Windows.Forms.CheckedListBox()
        Me.Variables_btn = New System.Windows.Forms.Button()
        Me.grRecordFormat0 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtFormatHeader = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtFormatRecord = New System.Windows.Forms.ComboBox()
        Me.Text_btn = New System.Windows.Forms.Button()
        Me.grAction = New System.Windows.Forms.GroupBox()
        Me.txtRegSet = New System.Windows.Forms.Label()
        Me.txtActionReg = New System.Windows.Forms.TextBox()
        Me.txtMaskSet = New System.Windows.Forms.Label()
        Me.txtActionMask = New System.Windows.Forms.TextBox()
        Me.btnMask = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.grFile.SuspendLayout()
        Me.grNewFile.SuspendLayout()
        Me.grTrigger.SuspendLayout()
        Me.grRecordFormat.SuspendLayout()
        Me.grRecordFormat0.SuspendLayout()
        Me.grAction.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblType
        '
        Me.lblType.AutoSize = True
        Me.lblType.Location = New System.Drawing.Point(12, 15)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(31, 13)
        Me.lblType.TabIndex = 0
        Me.lblType.Text = "Type"
        '
        'cmbType
        '
        Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType.Location = New System.Drawing.Point(90, 12)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(200, 21)
        Me.cmbType.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(27, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Title"
        '
        'txtTitolo
        '
        Me.txtTitolo.Location = New System.Drawing.Point(90, 40)
        Me.txtTitolo.Name = "txtTitolo"
        Me.txtTitolo.Size = New System.Drawing.Size(296, 20)
        Me.txtTitolo.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "From"
        '
        'DateFrom
        '
        Me.DateFrom.Location = New System.Drawing.Point(90, 68)
        Me.DateFrom.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.DateFrom.Name = "DateFrom"
        Me.DateFrom.Size = New System.Drawing.Size(200, 20)
        Me.DateFrom.TabIndex = 5
        '
        'timeFrom
        '
        Me.timeFrom.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.timeFrom.Location = New System.Drawing.Point(296, 68)
        Me.timeFrom.Name = "timeFrom"
        Me.timeFrom.ShowUpDown = True
        Me.timeFrom.Size = New System.Drawing.Size(90, 20)
        Me.timeFrom.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 99)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "To"
        '
        'DateTo
        '
        Me.DateTo.Location = New System.Drawing.Point(90, 96)
        Me.DateTo.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.DateTo.Name = "DateTo"
        Me.DateTo.Size = New System.Drawing.Size(200, 20)
        Me.DateTo.TabIndex = 8
        '
        'timeTo
        '
        Me.timeTo.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.timeTo.Location = New System.Drawing.Point(296, 96)
        Me.timeTo.Name = "timeTo"
        Me.timeTo.ShowUpDown = True
        Me.timeTo.Size = New System.Drawing.Size(90, 20)
        Me.timeTo.TabIndex = 9
        '
        'grFile
        '
        Me.grFile.Controls.Add(Me.Label4)
        Me.grFile.Controls.Add(Me.txtDirectory)
        Me.grFile.Controls.Add(Me.grNewFile)
        Me.grFile.Location = New System.Drawing.Point(12, 130)
        Me.grFile.Name = "grFile"
        Me.grFile.Size = New System.Drawing.Size(200, 160)
        Me.grFile.TabIndex = 10
        Me.grFile.TabStop = False
        Me.grFile.Text = "File"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Path"
        '
        'txtDirectory
        '
        Me.txtDirectory.Location = New System.Drawing.Point(57, 24)
        Me.txtDirectory.Name = "txtDirectory"
        Me.txtDirectory.Size = New System.Drawing.Size(130, 20)
        Me.txtDirectory.TabIndex = 1
        Me.txtDirectory.Text = "\DIR0\"
        '
        'grNewFile
        '
        Me.grNewFile.Controls.Add(Me.btnHour)
        Me.grNewFile.Controls.Add(Me.btnDay)
        Me.grNewFile.Controls.Add(Me.btnMonth)
        Me.grNewFile.Controls.Add(Me.btnYear)
        Me.grNewFile.Location = New System.Drawing.Point(8, 55)
        Me.grNewFile.Name = "grNewFile"
        Me.grNewFile.Size = New System.Drawing.Size(184, 95)
        Me.grNewFile.TabIndex = 2
        Me.grNewFile.TabStop = False
        Me.grNewFile.Text = "New File Each"
        '
        'btnHour
        '
        Me.btnHour.AutoSize = True
        Me.btnHour.Location = New System.Drawing.Point(8, 25)
        Me.btnHour.Name = "btnHour"
        Me.btnHour.Size = New System.Drawing.Size(48, 17)
        Me.btnHour.TabIndex = 0
        Me.btnHour.Text = "Hour"
        '
        'btnDay
        '
        Me.btnDay.AutoSize = True
        Me.btnDay.Location = New System.Drawing.Point(95, 25)
        Me.btnDay.Name = "btnDay"
        Me.btnDay.Size = New System.Drawing.Size(44, 17)
        Me.btnDay.TabIndex = 1
        Me.btnDay.Text = "Day"
        '
        'btnMonth
        '
        Me.btnMonth.AutoSize = True
        Me.btnMonth.Location = New System.Drawing.Point(8, 60)
        Me.btnMonth.Name = "btnMonth"
        Me.btnMonth.Size = New System.Drawing.Size(55, 17)
        Me.btnMonth.TabIndex = 2
        Me.btnMonth.Text = "Month"
        '
        'btnYear
        '
        Me.btnYear.AutoSize = True
        Me.btnYear.Checked = True
        Me.btnYear.Location = New System.Drawing.Point(95, 60)
        Me.btnYear.Name = "btnYear"
        Me.btnYear.Size = New System.Drawing.Size(47, 17)
        Me.btnYear.TabIndex = 3
        Me.btnYear.TabStop = True
        Me.btnYear.Text = "Year"
        '
        'grTrigger
        '
        Me.grTrigger.Controls.Add(Me.checkTime)
        Me.grTrigger.Controls.Add(Me.txtTime)
        Me.grTrigger.Controls.Add(Me.TimeUnit)
        Me.grTrigger.Controls.Add(Me.checkTrigger)
        Me.grTrigger.Controls.Add(Me.Label6)
        Me.grTrigger.Controls.Add(Me.txtReg)
        Me.grTrigger.Controls.Add(Me.Label7)
        Me.grTrigger.Controls.Add(Me.txtBit)
        Me.grTrigger.Controls.Add(Me.check01)
        Me.grTrigger.Controls.Add(Me.check10)
        Me.grTrigger.Controls.Add(Me.checkTrigRes)
        Me.grTrigger.Location = New System.Drawing.Point(220, 130)
        Me.grTrigger.Name = "grTrigger"
        Me.grTrigger.Size = New System.Drawing.Size(200, 220)
        Me.grTrigger.TabIndex = 11
        Me.grTrigger.TabStop = False
        Me.grTrigger.Text = "Trigger"
        '
        'checkTime
        '
        Me.checkTime.AutoSize = True
        Me.checkTime.Location = New System.Drawing.Point(10, 22)
        Me.checkTime.Name = "checkTime"
        Me.checkTime.Size = New System.Drawing.Size(49, 17)
        Me.checkTime.TabIndex = 0
        Me.checkTime.Text = "Time"
        '
        'txtTime
        '
        Me.txtTime.Location = New System.Drawing.Point(10, 45)
        Me.txtTime.Name = "txtTime"
        Me.txtTime.Size = New System.Drawing.Size(50, 20)
        Me.txtTime.TabIndex = 1
        '
        'TimeUnit
        '
        Me.TimeUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TimeUnit.Location = New System.Drawing.Point(66, 45)
        Me.TimeUnit.Name = "TimeUnit"
        Me.TimeUnit.Size = New System.Drawing.Size(110, 21)
        Me.TimeUnit.TabIndex = 2
        '
        'checkTrigger
        '
        Me.checkTrigger.AutoSize = True
        Me.checkTrigger.Location = New System.Drawing.Point(10, 80)
        Me.checkTrigger.Name = "checkTrigger"
        Me.checkTrigger.Size = New System.Drawing.Size(59, 17)
        Me.checkTrigger.TabIndex = 3
        Me.checkTrigger.Text = "Trigger"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 108)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Register"
        '
        'txtReg
        '
        Me.txtReg.Location = New System.Drawing.Point(66, 105)
        Me.txtReg.Name = "txtReg"
        Me.txtReg.Size = New System.Drawing.Size(40, 20)
        Me.txtReg.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(114, 108)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(19, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Bit"
        '
        'txtBit
        '
        Me.txtBit.Location = New System.Drawing.Point(140, 105)
        Me.txtBit.Name = "txtBit"
        Me.txtBit.Size = New System.Drawing.Size(36, 20)
        Me.txtBit.TabIndex = 7
        '
        'check01
        '
        Me.check01.AutoSize = True
        Me.check01.Location = New System.Drawing.Point(10, 140)
        Me.check01.Name = "check01"
        Me.check01.Size = New System.Drawing.Size(61, 17)
        Me.check01.TabIndex = 8
        Me.check01.Text = "0 --> 1"
        '
        'check10
        '
        Me.check10.AutoSize = True
        Me.check10.Location = New System.Drawing.Point(10, 165)
        Me.check10.Name = "check10"
        Me.check10.Size = New System.Drawing.Size(61, 17)
        Me.check10.TabIndex = 9
        Me.check10.Text = "1 --> 0"
        '
        'checkTrigRes
        '
        Me.checkTrigRes.AutoSize = True
        Me.checkTrigRes.Location = New System.Drawing.Point(95, 140)
        Me.checkTrigRes.Name = "checkTrigRes"
        Me.checkTrigRes.Size = New System.Drawing.Size(75, 17)
        Me.checkTrigRes.TabIndex = 10
        Me.checkTrigRes.Text = "Trig reset"
        '
        'grRecordFormat
        '
        Me.grRecordFormat.Controls.Add(Me.lstVariabili)
        Me.grRecordFormat.Controls.Add(Me.Variables_btn)
        Me.grRecordFormat.Location = New System.Drawing.Point(428, 130)
        Me.grRecordFormat.Name = "grRecordFormat"
        Me.grRecordFormat.Size = New System.Drawing.Size(220, 220)
        Me.grRecordFormat.TabIndex = 12
        Me.grRecordFormat.TabStop = False
        Me.grRecordFormat.Text = "Record Format"
        '
        'lstVariabili
        '
        Me.lstVariabili.CheckOnClick = True
        Me.lstVariabili.Location = New System.Drawing.Point(10, 22)
        Me.lstVariabili.Name = "lstVariabili"
        Me.lstVariabili.Size = New System.Drawing.Size(200, 154)
        Me.lstVariabili.TabIndex = 0
        '
        'Variables_btn
        '
        Me.Variables_btn.Location = New System.Drawing.Point(120, 184)
        Me.Variables_btn.Name = "Variables_btn"
        Me.Variables_btn.Size = New System.Drawing.Size(90, 24)
        Me.Variables_btn.TabIndex = 1
        Me.Variables_btn.Text = "Variables"
        '
        'grRecordFormat0
        '
        Me.grRecordFormat0.Controls.Add(Me.Label8)
        Me.grRecordFormat0.Controls.Add(Me.txtFormatHeader)
        Me.grRecordFormat0.Controls.Add(Me.Label9)
        Me.grRecordFormat0.Controls.Add(Me.txtFormatRecord)
        Me.grRecordFormat0.Controls.Add(Me.Text_btn)
        Me.grRecordFormat0.Location = New System.Drawing.Point(428, 130)
        Me.grRecordFormat0.Name = "grRecordFormat0"
        Me.grRecordFormat0.Size = New System.Drawing.Size(220, 160)
        Me.grRecordFormat0.TabIndex = 13
        Me.grRecordFormat0.TabStop = False
        Me.grRecordFormat0.Text = "Record Format"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 25)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(75, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Header Format"
        '
        'txtFormatHeader
        '
        Me.txtFormatHeader.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtFormatHeader.Location = New System.Drawing.Point(10, 45)
        Me.txtFormatHeader.Name = "txtFormatHeader"
        Me.txtFormatHeader.Size = New System.Drawing.Size(125, 21)
        Me.txtFormatHeader.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 80)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(75, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Record Format"
        '
        'txtFormatRecord
        '
        Me.txtFormatRecord.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtFormatRecord.Location = New System.Drawing.Point(10, 100)
        Me.txtFormatRecord.Name = "txtFormatRecord"
        Me.txtFormatRecord.Size = New System.Drawing.Size(125, 21)
        Me.txtFormatRecord.TabIndex = 3
        '
        'Text_btn
        '
        Me.Text_btn.Location = New System.Drawing.Point(145, 98)
        Me.Text_btn.Name = "Text_btn"
        Me.Text_btn.Size = New System.Drawing.Size(65, 24)
        Me.Text_btn.TabIndex = 4
        Me.Text_btn.Text = "Text"
        '
        'grAction
        '
        Me.grAction.Controls.Add(Me.txtRegSet)
        Me.grAction.Controls.Add(Me.txtActionReg)
        Me.grAction.Controls.Add(Me.txtMaskSet)
        Me.grAction.Controls.Add(Me.txtActionMask)
        Me.grAction.Controls.Add(Me.btnMask)
        Me.grAction.Location = New System.Drawing.Point(428, 130)
        Me.grAction.Name = "grAction"
        Me.grAction.Size = New System.Drawing.Size(220, 130)
        Me.grAction.TabIndex = 14
        Me.grAction.TabStop = False
        Me.grAction.Text = "Action"
        '
        'txtRegSet
        '
        Me.txtRegSet.AutoSize = True
        Me.txtRegSet.Location = New System.Drawing.Point(10, 25)
        Me.txtRegSet.Name = "txtRegSet"
        Me.txtRegSet.Size = New System.Drawing.Size(27, 13)
        Me.txtRegSet.TabIndex = 0
        Me.txtRegSet.Text = "Reg"
        '
        'txtActionReg
        '
        Me.txtActionReg.Location = New System.Drawing.Point(10, 45)
        Me.txtActionReg.Name = "txtActionReg"
        Me.txtActionReg.Size = New System.Drawing.Size(100, 20)
        Me.txtActionReg.TabIndex = 1
        Me.txtActionReg.Text = "0"
        '
        'txtMaskSet
        '
        Me.txtMaskSet.AutoSize = True
        Me.txtMaskSet.Location = New System.Drawing.Point(10, 75)
        Me.txtMaskSet.Name = "txtMaskSet"
        Me.txtMaskSet.Size = New System.Drawing.Size(33, 13)
        Me.txtMaskSet.TabIndex = 2
        Me.txtMaskSet.Text = "Mask"
        '
        'txtActionMask
        '
        Me.txtActionMask.Location = New System.Drawing.Point(10, 95)
        Me.txtActionMask.Name = "txtActionMask"
        Me.txtActionMask.Size = New System.Drawing.Size(100, 20)
        Me.txtActionMask.TabIndex = 3
        Me.txtActionMask.Text = "0"
        '
        'btnMask
        '
        Me.btnMask.Location = New System.Drawing.Point(120, 93)
        Me.btnMask.Name = "btnMask"
        Me.btnMask.Size = New System.Drawing.Size(60, 24)
        Me.btnMask.TabIndex = 4
        Me.btnMask.Text = "Mask"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(476, 362)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(80, 27)
        Me.btnOk.TabIndex = 15
        Me.btnOk.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.CausesValidation = False
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(568, 362)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 27)
        Me.btnCancel.TabIndex = 16
        Me.btnCancel.Text = "Cancel"
        '
        'frmWizard
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(660, 401)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.cmbType)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtTitolo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DateFrom)
        Me.Controls.Add(Me.timeFrom)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DateTo)
        Me.Controls.Add(Me.timeTo)
        Me.Controls.Add(Me.grFile)
        Me.Controls.Add(Me.grTrigger)
        Me.Controls.Add(Me.grRecordFormat)
        Me.Controls.Add(Me.grRecordFormat0)
        Me.Controls.Add(Me.grAction)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWizard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Create New"
        Me.grFile.ResumeLayout(False)
        Me.grFile.PerformLayout()
        Me.grNewFile.ResumeLayout(False)
        Me.grNewFile.PerformLayout()
        Me.grTrigger.ResumeLayout(False)
        Me.grTrigger.PerformLayout()
        Me.grRecordFormat.ResumeLayout(False)
        Me.grRecordFormat0.ResumeLayout(False)
        Me.grRecordFormat0.PerformLayout()
        Me.grAction.ResumeLayout(False)
        Me.grAction.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTitolo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DateFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents timeFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DateTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents timeTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents grFile As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDirectory As System.Windows.Forms.TextBox
    Friend WithEvents grNewFile As System.Windows.Forms.GroupBox
    Friend WithEvents btnHour As System.Windows.Forms.RadioButton
    Friend WithEvents btnDay As System.Windows.Forms.RadioButton
    Friend WithEvents btnMonth As System.Windows.Forms.RadioButton
    Friend WithEvents btnYear As System.Windows.Forms.RadioButton
    Friend WithEvents grTrigger As System.Windows.Forms.GroupBox
    Friend WithEvents checkTime As System.Windows.Forms.CheckBox
    Friend WithEvents txtTime As System.Windows.Forms.TextBox
    Friend WithEvents TimeUnit As System.Windows.Forms.ComboBox
    Friend WithEvents checkTrigger As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtReg As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtBit As System.Windows.Forms.TextBox
    Friend WithEvents check01 As System.Windows.Forms.CheckBox
    Friend WithEvents check10 As System.Windows.Forms.CheckBox
    Friend WithEvents checkTrigRes As System.Windows.Forms.CheckBox
    Friend WithEvents grRecordFormat As System.Windows.Forms.GroupBox
    Friend WithEvents lstVariabili As System.Windows.Forms.CheckedListBox
    Friend WithEvents Variables_btn As System.Windows.Forms.Button
    Friend WithEvents grRecordFormat0 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtFormatHeader As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtFormatRecord As System.Windows.Forms.ComboBox
    Friend WithEvents Text_btn As System.Windows.Forms.Button
    Friend WithEvents grAction As System.Windows.Forms.GroupBox
    Friend WithEvents txtRegSet As System.Windows.Forms.Label
    Friend WithEvents txtActionReg As System.Windows.Forms.TextBox
    Friend WithEvents txtMaskSet As System.Windows.Forms.Label
    Friend WithEvents txtActionMask As System.Windows.Forms.TextBox
    Friend WithEvents btnMask As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
