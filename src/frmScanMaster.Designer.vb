<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScanMaster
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScanMaster))
        Me.txt_first_add = New Telerik.WinControls.UI.RadTextBox()
        Me.txt_last_add = New Telerik.WinControls.UI.RadTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_start_reg = New Telerik.WinControls.UI.RadTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_num_reg = New Telerik.WinControls.UI.RadTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmb_function = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btn_scan = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_result = New Telerik.WinControls.UI.RadTextBox()
        Me.btn_clear = New System.Windows.Forms.Button()
        CType(Me.txt_first_add, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_last_add, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_start_reg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_num_reg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_result, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txt_first_add
        '
        Me.txt_first_add.Location = New System.Drawing.Point(149, 21)
        Me.txt_first_add.MaxLength = 30
        Me.txt_first_add.Name = "txt_first_add"
        Me.txt_first_add.Size = New System.Drawing.Size(79, 20)
        Me.txt_first_add.TabIndex = 8
        Me.txt_first_add.Text = "1"
        '
        'txt_last_add
        '
        Me.txt_last_add.Location = New System.Drawing.Point(149, 62)
        Me.txt_last_add.MaxLength = 30
        Me.txt_last_add.Name = "txt_last_add"
        Me.txt_last_add.Size = New System.Drawing.Size(79, 20)
        Me.txt_last_add.TabIndex = 9
        Me.txt_last_add.Text = "1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Starting address to search"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Final address to search"
        '
        'txt_start_reg
        '
        Me.txt_start_reg.Location = New System.Drawing.Point(149, 103)
        Me.txt_start_reg.MaxLength = 30
        Me.txt_start_reg.Name = "txt_start_reg"
        Me.txt_start_reg.Size = New System.Drawing.Size(79, 20)
        Me.txt_start_reg.TabIndex = 10
        Me.txt_start_reg.Text = "1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 107)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Register"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 148)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(103, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Number of Registers"
        '
        'txt_num_reg
        '
        Me.txt_num_reg.Location = New System.Drawing.Point(149, 144)
        Me.txt_num_reg.MaxLength = 30
        Me.txt_num_reg.Name = "txt_num_reg"
        Me.txt_num_reg.Size = New System.Drawing.Size(79, 20)
        Me.txt_num_reg.TabIndex = 13
        Me.txt_num_reg.Text = "1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 189)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Modbus Function"
        '
        'cmb_function
        '
        Me.cmb_function.FormattingEnabled = True
        Me.cmb_function.Location = New System.Drawing.Point(149, 185)
        Me.cmb_function.Name = "cmb_function"
        Me.cmb_function.Size = New System.Drawing.Size(150, 21)
        Me.cmb_function.TabIndex = 16
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(403, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(118, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Slave addresses found "
        '
        'btn_scan
        '
        Me.btn_scan.Location = New System.Drawing.Point(264, 21)
        Me.btn_scan.Name = "btn_scan"
        Me.btn_scan.Size = New System.Drawing.Size(75, 23)
        Me.btn_scan.TabIndex = 26
        Me.btn_scan.Text = "Scan"
        Me.btn_scan.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 287)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Notes:"
        '
        'txt_result
        '
        Me.txt_result.AutoSize = False
        Me.txt_result.Location = New System.Drawing.Point(527, 23)
        Me.txt_result.MaxLength = 30
        Me.txt_result.Multiline = True
        Me.txt_result.Name = "txt_result"
        Me.txt_result.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_result.Size = New System.Drawing.Size(327, 277)
        Me.txt_result.TabIndex = 9
        '
        'btn_clear
        '
        Me.btn_clear.Location = New System.Drawing.Point(445, 51)
        Me.btn_clear.Name = "btn_clear"
        Me.btn_clear.Size = New System.Drawing.Size(76, 42)
        Me.btn_clear.TabIndex = 31
        Me.btn_clear.Text = "Clear Result"
        Me.btn_clear.UseVisualStyleBackColor = True
        '
        'frmScanMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(890, 348)
        Me.Controls.Add(Me.btn_clear)
        Me.Controls.Add(Me.txt_result)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btn_scan)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmb_function)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt_num_reg)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_start_reg)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_last_add)
        Me.Controls.Add(Me.txt_first_add)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmScanMaster"
        Me.Text = "Search for slaves"
        CType(Me.txt_first_add, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_last_add, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_start_reg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_num_reg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_result, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_first_add As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txt_last_add As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txt_num_reg As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_start_reg As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmb_function As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btn_scan As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_result As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents btn_clear As System.Windows.Forms.Button
End Class
