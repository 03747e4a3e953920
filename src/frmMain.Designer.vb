<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.btn_connect = New Telerik.WinControls.UI.RadButton()
        Me.button_diagram = New Telerik.WinControls.UI.RadButton()
        Me.panel_language = New System.Windows.Forms.Panel()
        Me.radiobtn_england = New System.Windows.Forms.RadioButton()
        Me.radiobtn_italy = New System.Windows.Forms.RadioButton()
        Me.image_main = New System.Windows.Forms.PictureBox()
        Me.ComboBox_DevXml = New System.Windows.Forms.ComboBox()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.Label_nome = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.btn_connect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.button_diagram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel_language.SuspendLayout()
        CType(Me.image_main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_connect
        '
        Me.btn_connect.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btn_connect.Location = New System.Drawing.Point(730, 532)
        Me.btn_connect.Name = "btn_connect"
        Me.btn_connect.Size = New System.Drawing.Size(110, 24)
        Me.btn_connect.TabIndex = 2
        Me.btn_connect.Text = "Connect"
        '
        'button_diagram
        '
        Me.button_diagram.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.button_diagram.Location = New System.Drawing.Point(491, 533)
        Me.button_diagram.Name = "button_diagram"
        Me.button_diagram.Size = New System.Drawing.Size(110, 24)
        Me.button_diagram.TabIndex = 3
        Me.button_diagram.Text = "Offline"
        '
        'panel_language
        '
        Me.panel_language.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.panel_language.BackColor = System.Drawing.Color.Transparent
        Me.panel_language.Controls.Add(Me.radiobtn_england)
        Me.panel_language.Controls.Add(Me.radiobtn_italy)
        Me.panel_language.Location = New System.Drawing.Point(43, 523)
        Me.panel_language.Name = "panel_language"
        Me.panel_language.Size = New System.Drawing.Size(169, 46)
        Me.panel_language.TabIndex = 4
        '
        'radiobtn_england
        '
        Me.radiobtn_england.AutoSize = True
        Me.radiobtn_england.Image = My.Resources.Resources.inglese
        Me.radiobtn_england.Location = New System.Drawing.Point(94, 2)
        Me.radiobtn_england.Name = "radiobtn_england"
        Me.radiobtn_england.Size = New System.Drawing.Size(59, 36)
        Me.radiobtn_england.TabIndex = 1
        Me.radiobtn_england.UseVisualStyleBackColor = True
        '
        'radiobtn_italy
        '
        Me.radiobtn_italy.AutoSize = True
        Me.radiobtn_italy.Checked = True
        Me.radiobtn_italy.Image = My.Resources.Resources.italiano
        Me.radiobtn_italy.Location = New System.Drawing.Point(10, 3)
        Me.radiobtn_italy.Name = "radiobtn_italy"
        Me.radiobtn_italy.Size = New System.Drawing.Size(59, 34)
        Me.radiobtn_italy.TabIndex = 0
        Me.radiobtn_italy.TabStop = True
        Me.radiobtn_italy.UseVisualStyleBackColor = True
        '
        'image_main
        '
        Me.image_main.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.image_main.Image = CType(resources.GetObject("image_main.Image"), System.Drawing.Image)
        Me.image_main.Location = New System.Drawing.Point(12, 157)
        Me.image_main.Name = "image_main"
        Me.image_main.Size = New System.Drawing.Size(828, 297)
        Me.image_main.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.image_main.TabIndex = 0
        Me.image_main.TabStop = False
        '
        'ComboBox_DevXml
        '
        Me.ComboBox_DevXml.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_DevXml.FormattingEnabled = True
        Me.ComboBox_DevXml.Location = New System.Drawing.Point(12, 5)
        Me.ComboBox_DevXml.Name = "ComboBox_DevXml"
        Me.ComboBox_DevXml.Size = New System.Drawing.Size(208, 21)
        Me.ComboBox_DevXml.TabIndex = 5
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(379, 473)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(45, 13)
        Me.lblVersion.TabIndex = 6
        Me.lblVersion.Text = "Label1"
        '
        'Label_nome
        '
        Me.Label_nome.AutoSize = True
        Me.Label_nome.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_nome.Location = New System.Drawing.Point(334, 29)
        Me.Label_nome.Name = "Label_nome"
        Me.Label_nome.Size = New System.Drawing.Size(187, 55)
        Me.Label_nome.TabIndex = 7
        Me.Label_nome.Text = "MIRALOR"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(50, 504)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 16)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "SELECT LANGUAGE"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(132, 103)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(599, 29)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "DAT 9000 SERIES CONFIGURATION SOFTWARE"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ComboBox_DevXml)
        Me.Panel1.Location = New System.Drawing.Point(244, 528)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(230, 33)
        Me.Panel1.TabIndex = 10
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(852, 572)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label_nome)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.button_diagram)
        Me.Controls.Add(Me.btn_connect)
        Me.Controls.Add(Me.panel_language)
        Me.Controls.Add(Me.image_main)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.btn_connect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.button_diagram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel_language.ResumeLayout(False)
        Me.panel_language.PerformLayout()
        CType(Me.image_main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents image_main As System.Windows.Forms.PictureBox
    Friend WithEvents btn_connect As Telerik.WinControls.UI.RadButton
    Friend WithEvents button_diagram As Telerik.WinControls.UI.RadButton
    Friend WithEvents panel_language As System.Windows.Forms.Panel
    Friend WithEvents radiobtn_england As System.Windows.Forms.RadioButton
    Friend WithEvents radiobtn_italy As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox_DevXml As System.Windows.Forms.ComboBox
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents Label_nome As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

End Class
