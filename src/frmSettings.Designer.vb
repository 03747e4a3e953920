<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.cbLogToFile = New System.Windows.Forms.CheckBox()
        Me.LabelLogPath = New System.Windows.Forms.Label()
        Me.btnLogPath = New System.Windows.Forms.Button()
        Me.tbLogPath = New System.Windows.Forms.TextBox()
        Me.cbLogPanelOverlay = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Location = New System.Drawing.Point(212, 143)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "Ok"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(293, 143)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Annulla"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'cbLogToFile
        '
        Me.cbLogToFile.AutoSize = True
        Me.cbLogToFile.Location = New System.Drawing.Point(12, 12)
        Me.cbLogToFile.Name = "cbLogToFile"
        Me.cbLogToFile.Size = New System.Drawing.Size(103, 17)
        Me.cbLogToFile.TabIndex = 2
        Me.cbLogToFile.Text = "Log su file attivo"
        Me.cbLogToFile.UseVisualStyleBackColor = True
        '
        'LabelLogPath
        '
        Me.LabelLogPath.AutoSize = True
        Me.LabelLogPath.Location = New System.Drawing.Point(9, 32)
        Me.LabelLogPath.Name = "LabelLogPath"
        Me.LabelLogPath.Size = New System.Drawing.Size(70, 13)
        Me.LabelLogPath.TabIndex = 3
        Me.LabelLogPath.Text = "Percorso Log"
        '
        'btnLogPath
        '
        Me.btnLogPath.Location = New System.Drawing.Point(293, 27)
        Me.btnLogPath.Name = "btnLogPath"
        Me.btnLogPath.Size = New System.Drawing.Size(75, 23)
        Me.btnLogPath.TabIndex = 4
        Me.btnLogPath.Text = "Cambia..."
        Me.btnLogPath.UseVisualStyleBackColor = True
        '
        'tbLogPath
        '
        Me.tbLogPath.Location = New System.Drawing.Point(79, 29)
        Me.tbLogPath.Name = "tbLogPath"
        Me.tbLogPath.ReadOnly = True
        Me.tbLogPath.Size = New System.Drawing.Size(208, 20)
        Me.tbLogPath.TabIndex = 5
        '
        'cbLogPanelOverlay
        '
        Me.cbLogPanelOverlay.AutoSize = True
        Me.cbLogPanelOverlay.Location = New System.Drawing.Point(13, 77)
        Me.cbLogPanelOverlay.Name = "cbLogPanelOverlay"
        Me.cbLogPanelOverlay.Size = New System.Drawing.Size(186, 17)
        Me.cbLogPanelOverlay.TabIndex = 6
        Me.cbLogPanelOverlay.Text = "Sovrapponi pannello log a finestra"
        Me.cbLogPanelOverlay.UseVisualStyleBackColor = True
        '
        'frmSettings
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(380, 178)
        Me.Controls.Add(Me.cbLogPanelOverlay)
        Me.Controls.Add(Me.tbLogPath)
        Me.Controls.Add(Me.btnLogPath)
        Me.Controls.Add(Me.LabelLogPath)
        Me.Controls.Add(Me.cbLogToFile)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Opzioni"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cbLogToFile As System.Windows.Forms.CheckBox
    Friend WithEvents LabelLogPath As System.Windows.Forms.Label
    Friend WithEvents btnLogPath As System.Windows.Forms.Button
    Friend WithEvents tbLogPath As System.Windows.Forms.TextBox
    Friend WithEvents cbLogPanelOverlay As System.Windows.Forms.CheckBox
End Class
