Partial Class frmModbusTerminal
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmModbusTerminal))
        Me.TextBox_number = New System.Windows.Forms.TextBox()
        Me.TextBox_start = New System.Windows.Forms.TextBox()
        Me.Panel_multi = New System.Windows.Forms.Panel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox_Data7 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox_Data8 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox_CNT = New System.Windows.Forms.TextBox()
        Me.TextBox_Data9 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox_Data10 = New System.Windows.Forms.TextBox()
        Me.TextBox_Data38 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox_Data37 = New System.Windows.Forms.TextBox()
        Me.TextBox_Data11 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox_Data12 = New System.Windows.Forms.TextBox()
        Me.TextBox_Data36 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox_Data35 = New System.Windows.Forms.TextBox()
        Me.TextBox_Data13 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBox_Data14 = New System.Windows.Forms.TextBox()
        Me.TextBox_Data34 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox_Data33 = New System.Windows.Forms.TextBox()
        Me.TextBox_Data15 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox_Data16 = New System.Windows.Forms.TextBox()
        Me.TextBox_Data32 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox_Data31 = New System.Windows.Forms.TextBox()
        Me.TextBox_Data17 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBox_Data18 = New System.Windows.Forms.TextBox()
        Me.TextBox_Data30 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox_Data29 = New System.Windows.Forms.TextBox()
        Me.TextBox_Data19 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBox_Data20 = New System.Windows.Forms.TextBox()
        Me.TextBox_Data28 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox_Data27 = New System.Windows.Forms.TextBox()
        Me.TextBox_Data21 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextBox_Data22 = New System.Windows.Forms.TextBox()
        Me.TextBox_Data26 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBox_Data25 = New System.Windows.Forms.TextBox()
        Me.TextBox_Data23 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextBox_Data24 = New System.Windows.Forms.TextBox()
        Me.ComboBox_Function = New System.Windows.Forms.ComboBox()
        Me.TextBox_Stop = New System.Windows.Forms.TextBox()
        Me.Button_Stop = New System.Windows.Forms.Button()
        Me.CheckBox_StopOnError = New System.Windows.Forms.CheckBox()
        Me.Button_Loop = New System.Windows.Forms.Button()
        Me.Button_Send = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox_ADD = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox_Footer = New System.Windows.Forms.TextBox()
        Me.Panel_multi_03_04 = New System.Windows.Forms.Panel()
        Me.btn_set = New System.Windows.Forms.Button()
        Me.btn_set_same = New System.Windows.Forms.Button()
        Me.cmb_in_31 = New System.Windows.Forms.ComboBox()
        Me.cmb_in_30 = New System.Windows.Forms.ComboBox()
        Me.cmb_in_29 = New System.Windows.Forms.ComboBox()
        Me.cmb_in_28 = New System.Windows.Forms.ComboBox()
        Me.cmb_in_27 = New System.Windows.Forms.ComboBox()
        Me.cmb_in_26 = New System.Windows.Forms.ComboBox()
        Me.cmb_in_25 = New System.Windows.Forms.ComboBox()
        Me.cmb_in_24 = New System.Windows.Forms.ComboBox()
        Me.Txt_data_31 = New System.Windows.Forms.TextBox()
        Me.Txt_data_30 = New System.Windows.Forms.TextBox()
        Me.Txt_data_29 = New System.Windows.Forms.TextBox()
        Me.Txt_data_28 = New System.Windows.Forms.TextBox()
        Me.Txt_data_27 = New System.Windows.Forms.TextBox()
        Me.Txt_data_26 = New System.Windows.Forms.TextBox()
        Me.Txt_data_25 = New System.Windows.Forms.TextBox()
        Me.Txt_data_24 = New System.Windows.Forms.TextBox()
        Me.cmb_in_23 = New System.Windows.Forms.ComboBox()
        Me.cmb_in_22 = New System.Windows.Forms.ComboBox()
        Me.cmb_in_21 = New System.Windows.Forms.ComboBox()
        Me.cmb_in_20 = New System.Windows.Forms.ComboBox()
        Me.cmb_in_19 = New System.Windows.Forms.ComboBox()
        Me.cmb_in_18 = New System.Windows.Forms.ComboBox()
        Me.cmb_in_17 = New System.Windows.Forms.ComboBox()
        Me.cmb_in_16 = New System.Windows.Forms.ComboBox()
        Me.Txt_data_23 = New System.Windows.Forms.TextBox()
        Me.Txt_data_22 = New System.Windows.Forms.TextBox()
        Me.Txt_data_21 = New System.Windows.Forms.TextBox()
        Me.Txt_data_20 = New System.Windows.Forms.TextBox()
        Me.Txt_data_19 = New System.Windows.Forms.TextBox()
        Me.Txt_data_18 = New System.Windows.Forms.TextBox()
        Me.Txt_data_17 = New System.Windows.Forms.TextBox()
        Me.Txt_data_16 = New System.Windows.Forms.TextBox()
        Me.cmb_in_15 = New System.Windows.Forms.ComboBox()
        Me.cmb_in_14 = New System.Windows.Forms.ComboBox()
        Me.cmb_in_13 = New System.Windows.Forms.ComboBox()
        Me.cmb_in_12 = New System.Windows.Forms.ComboBox()
        Me.cmb_in_11 = New System.Windows.Forms.ComboBox()
        Me.cmb_in_10 = New System.Windows.Forms.ComboBox()
        Me.cmb_in_9 = New System.Windows.Forms.ComboBox()
        Me.cmb_in_8 = New System.Windows.Forms.ComboBox()
        Me.cmb_in_7 = New System.Windows.Forms.ComboBox()
        Me.cmb_in_6 = New System.Windows.Forms.ComboBox()
        Me.cmb_in_5 = New System.Windows.Forms.ComboBox()
        Me.cmb_in_4 = New System.Windows.Forms.ComboBox()
        Me.cmb_in_3 = New System.Windows.Forms.ComboBox()
        Me.cmb_in_2 = New System.Windows.Forms.ComboBox()
        Me.cmb_in_1 = New System.Windows.Forms.ComboBox()
        Me.cmb_in_0 = New System.Windows.Forms.ComboBox()
        Me.Txt_data_15 = New System.Windows.Forms.TextBox()
        Me.Txt_data_14 = New System.Windows.Forms.TextBox()
        Me.Txt_data_13 = New System.Windows.Forms.TextBox()
        Me.Txt_data_12 = New System.Windows.Forms.TextBox()
        Me.Txt_data_11 = New System.Windows.Forms.TextBox()
        Me.Txt_data_10 = New System.Windows.Forms.TextBox()
        Me.Txt_data_9 = New System.Windows.Forms.TextBox()
        Me.Txt_data_8 = New System.Windows.Forms.TextBox()
        Me.Txt_data_7 = New System.Windows.Forms.TextBox()
        Me.Txt_data_6 = New System.Windows.Forms.TextBox()
        Me.Txt_data_5 = New System.Windows.Forms.TextBox()
        Me.Txt_data_4 = New System.Windows.Forms.TextBox()
        Me.Txt_data_3 = New System.Windows.Forms.TextBox()
        Me.Txt_data_2 = New System.Windows.Forms.TextBox()
        Me.Txt_data_1 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Txt_data_0 = New System.Windows.Forms.TextBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Panel_multi.SuspendLayout()
        Me.Panel_multi_03_04.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox_number
        '
        Me.TextBox_number.Location = New System.Drawing.Point(309, 31)
        Me.TextBox_number.Name = "TextBox_number"
        Me.TextBox_number.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_number.TabIndex = 71
        Me.TextBox_number.Text = "0"
        Me.TextBox_number.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_start
        '
        Me.TextBox_start.Location = New System.Drawing.Point(246, 31)
        Me.TextBox_start.Name = "TextBox_start"
        Me.TextBox_start.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_start.TabIndex = 70
        Me.TextBox_start.Text = "0"
        Me.TextBox_start.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel_multi
        '
        Me.Panel_multi.Controls.Add(Me.Label25)
        Me.Panel_multi.Controls.Add(Me.Label6)
        Me.Panel_multi.Controls.Add(Me.Label5)
        Me.Panel_multi.Controls.Add(Me.Label2)
        Me.Panel_multi.Controls.Add(Me.TextBox_Data7)
        Me.Panel_multi.Controls.Add(Me.Label8)
        Me.Panel_multi.Controls.Add(Me.Label9)
        Me.Panel_multi.Controls.Add(Me.TextBox_Data8)
        Me.Panel_multi.Controls.Add(Me.Label10)
        Me.Panel_multi.Controls.Add(Me.TextBox_CNT)
        Me.Panel_multi.Controls.Add(Me.TextBox_Data9)
        Me.Panel_multi.Controls.Add(Me.Label7)
        Me.Panel_multi.Controls.Add(Me.TextBox_Data10)
        Me.Panel_multi.Controls.Add(Me.TextBox_Data38)
        Me.Panel_multi.Controls.Add(Me.Label11)
        Me.Panel_multi.Controls.Add(Me.TextBox_Data37)
        Me.Panel_multi.Controls.Add(Me.TextBox_Data11)
        Me.Panel_multi.Controls.Add(Me.Label17)
        Me.Panel_multi.Controls.Add(Me.TextBox_Data12)
        Me.Panel_multi.Controls.Add(Me.TextBox_Data36)
        Me.Panel_multi.Controls.Add(Me.Label12)
        Me.Panel_multi.Controls.Add(Me.TextBox_Data35)
        Me.Panel_multi.Controls.Add(Me.TextBox_Data13)
        Me.Panel_multi.Controls.Add(Me.Label18)
        Me.Panel_multi.Controls.Add(Me.TextBox_Data14)
        Me.Panel_multi.Controls.Add(Me.TextBox_Data34)
        Me.Panel_multi.Controls.Add(Me.Label16)
        Me.Panel_multi.Controls.Add(Me.TextBox_Data33)
        Me.Panel_multi.Controls.Add(Me.TextBox_Data15)
        Me.Panel_multi.Controls.Add(Me.Label19)
        Me.Panel_multi.Controls.Add(Me.TextBox_Data16)
        Me.Panel_multi.Controls.Add(Me.TextBox_Data32)
        Me.Panel_multi.Controls.Add(Me.Label15)
        Me.Panel_multi.Controls.Add(Me.TextBox_Data31)
        Me.Panel_multi.Controls.Add(Me.TextBox_Data17)
        Me.Panel_multi.Controls.Add(Me.Label20)
        Me.Panel_multi.Controls.Add(Me.TextBox_Data18)
        Me.Panel_multi.Controls.Add(Me.TextBox_Data30)
        Me.Panel_multi.Controls.Add(Me.Label14)
        Me.Panel_multi.Controls.Add(Me.TextBox_Data29)
        Me.Panel_multi.Controls.Add(Me.TextBox_Data19)
        Me.Panel_multi.Controls.Add(Me.Label21)
        Me.Panel_multi.Controls.Add(Me.TextBox_Data20)
        Me.Panel_multi.Controls.Add(Me.TextBox_Data28)
        Me.Panel_multi.Controls.Add(Me.Label13)
        Me.Panel_multi.Controls.Add(Me.TextBox_Data27)
        Me.Panel_multi.Controls.Add(Me.TextBox_Data21)
        Me.Panel_multi.Controls.Add(Me.Label22)
        Me.Panel_multi.Controls.Add(Me.TextBox_Data22)
        Me.Panel_multi.Controls.Add(Me.TextBox_Data26)
        Me.Panel_multi.Controls.Add(Me.Label24)
        Me.Panel_multi.Controls.Add(Me.TextBox_Data25)
        Me.Panel_multi.Controls.Add(Me.TextBox_Data23)
        Me.Panel_multi.Controls.Add(Me.Label23)
        Me.Panel_multi.Controls.Add(Me.TextBox_Data24)
        Me.Panel_multi.Location = New System.Drawing.Point(10, 74)
        Me.Panel_multi.Name = "Panel_multi"
        Me.Panel_multi.Size = New System.Drawing.Size(359, 275)
        Me.Panel_multi.TabIndex = 69
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(290, 41)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(28, 13)
        Me.Label25.TabIndex = 66
        Me.Label25.Text = "Low"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(234, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 13)
        Me.Label6.TabIndex = 65
        Me.Label6.Text = "High"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(132, 41)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 13)
        Me.Label5.TabIndex = 64
        Me.Label5.Text = "Low"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(72, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 13)
        Me.Label2.TabIndex = 63
        Me.Label2.Text = "High"
        '
        'TextBox_Data7
        '
        Me.TextBox_Data7.Location = New System.Drawing.Point(63, 57)
        Me.TextBox_Data7.Name = "TextBox_Data7"
        Me.TextBox_Data7.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Data7.TabIndex = 16
        Me.TextBox_Data7.Tag = ""
        Me.TextBox_Data7.Text = "0"
        Me.TextBox_Data7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(33, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "DATA"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(35, 60)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(13, 13)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "1"
        '
        'TextBox_Data8
        '
        Me.TextBox_Data8.Location = New System.Drawing.Point(119, 57)
        Me.TextBox_Data8.Name = "TextBox_Data8"
        Me.TextBox_Data8.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Data8.TabIndex = 17
        Me.TextBox_Data8.Text = "0"
        Me.TextBox_Data8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(35, 88)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(13, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "2"
        '
        'TextBox_CNT
        '
        Me.TextBox_CNT.Location = New System.Drawing.Point(151, 9)
        Me.TextBox_CNT.Name = "TextBox_CNT"
        Me.TextBox_CNT.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_CNT.TabIndex = 13
        Me.TextBox_CNT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Data9
        '
        Me.TextBox_Data9.Location = New System.Drawing.Point(63, 85)
        Me.TextBox_Data9.Name = "TextBox_Data9"
        Me.TextBox_Data9.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Data9.TabIndex = 19
        Me.TextBox_Data9.Text = "0"
        Me.TextBox_Data9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(96, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Counter"
        '
        'TextBox_Data10
        '
        Me.TextBox_Data10.Location = New System.Drawing.Point(119, 85)
        Me.TextBox_Data10.Name = "TextBox_Data10"
        Me.TextBox_Data10.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Data10.TabIndex = 20
        Me.TextBox_Data10.Text = "0"
        Me.TextBox_Data10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Data38
        '
        Me.TextBox_Data38.Location = New System.Drawing.Point(280, 246)
        Me.TextBox_Data38.Name = "TextBox_Data38"
        Me.TextBox_Data38.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Data38.TabIndex = 62
        Me.TextBox_Data38.Text = "0"
        Me.TextBox_Data38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(35, 116)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(13, 13)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "3"
        '
        'TextBox_Data37
        '
        Me.TextBox_Data37.Location = New System.Drawing.Point(224, 246)
        Me.TextBox_Data37.Name = "TextBox_Data37"
        Me.TextBox_Data37.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Data37.TabIndex = 61
        Me.TextBox_Data37.Text = "0"
        Me.TextBox_Data37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Data11
        '
        Me.TextBox_Data11.Location = New System.Drawing.Point(63, 111)
        Me.TextBox_Data11.Name = "TextBox_Data11"
        Me.TextBox_Data11.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Data11.TabIndex = 22
        Me.TextBox_Data11.Text = "0"
        Me.TextBox_Data11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(195, 249)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(19, 13)
        Me.Label17.TabIndex = 60
        Me.Label17.Text = "16"
        '
        'TextBox_Data12
        '
        Me.TextBox_Data12.Location = New System.Drawing.Point(119, 111)
        Me.TextBox_Data12.Name = "TextBox_Data12"
        Me.TextBox_Data12.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Data12.TabIndex = 23
        Me.TextBox_Data12.Text = "0"
        Me.TextBox_Data12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Data36
        '
        Me.TextBox_Data36.Location = New System.Drawing.Point(280, 218)
        Me.TextBox_Data36.Name = "TextBox_Data36"
        Me.TextBox_Data36.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Data36.TabIndex = 59
        Me.TextBox_Data36.Text = "0"
        Me.TextBox_Data36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(35, 142)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(13, 13)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "4"
        '
        'TextBox_Data35
        '
        Me.TextBox_Data35.Location = New System.Drawing.Point(224, 218)
        Me.TextBox_Data35.Name = "TextBox_Data35"
        Me.TextBox_Data35.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Data35.TabIndex = 58
        Me.TextBox_Data35.Text = "0"
        Me.TextBox_Data35.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Data13
        '
        Me.TextBox_Data13.Location = New System.Drawing.Point(63, 139)
        Me.TextBox_Data13.Name = "TextBox_Data13"
        Me.TextBox_Data13.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Data13.TabIndex = 25
        Me.TextBox_Data13.Text = "0"
        Me.TextBox_Data13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(195, 223)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(19, 13)
        Me.Label18.TabIndex = 57
        Me.Label18.Text = "15"
        '
        'TextBox_Data14
        '
        Me.TextBox_Data14.Location = New System.Drawing.Point(119, 139)
        Me.TextBox_Data14.Name = "TextBox_Data14"
        Me.TextBox_Data14.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Data14.TabIndex = 26
        Me.TextBox_Data14.Text = "0"
        Me.TextBox_Data14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Data34
        '
        Me.TextBox_Data34.Location = New System.Drawing.Point(280, 192)
        Me.TextBox_Data34.Name = "TextBox_Data34"
        Me.TextBox_Data34.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Data34.TabIndex = 56
        Me.TextBox_Data34.Text = "0"
        Me.TextBox_Data34.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(35, 168)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(13, 13)
        Me.Label16.TabIndex = 27
        Me.Label16.Text = "5"
        '
        'TextBox_Data33
        '
        Me.TextBox_Data33.Location = New System.Drawing.Point(224, 192)
        Me.TextBox_Data33.Name = "TextBox_Data33"
        Me.TextBox_Data33.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Data33.TabIndex = 55
        Me.TextBox_Data33.Text = "0"
        Me.TextBox_Data33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Data15
        '
        Me.TextBox_Data15.Location = New System.Drawing.Point(63, 165)
        Me.TextBox_Data15.Name = "TextBox_Data15"
        Me.TextBox_Data15.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Data15.TabIndex = 28
        Me.TextBox_Data15.Text = "0"
        Me.TextBox_Data15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(195, 195)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(19, 13)
        Me.Label19.TabIndex = 54
        Me.Label19.Text = "14"
        '
        'TextBox_Data16
        '
        Me.TextBox_Data16.Location = New System.Drawing.Point(119, 165)
        Me.TextBox_Data16.Name = "TextBox_Data16"
        Me.TextBox_Data16.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Data16.TabIndex = 29
        Me.TextBox_Data16.Text = "0"
        Me.TextBox_Data16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Data32
        '
        Me.TextBox_Data32.Location = New System.Drawing.Point(280, 164)
        Me.TextBox_Data32.Name = "TextBox_Data32"
        Me.TextBox_Data32.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Data32.TabIndex = 53
        Me.TextBox_Data32.Text = "0"
        Me.TextBox_Data32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(35, 196)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(13, 13)
        Me.Label15.TabIndex = 30
        Me.Label15.Text = "6"
        '
        'TextBox_Data31
        '
        Me.TextBox_Data31.Location = New System.Drawing.Point(224, 164)
        Me.TextBox_Data31.Name = "TextBox_Data31"
        Me.TextBox_Data31.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Data31.TabIndex = 52
        Me.TextBox_Data31.Text = "0"
        Me.TextBox_Data31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Data17
        '
        Me.TextBox_Data17.Location = New System.Drawing.Point(63, 193)
        Me.TextBox_Data17.Name = "TextBox_Data17"
        Me.TextBox_Data17.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Data17.TabIndex = 31
        Me.TextBox_Data17.Text = "0"
        Me.TextBox_Data17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(195, 167)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(19, 13)
        Me.Label20.TabIndex = 51
        Me.Label20.Text = "13"
        '
        'TextBox_Data18
        '
        Me.TextBox_Data18.Location = New System.Drawing.Point(119, 193)
        Me.TextBox_Data18.Name = "TextBox_Data18"
        Me.TextBox_Data18.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Data18.TabIndex = 32
        Me.TextBox_Data18.Text = "0"
        Me.TextBox_Data18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Data30
        '
        Me.TextBox_Data30.Location = New System.Drawing.Point(280, 139)
        Me.TextBox_Data30.Name = "TextBox_Data30"
        Me.TextBox_Data30.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Data30.TabIndex = 50
        Me.TextBox_Data30.Text = "0"
        Me.TextBox_Data30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(35, 224)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(13, 13)
        Me.Label14.TabIndex = 33
        Me.Label14.Text = "7"
        '
        'TextBox_Data29
        '
        Me.TextBox_Data29.Location = New System.Drawing.Point(224, 138)
        Me.TextBox_Data29.Name = "TextBox_Data29"
        Me.TextBox_Data29.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Data29.TabIndex = 49
        Me.TextBox_Data29.Text = "0"
        Me.TextBox_Data29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Data19
        '
        Me.TextBox_Data19.Location = New System.Drawing.Point(63, 219)
        Me.TextBox_Data19.Name = "TextBox_Data19"
        Me.TextBox_Data19.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Data19.TabIndex = 34
        Me.TextBox_Data19.Text = "0"
        Me.TextBox_Data19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(195, 141)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(19, 13)
        Me.Label21.TabIndex = 48
        Me.Label21.Text = "12"
        '
        'TextBox_Data20
        '
        Me.TextBox_Data20.Location = New System.Drawing.Point(119, 219)
        Me.TextBox_Data20.Name = "TextBox_Data20"
        Me.TextBox_Data20.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Data20.TabIndex = 35
        Me.TextBox_Data20.Text = "0"
        Me.TextBox_Data20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Data28
        '
        Me.TextBox_Data28.Location = New System.Drawing.Point(280, 109)
        Me.TextBox_Data28.Name = "TextBox_Data28"
        Me.TextBox_Data28.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Data28.TabIndex = 47
        Me.TextBox_Data28.Text = "0"
        Me.TextBox_Data28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(35, 250)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(13, 13)
        Me.Label13.TabIndex = 36
        Me.Label13.Text = "8"
        '
        'TextBox_Data27
        '
        Me.TextBox_Data27.Location = New System.Drawing.Point(224, 110)
        Me.TextBox_Data27.Name = "TextBox_Data27"
        Me.TextBox_Data27.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Data27.TabIndex = 46
        Me.TextBox_Data27.Text = "0"
        Me.TextBox_Data27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Data21
        '
        Me.TextBox_Data21.Location = New System.Drawing.Point(63, 247)
        Me.TextBox_Data21.Name = "TextBox_Data21"
        Me.TextBox_Data21.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Data21.TabIndex = 37
        Me.TextBox_Data21.Text = "0"
        Me.TextBox_Data21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(195, 115)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(19, 13)
        Me.Label22.TabIndex = 45
        Me.Label22.Text = "11"
        '
        'TextBox_Data22
        '
        Me.TextBox_Data22.Location = New System.Drawing.Point(119, 246)
        Me.TextBox_Data22.Name = "TextBox_Data22"
        Me.TextBox_Data22.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Data22.TabIndex = 38
        Me.TextBox_Data22.Text = "0"
        Me.TextBox_Data22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Data26
        '
        Me.TextBox_Data26.Location = New System.Drawing.Point(280, 84)
        Me.TextBox_Data26.Name = "TextBox_Data26"
        Me.TextBox_Data26.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Data26.TabIndex = 44
        Me.TextBox_Data26.Text = "0"
        Me.TextBox_Data26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(195, 59)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(13, 13)
        Me.Label24.TabIndex = 39
        Me.Label24.Text = "9"
        '
        'TextBox_Data25
        '
        Me.TextBox_Data25.Location = New System.Drawing.Point(224, 84)
        Me.TextBox_Data25.Name = "TextBox_Data25"
        Me.TextBox_Data25.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Data25.TabIndex = 43
        Me.TextBox_Data25.Text = "0"
        Me.TextBox_Data25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Data23
        '
        Me.TextBox_Data23.Location = New System.Drawing.Point(224, 56)
        Me.TextBox_Data23.Name = "TextBox_Data23"
        Me.TextBox_Data23.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Data23.TabIndex = 40
        Me.TextBox_Data23.Text = "0"
        Me.TextBox_Data23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(195, 87)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(19, 13)
        Me.Label23.TabIndex = 42
        Me.Label23.Text = "10"
        '
        'TextBox_Data24
        '
        Me.TextBox_Data24.Location = New System.Drawing.Point(280, 56)
        Me.TextBox_Data24.Name = "TextBox_Data24"
        Me.TextBox_Data24.Size = New System.Drawing.Size(50, 20)
        Me.TextBox_Data24.TabIndex = 41
        Me.TextBox_Data24.Text = "0"
        Me.TextBox_Data24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComboBox_Function
        '
        Me.ComboBox_Function.FormattingEnabled = True
        Me.ComboBox_Function.Items.AddRange(New Object() {"Select Function:", "01 - Read coil status", "02 - Read input status", "03 - Read holding registers", "04 - Read input register", "05 - Write single coil", "06 - Write single register", "15 - Write multiple coil", "16 - Write multiple registers"})
        Me.ComboBox_Function.Location = New System.Drawing.Point(64, 30)
        Me.ComboBox_Function.Name = "ComboBox_Function"
        Me.ComboBox_Function.Size = New System.Drawing.Size(160, 21)
        Me.ComboBox_Function.TabIndex = 68
        '
        'TextBox_Stop
        '
        Me.TextBox_Stop.Location = New System.Drawing.Point(681, 30)
        Me.TextBox_Stop.Name = "TextBox_Stop"
        Me.TextBox_Stop.Size = New System.Drawing.Size(75, 20)
        Me.TextBox_Stop.TabIndex = 67
        Me.TextBox_Stop.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button_Stop
        '
        Me.Button_Stop.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Stop.Location = New System.Drawing.Point(773, 29)
        Me.Button_Stop.Name = "Button_Stop"
        Me.Button_Stop.Size = New System.Drawing.Size(75, 21)
        Me.Button_Stop.TabIndex = 66
        Me.Button_Stop.Text = "Stop"
        Me.Button_Stop.UseVisualStyleBackColor = True
        '
        'CheckBox_StopOnError
        '
        Me.CheckBox_StopOnError.AutoSize = True
        Me.CheckBox_StopOnError.Location = New System.Drawing.Point(587, 33)
        Me.CheckBox_StopOnError.Name = "CheckBox_StopOnError"
        Me.CheckBox_StopOnError.Size = New System.Drawing.Size(88, 17)
        Me.CheckBox_StopOnError.TabIndex = 65
        Me.CheckBox_StopOnError.Text = "Stop on Error"
        Me.CheckBox_StopOnError.UseVisualStyleBackColor = True
        '
        'Button_Loop
        '
        Me.Button_Loop.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Loop.Location = New System.Drawing.Point(502, 29)
        Me.Button_Loop.Name = "Button_Loop"
        Me.Button_Loop.Size = New System.Drawing.Size(75, 39)
        Me.Button_Loop.TabIndex = 64
        Me.Button_Loop.Text = "Loop"
        Me.Button_Loop.UseVisualStyleBackColor = True
        '
        'Button_Send
        '
        Me.Button_Send.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Send.Location = New System.Drawing.Point(400, 29)
        Me.Button_Send.Name = "Button_Send"
        Me.Button_Send.Size = New System.Drawing.Size(75, 21)
        Me.Button_Send.TabIndex = 63
        Me.Button_Send.Text = "Send"
        Me.Button_Send.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(306, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Number"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(243, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Start"
        '
        'TextBox_ADD
        '
        Me.TextBox_ADD.Location = New System.Drawing.Point(11, 31)
        Me.TextBox_ADD.Name = "TextBox_ADD"
        Me.TextBox_ADD.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_ADD.TabIndex = 1
        Me.TextBox_ADD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Address"
        '
        'TextBox_Footer
        '
        Me.TextBox_Footer.Location = New System.Drawing.Point(11, 401)
        Me.TextBox_Footer.Multiline = True
        Me.TextBox_Footer.Name = "TextBox_Footer"
        Me.TextBox_Footer.Size = New System.Drawing.Size(578, 96)
        Me.TextBox_Footer.TabIndex = 1
        '
        'Panel_multi_03_04
        '
        Me.Panel_multi_03_04.Controls.Add(Me.btn_set)
        Me.Panel_multi_03_04.Controls.Add(Me.btn_set_same)
        Me.Panel_multi_03_04.Controls.Add(Me.cmb_in_31)
        Me.Panel_multi_03_04.Controls.Add(Me.cmb_in_30)
        Me.Panel_multi_03_04.Controls.Add(Me.cmb_in_29)
        Me.Panel_multi_03_04.Controls.Add(Me.cmb_in_28)
        Me.Panel_multi_03_04.Controls.Add(Me.cmb_in_27)
        Me.Panel_multi_03_04.Controls.Add(Me.cmb_in_26)
        Me.Panel_multi_03_04.Controls.Add(Me.cmb_in_25)
        Me.Panel_multi_03_04.Controls.Add(Me.cmb_in_24)
        Me.Panel_multi_03_04.Controls.Add(Me.Txt_data_31)
        Me.Panel_multi_03_04.Controls.Add(Me.Txt_data_30)
        Me.Panel_multi_03_04.Controls.Add(Me.Txt_data_29)
        Me.Panel_multi_03_04.Controls.Add(Me.Txt_data_28)
        Me.Panel_multi_03_04.Controls.Add(Me.Txt_data_27)
        Me.Panel_multi_03_04.Controls.Add(Me.Txt_data_26)
        Me.Panel_multi_03_04.Controls.Add(Me.Txt_data_25)
        Me.Panel_multi_03_04.Controls.Add(Me.Txt_data_24)
        Me.Panel_multi_03_04.Controls.Add(Me.cmb_in_23)
        Me.Panel_multi_03_04.Controls.Add(Me.cmb_in_22)
        Me.Panel_multi_03_04.Controls.Add(Me.cmb_in_21)
        Me.Panel_multi_03_04.Controls.Add(Me.cmb_in_20)
        Me.Panel_multi_03_04.Controls.Add(Me.cmb_in_19)
        Me.Panel_multi_03_04.Controls.Add(Me.cmb_in_18)
        Me.Panel_multi_03_04.Controls.Add(Me.cmb_in_17)
        Me.Panel_multi_03_04.Controls.Add(Me.cmb_in_16)
        Me.Panel_multi_03_04.Controls.Add(Me.Txt_data_23)
        Me.Panel_multi_03_04.Controls.Add(Me.Txt_data_22)
        Me.Panel_multi_03_04.Controls.Add(Me.Txt_data_21)
        Me.Panel_multi_03_04.Controls.Add(Me.Txt_data_20)
        Me.Panel_multi_03_04.Controls.Add(Me.Txt_data_19)
        Me.Panel_multi_03_04.Controls.Add(Me.Txt_data_18)
        Me.Panel_multi_03_04.Controls.Add(Me.Txt_data_17)
        Me.Panel_multi_03_04.Controls.Add(Me.Txt_data_16)
        Me.Panel_multi_03_04.Controls.Add(Me.cmb_in_15)
        Me.Panel_multi_03_04.Controls.Add(Me.cmb_in_14)
        Me.Panel_multi_03_04.Controls.Add(Me.cmb_in_13)
        Me.Panel_multi_03_04.Controls.Add(Me.cmb_in_12)
        Me.Panel_multi_03_04.Controls.Add(Me.cmb_in_11)
        Me.Panel_multi_03_04.Controls.Add(Me.cmb_in_10)
        Me.Panel_multi_03_04.Controls.Add(Me.cmb_in_9)
        Me.Panel_multi_03_04.Controls.Add(Me.cmb_in_8)
        Me.Panel_multi_03_04.Controls.Add(Me.cmb_in_7)
        Me.Panel_multi_03_04.Controls.Add(Me.cmb_in_6)
        Me.Panel_multi_03_04.Controls.Add(Me.cmb_in_5)
        Me.Panel_multi_03_04.Controls.Add(Me.cmb_in_4)
        Me.Panel_multi_03_04.Controls.Add(Me.cmb_in_3)
        Me.Panel_multi_03_04.Controls.Add(Me.cmb_in_2)
        Me.Panel_multi_03_04.Controls.Add(Me.cmb_in_1)
        Me.Panel_multi_03_04.Controls.Add(Me.cmb_in_0)
        Me.Panel_multi_03_04.Controls.Add(Me.Txt_data_15)
        Me.Panel_multi_03_04.Controls.Add(Me.Txt_data_14)
        Me.Panel_multi_03_04.Controls.Add(Me.Txt_data_13)
        Me.Panel_multi_03_04.Controls.Add(Me.Txt_data_12)
        Me.Panel_multi_03_04.Controls.Add(Me.Txt_data_11)
        Me.Panel_multi_03_04.Controls.Add(Me.Txt_data_10)
        Me.Panel_multi_03_04.Controls.Add(Me.Txt_data_9)
        Me.Panel_multi_03_04.Controls.Add(Me.Txt_data_8)
        Me.Panel_multi_03_04.Controls.Add(Me.Txt_data_7)
        Me.Panel_multi_03_04.Controls.Add(Me.Txt_data_6)
        Me.Panel_multi_03_04.Controls.Add(Me.Txt_data_5)
        Me.Panel_multi_03_04.Controls.Add(Me.Txt_data_4)
        Me.Panel_multi_03_04.Controls.Add(Me.Txt_data_3)
        Me.Panel_multi_03_04.Controls.Add(Me.Txt_data_2)
        Me.Panel_multi_03_04.Controls.Add(Me.Txt_data_1)
        Me.Panel_multi_03_04.Controls.Add(Me.Label50)
        Me.Panel_multi_03_04.Controls.Add(Me.Label51)
        Me.Panel_multi_03_04.Controls.Add(Me.Label52)
        Me.Panel_multi_03_04.Controls.Add(Me.Label53)
        Me.Panel_multi_03_04.Controls.Add(Me.Label54)
        Me.Panel_multi_03_04.Controls.Add(Me.Label55)
        Me.Panel_multi_03_04.Controls.Add(Me.Label56)
        Me.Panel_multi_03_04.Controls.Add(Me.Label57)
        Me.Panel_multi_03_04.Controls.Add(Me.Label42)
        Me.Panel_multi_03_04.Controls.Add(Me.Label43)
        Me.Panel_multi_03_04.Controls.Add(Me.Label44)
        Me.Panel_multi_03_04.Controls.Add(Me.Label45)
        Me.Panel_multi_03_04.Controls.Add(Me.Label46)
        Me.Panel_multi_03_04.Controls.Add(Me.Label47)
        Me.Panel_multi_03_04.Controls.Add(Me.Label48)
        Me.Panel_multi_03_04.Controls.Add(Me.Label49)
        Me.Panel_multi_03_04.Controls.Add(Me.Label34)
        Me.Panel_multi_03_04.Controls.Add(Me.Label35)
        Me.Panel_multi_03_04.Controls.Add(Me.Label36)
        Me.Panel_multi_03_04.Controls.Add(Me.Label37)
        Me.Panel_multi_03_04.Controls.Add(Me.Label38)
        Me.Panel_multi_03_04.Controls.Add(Me.Label39)
        Me.Panel_multi_03_04.Controls.Add(Me.Label40)
        Me.Panel_multi_03_04.Controls.Add(Me.Label41)
        Me.Panel_multi_03_04.Controls.Add(Me.Label26)
        Me.Panel_multi_03_04.Controls.Add(Me.Label27)
        Me.Panel_multi_03_04.Controls.Add(Me.Label28)
        Me.Panel_multi_03_04.Controls.Add(Me.Label29)
        Me.Panel_multi_03_04.Controls.Add(Me.Label30)
        Me.Panel_multi_03_04.Controls.Add(Me.Label31)
        Me.Panel_multi_03_04.Controls.Add(Me.Label32)
        Me.Panel_multi_03_04.Controls.Add(Me.Label33)
        Me.Panel_multi_03_04.Controls.Add(Me.Txt_data_0)
        Me.Panel_multi_03_04.Controls.Add(Me.Label100)
        Me.Panel_multi_03_04.Controls.Add(Me.Label101)
        Me.Panel_multi_03_04.Location = New System.Drawing.Point(230, 74)
        Me.Panel_multi_03_04.Name = "Panel_multi_03_04"
        Me.Panel_multi_03_04.Size = New System.Drawing.Size(1077, 275)
        Me.Panel_multi_03_04.TabIndex = 103
        '
        'btn_set
        '
        Me.btn_set.Location = New System.Drawing.Point(822, 12)
        Me.btn_set.Name = "btn_set"
        Me.btn_set.Size = New System.Drawing.Size(92, 21)
        Me.btn_set.TabIndex = 160
        Me.btn_set.Text = "Set Comm Par"
        Me.btn_set.UseVisualStyleBackColor = True
        '
        'btn_set_same
        '
        Me.btn_set_same.Location = New System.Drawing.Point(938, 12)
        Me.btn_set_same.Name = "btn_set_same"
        Me.btn_set_same.Size = New System.Drawing.Size(92, 21)
        Me.btn_set_same.TabIndex = 159
        Me.btn_set_same.Text = "Set Type Reg="
        Me.btn_set_same.UseVisualStyleBackColor = True
        '
        'cmb_in_31
        '
        Me.cmb_in_31.FormattingEnabled = True
        Me.cmb_in_31.Location = New System.Drawing.Point(955, 244)
        Me.cmb_in_31.Name = "cmb_in_31"
        Me.cmb_in_31.Size = New System.Drawing.Size(110, 21)
        Me.cmb_in_31.TabIndex = 157
        '
        'cmb_in_30
        '
        Me.cmb_in_30.FormattingEnabled = True
        Me.cmb_in_30.Location = New System.Drawing.Point(955, 217)
        Me.cmb_in_30.Name = "cmb_in_30"
        Me.cmb_in_30.Size = New System.Drawing.Size(110, 21)
        Me.cmb_in_30.TabIndex = 156
        '
        'cmb_in_29
        '
        Me.cmb_in_29.FormattingEnabled = True
        Me.cmb_in_29.Location = New System.Drawing.Point(955, 190)
        Me.cmb_in_29.Name = "cmb_in_29"
        Me.cmb_in_29.Size = New System.Drawing.Size(110, 21)
        Me.cmb_in_29.TabIndex = 155
        '
        'cmb_in_28
        '
        Me.cmb_in_28.FormattingEnabled = True
        Me.cmb_in_28.Location = New System.Drawing.Point(955, 163)
        Me.cmb_in_28.Name = "cmb_in_28"
        Me.cmb_in_28.Size = New System.Drawing.Size(110, 21)
        Me.cmb_in_28.TabIndex = 154
        '
        'cmb_in_27
        '
        Me.cmb_in_27.FormattingEnabled = True
        Me.cmb_in_27.Location = New System.Drawing.Point(955, 136)
        Me.cmb_in_27.Name = "cmb_in_27"
        Me.cmb_in_27.Size = New System.Drawing.Size(110, 21)
        Me.cmb_in_27.TabIndex = 153
        '
        'cmb_in_26
        '
        Me.cmb_in_26.FormattingEnabled = True
        Me.cmb_in_26.Location = New System.Drawing.Point(955, 109)
        Me.cmb_in_26.Name = "cmb_in_26"
        Me.cmb_in_26.Size = New System.Drawing.Size(110, 21)
        Me.cmb_in_26.TabIndex = 152
        '
        'cmb_in_25
        '
        Me.cmb_in_25.FormattingEnabled = True
        Me.cmb_in_25.Location = New System.Drawing.Point(955, 82)
        Me.cmb_in_25.Name = "cmb_in_25"
        Me.cmb_in_25.Size = New System.Drawing.Size(110, 21)
        Me.cmb_in_25.TabIndex = 151
        '
        'cmb_in_24
        '
        Me.cmb_in_24.FormattingEnabled = True
        Me.cmb_in_24.Location = New System.Drawing.Point(955, 55)
        Me.cmb_in_24.Name = "cmb_in_24"
        Me.cmb_in_24.Size = New System.Drawing.Size(110, 21)
        Me.cmb_in_24.TabIndex = 150
        '
        'Txt_data_31
        '
        Me.Txt_data_31.Location = New System.Drawing.Point(839, 245)
        Me.Txt_data_31.Name = "Txt_data_31"
        Me.Txt_data_31.Size = New System.Drawing.Size(110, 20)
        Me.Txt_data_31.TabIndex = 149
        Me.Txt_data_31.Tag = ""
        Me.Txt_data_31.Text = "0"
        Me.Txt_data_31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_data_30
        '
        Me.Txt_data_30.Location = New System.Drawing.Point(839, 217)
        Me.Txt_data_30.Name = "Txt_data_30"
        Me.Txt_data_30.Size = New System.Drawing.Size(110, 20)
        Me.Txt_data_30.TabIndex = 148
        Me.Txt_data_30.Tag = ""
        Me.Txt_data_30.Text = "0"
        Me.Txt_data_30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_data_29
        '
        Me.Txt_data_29.Location = New System.Drawing.Point(839, 192)
        Me.Txt_data_29.Name = "Txt_data_29"
        Me.Txt_data_29.Size = New System.Drawing.Size(110, 20)
        Me.Txt_data_29.TabIndex = 147
        Me.Txt_data_29.Tag = ""
        Me.Txt_data_29.Text = "0"
        Me.Txt_data_29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_data_28
        '
        Me.Txt_data_28.Location = New System.Drawing.Point(839, 164)
        Me.Txt_data_28.Name = "Txt_data_28"
        Me.Txt_data_28.Size = New System.Drawing.Size(110, 20)
        Me.Txt_data_28.TabIndex = 146
        Me.Txt_data_28.Tag = ""
        Me.Txt_data_28.Text = "0"
        Me.Txt_data_28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_data_27
        '
        Me.Txt_data_27.Location = New System.Drawing.Point(839, 138)
        Me.Txt_data_27.Name = "Txt_data_27"
        Me.Txt_data_27.Size = New System.Drawing.Size(110, 20)
        Me.Txt_data_27.TabIndex = 145
        Me.Txt_data_27.Tag = ""
        Me.Txt_data_27.Text = "0"
        Me.Txt_data_27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_data_26
        '
        Me.Txt_data_26.Location = New System.Drawing.Point(839, 109)
        Me.Txt_data_26.Name = "Txt_data_26"
        Me.Txt_data_26.Size = New System.Drawing.Size(110, 20)
        Me.Txt_data_26.TabIndex = 144
        Me.Txt_data_26.Tag = ""
        Me.Txt_data_26.Text = "0"
        Me.Txt_data_26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_data_25
        '
        Me.Txt_data_25.Location = New System.Drawing.Point(839, 83)
        Me.Txt_data_25.Name = "Txt_data_25"
        Me.Txt_data_25.Size = New System.Drawing.Size(110, 20)
        Me.Txt_data_25.TabIndex = 143
        Me.Txt_data_25.Tag = ""
        Me.Txt_data_25.Text = "0"
        Me.Txt_data_25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_data_24
        '
        Me.Txt_data_24.Location = New System.Drawing.Point(839, 56)
        Me.Txt_data_24.Name = "Txt_data_24"
        Me.Txt_data_24.Size = New System.Drawing.Size(110, 20)
        Me.Txt_data_24.TabIndex = 142
        Me.Txt_data_24.Tag = ""
        Me.Txt_data_24.Text = "0"
        Me.Txt_data_24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmb_in_23
        '
        Me.cmb_in_23.FormattingEnabled = True
        Me.cmb_in_23.Location = New System.Drawing.Point(689, 245)
        Me.cmb_in_23.Name = "cmb_in_23"
        Me.cmb_in_23.Size = New System.Drawing.Size(110, 21)
        Me.cmb_in_23.TabIndex = 141
        '
        'cmb_in_22
        '
        Me.cmb_in_22.FormattingEnabled = True
        Me.cmb_in_22.Location = New System.Drawing.Point(689, 218)
        Me.cmb_in_22.Name = "cmb_in_22"
        Me.cmb_in_22.Size = New System.Drawing.Size(110, 21)
        Me.cmb_in_22.TabIndex = 140
        '
        'cmb_in_21
        '
        Me.cmb_in_21.FormattingEnabled = True
        Me.cmb_in_21.Location = New System.Drawing.Point(689, 191)
        Me.cmb_in_21.Name = "cmb_in_21"
        Me.cmb_in_21.Size = New System.Drawing.Size(110, 21)
        Me.cmb_in_21.TabIndex = 139
        '
        'cmb_in_20
        '
        Me.cmb_in_20.FormattingEnabled = True
        Me.cmb_in_20.Location = New System.Drawing.Point(689, 164)
        Me.cmb_in_20.Name = "cmb_in_20"
        Me.cmb_in_20.Size = New System.Drawing.Size(110, 21)
        Me.cmb_in_20.TabIndex = 138
        '
        'cmb_in_19
        '
        Me.cmb_in_19.FormattingEnabled = True
        Me.cmb_in_19.Location = New System.Drawing.Point(689, 137)
        Me.cmb_in_19.Name = "cmb_in_19"
        Me.cmb_in_19.Size = New System.Drawing.Size(110, 21)
        Me.cmb_in_19.TabIndex = 137
        '
        'cmb_in_18
        '
        Me.cmb_in_18.FormattingEnabled = True
        Me.cmb_in_18.Location = New System.Drawing.Point(689, 110)
        Me.cmb_in_18.Name = "cmb_in_18"
        Me.cmb_in_18.Size = New System.Drawing.Size(110, 21)
        Me.cmb_in_18.TabIndex = 136
        '
        'cmb_in_17
        '
        Me.cmb_in_17.FormattingEnabled = True
        Me.cmb_in_17.Location = New System.Drawing.Point(689, 83)
        Me.cmb_in_17.Name = "cmb_in_17"
        Me.cmb_in_17.Size = New System.Drawing.Size(110, 21)
        Me.cmb_in_17.TabIndex = 135
        '
        'cmb_in_16
        '
        Me.cmb_in_16.FormattingEnabled = True
        Me.cmb_in_16.Location = New System.Drawing.Point(689, 56)
        Me.cmb_in_16.Name = "cmb_in_16"
        Me.cmb_in_16.Size = New System.Drawing.Size(110, 21)
        Me.cmb_in_16.TabIndex = 134
        '
        'Txt_data_23
        '
        Me.Txt_data_23.Location = New System.Drawing.Point(573, 246)
        Me.Txt_data_23.Name = "Txt_data_23"
        Me.Txt_data_23.Size = New System.Drawing.Size(110, 20)
        Me.Txt_data_23.TabIndex = 133
        Me.Txt_data_23.Tag = ""
        Me.Txt_data_23.Text = "0"
        Me.Txt_data_23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_data_22
        '
        Me.Txt_data_22.Location = New System.Drawing.Point(573, 218)
        Me.Txt_data_22.Name = "Txt_data_22"
        Me.Txt_data_22.Size = New System.Drawing.Size(110, 20)
        Me.Txt_data_22.TabIndex = 132
        Me.Txt_data_22.Tag = ""
        Me.Txt_data_22.Text = "0"
        Me.Txt_data_22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_data_21
        '
        Me.Txt_data_21.Location = New System.Drawing.Point(573, 193)
        Me.Txt_data_21.Name = "Txt_data_21"
        Me.Txt_data_21.Size = New System.Drawing.Size(110, 20)
        Me.Txt_data_21.TabIndex = 131
        Me.Txt_data_21.Tag = ""
        Me.Txt_data_21.Text = "0"
        Me.Txt_data_21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_data_20
        '
        Me.Txt_data_20.Location = New System.Drawing.Point(573, 165)
        Me.Txt_data_20.Name = "Txt_data_20"
        Me.Txt_data_20.Size = New System.Drawing.Size(110, 20)
        Me.Txt_data_20.TabIndex = 130
        Me.Txt_data_20.Tag = ""
        Me.Txt_data_20.Text = "0"
        Me.Txt_data_20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_data_19
        '
        Me.Txt_data_19.Location = New System.Drawing.Point(573, 139)
        Me.Txt_data_19.Name = "Txt_data_19"
        Me.Txt_data_19.Size = New System.Drawing.Size(110, 20)
        Me.Txt_data_19.TabIndex = 129
        Me.Txt_data_19.Tag = ""
        Me.Txt_data_19.Text = "0"
        Me.Txt_data_19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_data_18
        '
        Me.Txt_data_18.Location = New System.Drawing.Point(573, 110)
        Me.Txt_data_18.Name = "Txt_data_18"
        Me.Txt_data_18.Size = New System.Drawing.Size(110, 20)
        Me.Txt_data_18.TabIndex = 128
        Me.Txt_data_18.Tag = ""
        Me.Txt_data_18.Text = "0"
        Me.Txt_data_18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_data_17
        '
        Me.Txt_data_17.Location = New System.Drawing.Point(573, 84)
        Me.Txt_data_17.Name = "Txt_data_17"
        Me.Txt_data_17.Size = New System.Drawing.Size(110, 20)
        Me.Txt_data_17.TabIndex = 127
        Me.Txt_data_17.Tag = ""
        Me.Txt_data_17.Text = "0"
        Me.Txt_data_17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_data_16
        '
        Me.Txt_data_16.Location = New System.Drawing.Point(573, 57)
        Me.Txt_data_16.Name = "Txt_data_16"
        Me.Txt_data_16.Size = New System.Drawing.Size(110, 20)
        Me.Txt_data_16.TabIndex = 126
        Me.Txt_data_16.Tag = ""
        Me.Txt_data_16.Text = "0"
        Me.Txt_data_16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmb_in_15
        '
        Me.cmb_in_15.FormattingEnabled = True
        Me.cmb_in_15.Location = New System.Drawing.Point(423, 246)
        Me.cmb_in_15.Name = "cmb_in_15"
        Me.cmb_in_15.Size = New System.Drawing.Size(110, 21)
        Me.cmb_in_15.TabIndex = 125
        '
        'cmb_in_14
        '
        Me.cmb_in_14.FormattingEnabled = True
        Me.cmb_in_14.Location = New System.Drawing.Point(423, 219)
        Me.cmb_in_14.Name = "cmb_in_14"
        Me.cmb_in_14.Size = New System.Drawing.Size(110, 21)
        Me.cmb_in_14.TabIndex = 124
        '
        'cmb_in_13
        '
        Me.cmb_in_13.FormattingEnabled = True
        Me.cmb_in_13.Location = New System.Drawing.Point(423, 192)
        Me.cmb_in_13.Name = "cmb_in_13"
        Me.cmb_in_13.Size = New System.Drawing.Size(110, 21)
        Me.cmb_in_13.TabIndex = 123
        '
        'cmb_in_12
        '
        Me.cmb_in_12.FormattingEnabled = True
        Me.cmb_in_12.Location = New System.Drawing.Point(423, 165)
        Me.cmb_in_12.Name = "cmb_in_12"
        Me.cmb_in_12.Size = New System.Drawing.Size(110, 21)
        Me.cmb_in_12.TabIndex = 122
        '
        'cmb_in_11
        '
        Me.cmb_in_11.FormattingEnabled = True
        Me.cmb_in_11.Location = New System.Drawing.Point(423, 138)
        Me.cmb_in_11.Name = "cmb_in_11"
        Me.cmb_in_11.Size = New System.Drawing.Size(110, 21)
        Me.cmb_in_11.TabIndex = 121
        '
        'cmb_in_10
        '
        Me.cmb_in_10.FormattingEnabled = True
        Me.cmb_in_10.Location = New System.Drawing.Point(423, 111)
        Me.cmb_in_10.Name = "cmb_in_10"
        Me.cmb_in_10.Size = New System.Drawing.Size(110, 21)
        Me.cmb_in_10.TabIndex = 120
        '
        'cmb_in_9
        '
        Me.cmb_in_9.FormattingEnabled = True
        Me.cmb_in_9.Location = New System.Drawing.Point(423, 84)
        Me.cmb_in_9.Name = "cmb_in_9"
        Me.cmb_in_9.Size = New System.Drawing.Size(110, 21)
        Me.cmb_in_9.TabIndex = 119
        '
        'cmb_in_8
        '
        Me.cmb_in_8.FormattingEnabled = True
        Me.cmb_in_8.Location = New System.Drawing.Point(423, 57)
        Me.cmb_in_8.Name = "cmb_in_8"
        Me.cmb_in_8.Size = New System.Drawing.Size(110, 21)
        Me.cmb_in_8.TabIndex = 118
        '
        'cmb_in_7
        '
        Me.cmb_in_7.FormattingEnabled = True
        Me.cmb_in_7.Location = New System.Drawing.Point(157, 245)
        Me.cmb_in_7.Name = "cmb_in_7"
        Me.cmb_in_7.Size = New System.Drawing.Size(110, 21)
        Me.cmb_in_7.TabIndex = 117
        '
        'cmb_in_6
        '
        Me.cmb_in_6.FormattingEnabled = True
        Me.cmb_in_6.Location = New System.Drawing.Point(157, 218)
        Me.cmb_in_6.Name = "cmb_in_6"
        Me.cmb_in_6.Size = New System.Drawing.Size(110, 21)
        Me.cmb_in_6.TabIndex = 116
        '
        'cmb_in_5
        '
        Me.cmb_in_5.FormattingEnabled = True
        Me.cmb_in_5.Location = New System.Drawing.Point(157, 191)
        Me.cmb_in_5.Name = "cmb_in_5"
        Me.cmb_in_5.Size = New System.Drawing.Size(110, 21)
        Me.cmb_in_5.TabIndex = 115
        '
        'cmb_in_4
        '
        Me.cmb_in_4.FormattingEnabled = True
        Me.cmb_in_4.Location = New System.Drawing.Point(157, 164)
        Me.cmb_in_4.Name = "cmb_in_4"
        Me.cmb_in_4.Size = New System.Drawing.Size(110, 21)
        Me.cmb_in_4.TabIndex = 114
        '
        'cmb_in_3
        '
        Me.cmb_in_3.FormattingEnabled = True
        Me.cmb_in_3.Location = New System.Drawing.Point(157, 137)
        Me.cmb_in_3.Name = "cmb_in_3"
        Me.cmb_in_3.Size = New System.Drawing.Size(110, 21)
        Me.cmb_in_3.TabIndex = 113
        '
        'cmb_in_2
        '
        Me.cmb_in_2.FormattingEnabled = True
        Me.cmb_in_2.Location = New System.Drawing.Point(157, 110)
        Me.cmb_in_2.Name = "cmb_in_2"
        Me.cmb_in_2.Size = New System.Drawing.Size(110, 21)
        Me.cmb_in_2.TabIndex = 112
        '
        'cmb_in_1
        '
        Me.cmb_in_1.FormattingEnabled = True
        Me.cmb_in_1.Location = New System.Drawing.Point(157, 83)
        Me.cmb_in_1.Name = "cmb_in_1"
        Me.cmb_in_1.Size = New System.Drawing.Size(110, 21)
        Me.cmb_in_1.TabIndex = 111
        '
        'cmb_in_0
        '
        Me.cmb_in_0.FormattingEnabled = True
        Me.cmb_in_0.Location = New System.Drawing.Point(157, 56)
        Me.cmb_in_0.Name = "cmb_in_0"
        Me.cmb_in_0.Size = New System.Drawing.Size(110, 21)
        Me.cmb_in_0.TabIndex = 110
        '
        'Txt_data_15
        '
        Me.Txt_data_15.Location = New System.Drawing.Point(307, 246)
        Me.Txt_data_15.Name = "Txt_data_15"
        Me.Txt_data_15.Size = New System.Drawing.Size(110, 20)
        Me.Txt_data_15.TabIndex = 109
        Me.Txt_data_15.Tag = ""
        Me.Txt_data_15.Text = "0"
        Me.Txt_data_15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_data_14
        '
        Me.Txt_data_14.Location = New System.Drawing.Point(307, 218)
        Me.Txt_data_14.Name = "Txt_data_14"
        Me.Txt_data_14.Size = New System.Drawing.Size(110, 20)
        Me.Txt_data_14.TabIndex = 108
        Me.Txt_data_14.Tag = ""
        Me.Txt_data_14.Text = "0"
        Me.Txt_data_14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_data_13
        '
        Me.Txt_data_13.Location = New System.Drawing.Point(307, 193)
        Me.Txt_data_13.Name = "Txt_data_13"
        Me.Txt_data_13.Size = New System.Drawing.Size(110, 20)
        Me.Txt_data_13.TabIndex = 107
        Me.Txt_data_13.Tag = ""
        Me.Txt_data_13.Text = "0"
        Me.Txt_data_13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_data_12
        '
        Me.Txt_data_12.Location = New System.Drawing.Point(307, 165)
        Me.Txt_data_12.Name = "Txt_data_12"
        Me.Txt_data_12.Size = New System.Drawing.Size(110, 20)
        Me.Txt_data_12.TabIndex = 106
        Me.Txt_data_12.Tag = ""
        Me.Txt_data_12.Text = "0"
        Me.Txt_data_12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_data_11
        '
        Me.Txt_data_11.Location = New System.Drawing.Point(307, 139)
        Me.Txt_data_11.Name = "Txt_data_11"
        Me.Txt_data_11.Size = New System.Drawing.Size(110, 20)
        Me.Txt_data_11.TabIndex = 105
        Me.Txt_data_11.Tag = ""
        Me.Txt_data_11.Text = "0"
        Me.Txt_data_11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_data_10
        '
        Me.Txt_data_10.Location = New System.Drawing.Point(307, 110)
        Me.Txt_data_10.Name = "Txt_data_10"
        Me.Txt_data_10.Size = New System.Drawing.Size(110, 20)
        Me.Txt_data_10.TabIndex = 104
        Me.Txt_data_10.Tag = ""
        Me.Txt_data_10.Text = "0"
        Me.Txt_data_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_data_9
        '
        Me.Txt_data_9.Location = New System.Drawing.Point(307, 84)
        Me.Txt_data_9.Name = "Txt_data_9"
        Me.Txt_data_9.Size = New System.Drawing.Size(110, 20)
        Me.Txt_data_9.TabIndex = 103
        Me.Txt_data_9.Tag = ""
        Me.Txt_data_9.Text = "0"
        Me.Txt_data_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_data_8
        '
        Me.Txt_data_8.Location = New System.Drawing.Point(307, 57)
        Me.Txt_data_8.Name = "Txt_data_8"
        Me.Txt_data_8.Size = New System.Drawing.Size(110, 20)
        Me.Txt_data_8.TabIndex = 102
        Me.Txt_data_8.Tag = ""
        Me.Txt_data_8.Text = "0"
        Me.Txt_data_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_data_7
        '
        Me.Txt_data_7.Location = New System.Drawing.Point(41, 245)
        Me.Txt_data_7.Name = "Txt_data_7"
        Me.Txt_data_7.Size = New System.Drawing.Size(110, 20)
        Me.Txt_data_7.TabIndex = 101
        Me.Txt_data_7.Tag = ""
        Me.Txt_data_7.Text = "0"
        Me.Txt_data_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_data_6
        '
        Me.Txt_data_6.Location = New System.Drawing.Point(41, 218)
        Me.Txt_data_6.Name = "Txt_data_6"
        Me.Txt_data_6.Size = New System.Drawing.Size(110, 20)
        Me.Txt_data_6.TabIndex = 100
        Me.Txt_data_6.Tag = ""
        Me.Txt_data_6.Text = "0"
        Me.Txt_data_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_data_5
        '
        Me.Txt_data_5.Location = New System.Drawing.Point(41, 191)
        Me.Txt_data_5.Name = "Txt_data_5"
        Me.Txt_data_5.Size = New System.Drawing.Size(110, 20)
        Me.Txt_data_5.TabIndex = 99
        Me.Txt_data_5.Tag = ""
        Me.Txt_data_5.Text = "0"
        Me.Txt_data_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_data_4
        '
        Me.Txt_data_4.Location = New System.Drawing.Point(41, 164)
        Me.Txt_data_4.Name = "Txt_data_4"
        Me.Txt_data_4.Size = New System.Drawing.Size(110, 20)
        Me.Txt_data_4.TabIndex = 98
        Me.Txt_data_4.Tag = ""
        Me.Txt_data_4.Text = "0"
        Me.Txt_data_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_data_3
        '
        Me.Txt_data_3.Location = New System.Drawing.Point(41, 137)
        Me.Txt_data_3.Name = "Txt_data_3"
        Me.Txt_data_3.Size = New System.Drawing.Size(110, 20)
        Me.Txt_data_3.TabIndex = 97
        Me.Txt_data_3.Tag = ""
        Me.Txt_data_3.Text = "0"
        Me.Txt_data_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_data_2
        '
        Me.Txt_data_2.Location = New System.Drawing.Point(41, 110)
        Me.Txt_data_2.Name = "Txt_data_2"
        Me.Txt_data_2.Size = New System.Drawing.Size(110, 20)
        Me.Txt_data_2.TabIndex = 96
        Me.Txt_data_2.Tag = ""
        Me.Txt_data_2.Text = "0"
        Me.Txt_data_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Txt_data_1
        '
        Me.Txt_data_1.Location = New System.Drawing.Point(41, 83)
        Me.Txt_data_1.Name = "Txt_data_1"
        Me.Txt_data_1.Size = New System.Drawing.Size(110, 20)
        Me.Txt_data_1.TabIndex = 95
        Me.Txt_data_1.Tag = ""
        Me.Txt_data_1.Text = "0"
        Me.Txt_data_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(801, 59)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(19, 13)
        Me.Label50.TabIndex = 87
        Me.Label50.Text = "25"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(801, 86)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(19, 13)
        Me.Label51.TabIndex = 88
        Me.Label51.Text = "26"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(801, 113)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(19, 13)
        Me.Label52.TabIndex = 89
        Me.Label52.Text = "27"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(801, 140)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(19, 13)
        Me.Label53.TabIndex = 90
        Me.Label53.Text = "28"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(801, 167)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(19, 13)
        Me.Label54.TabIndex = 91
        Me.Label54.Text = "29"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(801, 194)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(19, 13)
        Me.Label55.TabIndex = 92
        Me.Label55.Text = "30"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(801, 221)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(19, 13)
        Me.Label56.TabIndex = 93
        Me.Label56.Text = "31"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(801, 248)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(19, 13)
        Me.Label57.TabIndex = 94
        Me.Label57.Text = "32"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(536, 60)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(19, 13)
        Me.Label42.TabIndex = 79
        Me.Label42.Text = "17"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(536, 87)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(19, 13)
        Me.Label43.TabIndex = 80
        Me.Label43.Text = "18"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(536, 114)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(19, 13)
        Me.Label44.TabIndex = 81
        Me.Label44.Text = "19"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(536, 141)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(19, 13)
        Me.Label45.TabIndex = 82
        Me.Label45.Text = "20"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(536, 168)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(19, 13)
        Me.Label46.TabIndex = 83
        Me.Label46.Text = "21"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(536, 195)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(19, 13)
        Me.Label47.TabIndex = 84
        Me.Label47.Text = "22"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(536, 222)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(19, 13)
        Me.Label48.TabIndex = 85
        Me.Label48.Text = "23"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(536, 249)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(19, 13)
        Me.Label49.TabIndex = 86
        Me.Label49.Text = "24"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(270, 60)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(13, 13)
        Me.Label34.TabIndex = 71
        Me.Label34.Text = "9"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(270, 87)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(19, 13)
        Me.Label35.TabIndex = 72
        Me.Label35.Text = "10"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(270, 114)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(19, 13)
        Me.Label36.TabIndex = 73
        Me.Label36.Text = "11"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(270, 141)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(19, 13)
        Me.Label37.TabIndex = 74
        Me.Label37.Text = "12"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(270, 168)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(19, 13)
        Me.Label38.TabIndex = 75
        Me.Label38.Text = "13"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(270, 195)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(19, 13)
        Me.Label39.TabIndex = 76
        Me.Label39.Text = "14"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(270, 222)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(19, 13)
        Me.Label40.TabIndex = 77
        Me.Label40.Text = "15"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(270, 249)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(19, 13)
        Me.Label41.TabIndex = 78
        Me.Label41.Text = "16"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(3, 60)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(13, 13)
        Me.Label26.TabIndex = 63
        Me.Label26.Text = "1"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(3, 87)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(13, 13)
        Me.Label27.TabIndex = 64
        Me.Label27.Text = "2"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(3, 114)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(13, 13)
        Me.Label28.TabIndex = 65
        Me.Label28.Text = "3"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(3, 141)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(13, 13)
        Me.Label29.TabIndex = 66
        Me.Label29.Text = "4"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(3, 168)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(13, 13)
        Me.Label30.TabIndex = 67
        Me.Label30.Text = "5"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(3, 195)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(13, 13)
        Me.Label31.TabIndex = 68
        Me.Label31.Text = "6"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(3, 222)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(13, 13)
        Me.Label32.TabIndex = 69
        Me.Label32.Text = "7"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(3, 249)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(13, 13)
        Me.Label33.TabIndex = 70
        Me.Label33.Text = "8"
        '
        'Txt_data_0
        '
        Me.Txt_data_0.Location = New System.Drawing.Point(41, 56)
        Me.Txt_data_0.Name = "Txt_data_0"
        Me.Txt_data_0.Size = New System.Drawing.Size(110, 20)
        Me.Txt_data_0.TabIndex = 16
        Me.Txt_data_0.Tag = ""
        Me.Txt_data_0.Text = "0"
        Me.Txt_data_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label100.Location = New System.Drawing.Point(5, 16)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(54, 13)
        Me.Label100.TabIndex = 14
        Me.Label100.Text = "Registers"
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label101.Location = New System.Drawing.Point(90, 16)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(33, 13)
        Me.Label101.TabIndex = 12
        Me.Label101.Text = "testo"
        '
        'frmModbusTerminal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1276, 520)
        Me.Controls.Add(Me.TextBox_number)
        Me.Controls.Add(Me.Panel_multi_03_04)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBox_start)
        Me.Controls.Add(Me.TextBox_Footer)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ComboBox_Function)
        Me.Controls.Add(Me.Panel_multi)
        Me.Controls.Add(Me.Button_Send)
        Me.Controls.Add(Me.TextBox_ADD)
        Me.Controls.Add(Me.TextBox_Stop)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button_Loop)
        Me.Controls.Add(Me.CheckBox_StopOnError)
        Me.Controls.Add(Me.Button_Stop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmModbusTerminal"
        Me.Text = "ModbusTerminal"
        Me.Panel_multi.ResumeLayout(False)
        Me.Panel_multi.PerformLayout()
        Me.Panel_multi_03_04.ResumeLayout(False)
        Me.Panel_multi_03_04.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
