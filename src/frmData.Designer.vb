<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmData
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
        Me.components = New System.ComponentModel.Container()
        Me.Button_Ok = New System.Windows.Forms.Button()
        Me.cpLegenda = New Telerik.WinControls.UI.RadCollapsiblePanel()
        Me.wbLegenda = New LegendBrowser()
        Me.SuspendLayout()
        '
        'Button_Ok
        '
        Me.Button_Ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button_Ok.Location = New System.Drawing.Point(30, 276)
        Me.Button_Ok.Name = "Button_Ok"
        Me.Button_Ok.Size = New System.Drawing.Size(75, 23)
        Me.Button_Ok.TabIndex = 0
        Me.Button_Ok.Text = "OK"
        Me.Button_Ok.UseVisualStyleBackColor = True
        '
        'cpLegenda
        '
        Me.cpLegenda.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cpLegenda.Location = New System.Drawing.Point(370, 12)
        Me.cpLegenda.Name = "cpLegenda"
        Me.cpLegenda.PanelContainer.Controls.Add(Me.wbLegenda)
        Me.cpLegenda.Size = New System.Drawing.Size(300, 270)
        Me.cpLegenda.TabIndex = 1
        '
        'wbLegenda
        '
        Me.wbLegenda.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbLegenda.Name = "wbLegenda"
        Me.wbLegenda.TabIndex = 0
        '
        'frmData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 311)
        Me.Controls.Add(Me.cpLegenda)
        Me.Controls.Add(Me.Button_Ok)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmData"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Button_Ok As System.Windows.Forms.Button
    Friend WithEvents cpLegenda As Telerik.WinControls.UI.RadCollapsiblePanel
    Friend WithEvents wbLegenda As System.Windows.Forms.WebBrowser

    ' Mono's WebBrowser has no web engine and throws from Refresh, which LoadDefault calls and
    ' Mono calls whenever a modal dialog disables the form; there the legend skips it.
    Private Class LegendBrowser
        Inherits System.Windows.Forms.WebBrowser
        Public Overrides Sub Refresh()
            If Type.GetType("Mono.Runtime") Is Nothing Then MyBase.Refresh()
        End Sub
    End Class
End Class
