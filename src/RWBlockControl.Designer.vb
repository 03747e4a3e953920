<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RWBlockControl
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
      Me.lbDevice = New System.Windows.Forms.Label()
      Me.cbDevice = New System.Windows.Forms.ComboBox()
      Me.tbRemoteAddress = New System.Windows.Forms.TextBox()
      Me.lbRemoteAddress = New System.Windows.Forms.Label()
      Me.cbResource = New System.Windows.Forms.ComboBox()
      Me.nuFrom = New System.Windows.Forms.NumericUpDown()
      Me.nuTo = New System.Windows.Forms.NumericUpDown()
      Me.lbResource = New System.Windows.Forms.Label()
      Me.lbFrom = New System.Windows.Forms.Label()
      Me.lbTo = New System.Windows.Forms.Label()
      CType(Me.nuFrom, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.nuTo, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.SuspendLayout()
      '
      'lbDevice
      '
      Me.lbDevice.AutoSize = True
      Me.lbDevice.Location = New System.Drawing.Point(3, 6)
      Me.lbDevice.Name = "lbDevice"
      Me.lbDevice.Size = New System.Drawing.Size(41, 13)
      Me.lbDevice.TabIndex = 0
      Me.lbDevice.Text = "Device"
      '
      'cbDevice
      '
      Me.cbDevice.FormattingEnabled = True
      Me.cbDevice.Location = New System.Drawing.Point(94, 3)
      Me.cbDevice.Name = "cbDevice"
      Me.cbDevice.Size = New System.Drawing.Size(121, 21)
      Me.cbDevice.TabIndex = 1
      '
      'tbRemoteAddress
      '
      Me.tbRemoteAddress.Location = New System.Drawing.Point(94, 30)
      Me.tbRemoteAddress.Name = "tbRemoteAddress"
      Me.tbRemoteAddress.Size = New System.Drawing.Size(121, 20)
      Me.tbRemoteAddress.TabIndex = 2
      '
      'lbRemoteAddress
      '
      Me.lbRemoteAddress.AutoSize = True
      Me.lbRemoteAddress.Location = New System.Drawing.Point(3, 33)
      Me.lbRemoteAddress.Name = "lbRemoteAddress"
      Me.lbRemoteAddress.Size = New System.Drawing.Size(85, 13)
      Me.lbRemoteAddress.TabIndex = 3
      Me.lbRemoteAddress.Text = "Remote Address"
      '
      'cbResource
      '
      Me.cbResource.FormattingEnabled = True
      Me.cbResource.Location = New System.Drawing.Point(94, 56)
      Me.cbResource.Name = "cbResource"
      Me.cbResource.Size = New System.Drawing.Size(121, 21)
      Me.cbResource.TabIndex = 4
      '
      'nuFrom
      '
      Me.nuFrom.Location = New System.Drawing.Point(95, 83)
      Me.nuFrom.Name = "nuFrom"
      Me.nuFrom.Size = New System.Drawing.Size(120, 20)
      Me.nuFrom.TabIndex = 5
      '
      'nuTo
      '
      Me.nuTo.Location = New System.Drawing.Point(94, 109)
      Me.nuTo.Name = "nuTo"
      Me.nuTo.Size = New System.Drawing.Size(121, 20)
      Me.nuTo.TabIndex = 6
      '
      'lbResource
      '
      Me.lbResource.AutoSize = True
      Me.lbResource.Location = New System.Drawing.Point(3, 59)
      Me.lbResource.Name = "lbResource"
      Me.lbResource.Size = New System.Drawing.Size(53, 13)
      Me.lbResource.TabIndex = 7
      Me.lbResource.Text = "Resource"
      '
      'lbFrom
      '
      Me.lbFrom.AutoSize = True
      Me.lbFrom.Location = New System.Drawing.Point(3, 85)
      Me.lbFrom.Name = "lbFrom"
      Me.lbFrom.Size = New System.Drawing.Size(30, 13)
      Me.lbFrom.TabIndex = 8
      Me.lbFrom.Text = "From"
      '
      'lbTo
      '
      Me.lbTo.AutoSize = True
      Me.lbTo.Location = New System.Drawing.Point(3, 111)
      Me.lbTo.Name = "lbTo"
      Me.lbTo.Size = New System.Drawing.Size(20, 13)
      Me.lbTo.TabIndex = 9
      Me.lbTo.Text = "To"
      '
      'RWBlockControl
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.Controls.Add(Me.lbTo)
      Me.Controls.Add(Me.lbFrom)
      Me.Controls.Add(Me.lbResource)
      Me.Controls.Add(Me.nuTo)
      Me.Controls.Add(Me.nuFrom)
      Me.Controls.Add(Me.cbResource)
      Me.Controls.Add(Me.lbRemoteAddress)
      Me.Controls.Add(Me.tbRemoteAddress)
      Me.Controls.Add(Me.cbDevice)
      Me.Controls.Add(Me.lbDevice)
      Me.Name = "RWBlockControl"
      Me.Size = New System.Drawing.Size(223, 132)
      CType(Me.nuFrom, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.nuTo, System.ComponentModel.ISupportInitialize).EndInit()
      Me.ResumeLayout(False)
      Me.PerformLayout()

    End Sub
   Friend WithEvents lbDevice As System.Windows.Forms.Label
   Friend WithEvents cbDevice As System.Windows.Forms.ComboBox
   Friend WithEvents tbRemoteAddress As System.Windows.Forms.TextBox
   Friend WithEvents lbRemoteAddress As System.Windows.Forms.Label
   Friend WithEvents cbResource As System.Windows.Forms.ComboBox
   Friend WithEvents nuFrom As System.Windows.Forms.NumericUpDown
   Friend WithEvents nuTo As System.Windows.Forms.NumericUpDown
   Friend WithEvents lbResource As System.Windows.Forms.Label
   Friend WithEvents lbFrom As System.Windows.Forms.Label
   Friend WithEvents lbTo As System.Windows.Forms.Label

End Class
