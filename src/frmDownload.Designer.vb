<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDownload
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
        Me.Application_checkbox = New System.Windows.Forms.CheckBox()
        Me.Logger_checkbox = New System.Windows.Forms.CheckBox()
        Me.Download_btn = New Telerik.WinControls.UI.RadButton()
        Me.Close_btn = New Telerik.WinControls.UI.RadButton()
        CType(Me.Download_btn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Close_btn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Application_checkbox
        '
        Me.Application_checkbox.AutoSize = True
        Me.Application_checkbox.Checked = True
        Me.Application_checkbox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Application_checkbox.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Application_checkbox.Location = New System.Drawing.Point(27, 12)
        Me.Application_checkbox.Name = "Application_checkbox"
        Me.Application_checkbox.Size = New System.Drawing.Size(107, 25)
        Me.Application_checkbox.TabIndex = 0
        Me.Application_checkbox.Text = "Application"
        Me.Application_checkbox.UseVisualStyleBackColor = True
        '
        'Logger_checkbox
        '
        Me.Logger_checkbox.AutoSize = True
        Me.Logger_checkbox.Checked = True
        Me.Logger_checkbox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Logger_checkbox.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Logger_checkbox.Location = New System.Drawing.Point(27, 43)
        Me.Logger_checkbox.Name = "Logger_checkbox"
        Me.Logger_checkbox.Size = New System.Drawing.Size(173, 25)
        Me.Logger_checkbox.TabIndex = 1
        Me.Logger_checkbox.Text = "Variables, String, Text"
        Me.Logger_checkbox.UseVisualStyleBackColor = True
        '
        'Download_btn
        '
        Me.Download_btn.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Download_btn.Location = New System.Drawing.Point(48, 77)
        Me.Download_btn.Name = "Download_btn"
        Me.Download_btn.Size = New System.Drawing.Size(124, 35)
        Me.Download_btn.TabIndex = 2
        Me.Download_btn.Text = "Download"
        '
        'Close_btn
        '
        Me.Close_btn.Location = New System.Drawing.Point(59, 119)
        Me.Close_btn.Name = "Close_btn"
        Me.Close_btn.Size = New System.Drawing.Size(101, 22)
        Me.Close_btn.TabIndex = 3
        Me.Close_btn.Text = "Close"
        '
        'frmDownload
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(218, 153)
        Me.ControlBox = False
        Me.Controls.Add(Me.Close_btn)
        Me.Controls.Add(Me.Download_btn)
        Me.Controls.Add(Me.Logger_checkbox)
        Me.Controls.Add(Me.Application_checkbox)
        Me.Name = "frmDownload"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Download"
        CType(Me.Download_btn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Close_btn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Application_checkbox As System.Windows.Forms.CheckBox
    Friend WithEvents Logger_checkbox As System.Windows.Forms.CheckBox
    Friend WithEvents Download_btn As Telerik.WinControls.UI.RadButton
    Friend WithEvents Close_btn As Telerik.WinControls.UI.RadButton
End Class
