<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWatch
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWatch))
        Me.Button_AddReg = New System.Windows.Forms.Button()
        Me.DataGridView_Reg = New System.Windows.Forms.DataGridView()
        Me.ComboBox_SelectReg = New Telerik.WinControls.UI.RadDropDownList()
        Me.Button_RemoveReg = New System.Windows.Forms.Button()
        Me.StartRead_btn = New Telerik.WinControls.UI.RadButton()
        Me.UpdateSpeed_txt = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.stop_btn = New Telerik.WinControls.UI.RadButton()
        CType(Me.DataGridView_Reg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBox_SelectReg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StartRead_btn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stop_btn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button_AddReg
        '
        Me.Button_AddReg.BackgroundImage = My.Resources.Resources.add
        Me.Button_AddReg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_AddReg.Location = New System.Drawing.Point(152, 9)
        Me.Button_AddReg.Name = "Button_AddReg"
        Me.Button_AddReg.Size = New System.Drawing.Size(23, 23)
        Me.Button_AddReg.TabIndex = 1
        Me.Button_AddReg.UseVisualStyleBackColor = True
        '
        'DataGridView_Reg
        '
        Me.DataGridView_Reg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGridView_Reg.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView_Reg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_Reg.Location = New System.Drawing.Point(13, 38)
        Me.DataGridView_Reg.Name = "DataGridView_Reg"
        Me.DataGridView_Reg.ReadOnly = True
        Me.DataGridView_Reg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView_Reg.Size = New System.Drawing.Size(461, 388)
        Me.DataGridView_Reg.TabIndex = 2
        '
        'ComboBox_SelectReg
        '
        Me.ComboBox_SelectReg.AllowShowFocusCues = False
        Me.ComboBox_SelectReg.Location = New System.Drawing.Point(13, 12)
        Me.ComboBox_SelectReg.Name = "ComboBox_SelectReg"
        Me.ComboBox_SelectReg.Size = New System.Drawing.Size(125, 20)
        Me.ComboBox_SelectReg.TabIndex = 7
        Me.ComboBox_SelectReg.Text = "ComboBox_SelectReg"
        '
        'Button_RemoveReg
        '
        Me.Button_RemoveReg.BackgroundImage = My.Resources.Resources.delete
        Me.Button_RemoveReg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_RemoveReg.Location = New System.Drawing.Point(181, 9)
        Me.Button_RemoveReg.Name = "Button_RemoveReg"
        Me.Button_RemoveReg.Size = New System.Drawing.Size(23, 23)
        Me.Button_RemoveReg.TabIndex = 8
        Me.Button_RemoveReg.UseVisualStyleBackColor = True
        '
        'StartRead_btn
        '
        Me.StartRead_btn.Location = New System.Drawing.Point(241, 8)
        Me.StartRead_btn.Name = "StartRead_btn"
        Me.StartRead_btn.Size = New System.Drawing.Size(78, 24)
        Me.StartRead_btn.TabIndex = 11
        Me.StartRead_btn.Text = "Start Read"
        '
        'UpdateSpeed_txt
        '
        Me.UpdateSpeed_txt.Location = New System.Drawing.Point(325, 10)
        Me.UpdateSpeed_txt.Name = "UpdateSpeed_txt"
        Me.UpdateSpeed_txt.Size = New System.Drawing.Size(39, 20)
        Me.UpdateSpeed_txt.TabIndex = 12
        Me.UpdateSpeed_txt.Text = "1000"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(367, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(20, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "ms"
        '
        'stop_btn
        '
        Me.stop_btn.Location = New System.Drawing.Point(393, 8)
        Me.stop_btn.Name = "stop_btn"
        Me.stop_btn.Size = New System.Drawing.Size(60, 24)
        Me.stop_btn.TabIndex = 14
        Me.stop_btn.Text = "Stop"
        '
        'frmWatch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(486, 436)
        Me.Controls.Add(Me.stop_btn)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.UpdateSpeed_txt)
        Me.Controls.Add(Me.StartRead_btn)
        Me.Controls.Add(Me.Button_RemoveReg)
        Me.Controls.Add(Me.ComboBox_SelectReg)
        Me.Controls.Add(Me.DataGridView_Reg)
        Me.Controls.Add(Me.Button_AddReg)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWatch"
        Me.Text = "Watch"
        CType(Me.DataGridView_Reg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBox_SelectReg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StartRead_btn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stop_btn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button_AddReg As System.Windows.Forms.Button
    Friend WithEvents ComboBox_SelectReg As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents Button_RemoveReg As System.Windows.Forms.Button
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Private WithEvents DataGridView_Reg As System.Windows.Forms.DataGridView
    Friend WithEvents StartRead_btn As Telerik.WinControls.UI.RadButton
    Friend WithEvents UpdateSpeed_txt As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents stop_btn As Telerik.WinControls.UI.RadButton
End Class
