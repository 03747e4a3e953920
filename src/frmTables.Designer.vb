<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTables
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label_sep26 = New System.Windows.Forms.Label()
        Me.Label_26 = New System.Windows.Forms.Label()
        Me.TextBox_Output26 = New System.Windows.Forms.TextBox()
        Me.TextBox_Input26 = New System.Windows.Forms.TextBox()
        Me.Label_sep25 = New System.Windows.Forms.Label()
        Me.Label_sep24 = New System.Windows.Forms.Label()
        Me.Label_sep23 = New System.Windows.Forms.Label()
        Me.Label_sep22 = New System.Windows.Forms.Label()
        Me.Label_sep21 = New System.Windows.Forms.Label()
        Me.Label_sep20 = New System.Windows.Forms.Label()
        Me.Label_sep19 = New System.Windows.Forms.Label()
        Me.Label_sep18 = New System.Windows.Forms.Label()
        Me.Label_25 = New System.Windows.Forms.Label()
        Me.TextBox_Output25 = New System.Windows.Forms.TextBox()
        Me.TextBox_Input25 = New System.Windows.Forms.TextBox()
        Me.Label_24 = New System.Windows.Forms.Label()
        Me.TextBox_Output24 = New System.Windows.Forms.TextBox()
        Me.TextBox_Input24 = New System.Windows.Forms.TextBox()
        Me.Label_23 = New System.Windows.Forms.Label()
        Me.TextBox_Output23 = New System.Windows.Forms.TextBox()
        Me.TextBox_Input23 = New System.Windows.Forms.TextBox()
        Me.Label_22 = New System.Windows.Forms.Label()
        Me.TextBox_Output22 = New System.Windows.Forms.TextBox()
        Me.TextBox_Input22 = New System.Windows.Forms.TextBox()
        Me.Label_21 = New System.Windows.Forms.Label()
        Me.TextBox_Output21 = New System.Windows.Forms.TextBox()
        Me.TextBox_Input21 = New System.Windows.Forms.TextBox()
        Me.Label_20 = New System.Windows.Forms.Label()
        Me.TextBox_Output20 = New System.Windows.Forms.TextBox()
        Me.TextBox_Input20 = New System.Windows.Forms.TextBox()
        Me.Label_19 = New System.Windows.Forms.Label()
        Me.TextBox_Output19 = New System.Windows.Forms.TextBox()
        Me.TextBox_Input19 = New System.Windows.Forms.TextBox()
        Me.Label_18 = New System.Windows.Forms.Label()
        Me.TextBox_Output18 = New System.Windows.Forms.TextBox()
        Me.TextBox_Input18 = New System.Windows.Forms.TextBox()
        Me.Label_sep17 = New System.Windows.Forms.Label()
        Me.Label_17 = New System.Windows.Forms.Label()
        Me.TextBox_Output17 = New System.Windows.Forms.TextBox()
        Me.TextBox_Input17 = New System.Windows.Forms.TextBox()
        Me.Label_sep16 = New System.Windows.Forms.Label()
        Me.Label_16 = New System.Windows.Forms.Label()
        Me.TextBox_Output16 = New System.Windows.Forms.TextBox()
        Me.TextBox_Input16 = New System.Windows.Forms.TextBox()
        Me.Label_sep15 = New System.Windows.Forms.Label()
        Me.Label_15 = New System.Windows.Forms.Label()
        Me.TextBox_Output15 = New System.Windows.Forms.TextBox()
        Me.TextBox_Input15 = New System.Windows.Forms.TextBox()
        Me.Label_sep14 = New System.Windows.Forms.Label()
        Me.Label_14 = New System.Windows.Forms.Label()
        Me.TextBox_Output14 = New System.Windows.Forms.TextBox()
        Me.TextBox_Input14 = New System.Windows.Forms.TextBox()
        Me.Label_sep13 = New System.Windows.Forms.Label()
        Me.Label_13 = New System.Windows.Forms.Label()
        Me.TextBox_Output13 = New System.Windows.Forms.TextBox()
        Me.TextBox_Input13 = New System.Windows.Forms.TextBox()
        Me.Label_sep12 = New System.Windows.Forms.Label()
        Me.Label_12 = New System.Windows.Forms.Label()
        Me.TextBox_Output12 = New System.Windows.Forms.TextBox()
        Me.TextBox_Input12 = New System.Windows.Forms.TextBox()
        Me.Label_sep11 = New System.Windows.Forms.Label()
        Me.Label_11 = New System.Windows.Forms.Label()
        Me.TextBox_Output11 = New System.Windows.Forms.TextBox()
        Me.TextBox_Input11 = New System.Windows.Forms.TextBox()
        Me.Label_sep10 = New System.Windows.Forms.Label()
        Me.Label_10 = New System.Windows.Forms.Label()
        Me.TextBox_Output10 = New System.Windows.Forms.TextBox()
        Me.TextBox_Input10 = New System.Windows.Forms.TextBox()
        Me.Label_sep9 = New System.Windows.Forms.Label()
        Me.Label_9 = New System.Windows.Forms.Label()
        Me.TextBox_Output9 = New System.Windows.Forms.TextBox()
        Me.TextBox_Input9 = New System.Windows.Forms.TextBox()
        Me.Label_sep8 = New System.Windows.Forms.Label()
        Me.Label_sep7 = New System.Windows.Forms.Label()
        Me.Label_sep6 = New System.Windows.Forms.Label()
        Me.Label_sep5 = New System.Windows.Forms.Label()
        Me.Label_sep4 = New System.Windows.Forms.Label()
        Me.Label_sep3 = New System.Windows.Forms.Label()
        Me.Label_sep2 = New System.Windows.Forms.Label()
        Me.Label_sep1 = New System.Windows.Forms.Label()
        Me.Label_8 = New System.Windows.Forms.Label()
        Me.TextBox_Output8 = New System.Windows.Forms.TextBox()
        Me.TextBox_Input8 = New System.Windows.Forms.TextBox()
        Me.Label_7 = New System.Windows.Forms.Label()
        Me.TextBox_Output7 = New System.Windows.Forms.TextBox()
        Me.TextBox_Input7 = New System.Windows.Forms.TextBox()
        Me.Label_6 = New System.Windows.Forms.Label()
        Me.TextBox_Output6 = New System.Windows.Forms.TextBox()
        Me.TextBox_Input6 = New System.Windows.Forms.TextBox()
        Me.Label_5 = New System.Windows.Forms.Label()
        Me.TextBox_Output5 = New System.Windows.Forms.TextBox()
        Me.TextBox_Input5 = New System.Windows.Forms.TextBox()
        Me.Label_4 = New System.Windows.Forms.Label()
        Me.TextBox_Output4 = New System.Windows.Forms.TextBox()
        Me.TextBox_Input4 = New System.Windows.Forms.TextBox()
        Me.Label_3 = New System.Windows.Forms.Label()
        Me.TextBox_Output3 = New System.Windows.Forms.TextBox()
        Me.TextBox_Input3 = New System.Windows.Forms.TextBox()
        Me.Label_2 = New System.Windows.Forms.Label()
        Me.TextBox_Output2 = New System.Windows.Forms.TextBox()
        Me.TextBox_Input2 = New System.Windows.Forms.TextBox()
        Me.Label_1 = New System.Windows.Forms.Label()
        Me.TextBox_Output1 = New System.Windows.Forms.TextBox()
        Me.TextBox_Input1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox_NPoints = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox_Name = New System.Windows.Forms.ComboBox()
        Me.Button_Forward = New System.Windows.Forms.Button()
        Me.Button_SaveToFile = New System.Windows.Forms.Button()
        Me.Button_LoadFromFile = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TableList = New System.Windows.Forms.ListBox()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Annulla = New System.Windows.Forms.Button()
        Me.Cancel_btn = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TextBox_NPoints)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.ComboBox_Name)
        Me.GroupBox1.Controls.Add(Me.Button_Forward)
        Me.GroupBox1.Controls.Add(Me.Button_SaveToFile)
        Me.GroupBox1.Controls.Add(Me.Button_LoadFromFile)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(372, 413)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Table"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 134)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(359, 273)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Point List"
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.Label_sep26)
        Me.Panel1.Controls.Add(Me.Label_26)
        Me.Panel1.Controls.Add(Me.TextBox_Output26)
        Me.Panel1.Controls.Add(Me.TextBox_Input26)
        Me.Panel1.Controls.Add(Me.Label_sep25)
        Me.Panel1.Controls.Add(Me.Label_sep24)
        Me.Panel1.Controls.Add(Me.Label_sep23)
        Me.Panel1.Controls.Add(Me.Label_sep22)
        Me.Panel1.Controls.Add(Me.Label_sep21)
        Me.Panel1.Controls.Add(Me.Label_sep20)
        Me.Panel1.Controls.Add(Me.Label_sep19)
        Me.Panel1.Controls.Add(Me.Label_sep18)
        Me.Panel1.Controls.Add(Me.Label_25)
        Me.Panel1.Controls.Add(Me.TextBox_Output25)
        Me.Panel1.Controls.Add(Me.TextBox_Input25)
        Me.Panel1.Controls.Add(Me.Label_24)
        Me.Panel1.Controls.Add(Me.TextBox_Output24)
        Me.Panel1.Controls.Add(Me.TextBox_Input24)
        Me.Panel1.Controls.Add(Me.Label_23)
        Me.Panel1.Controls.Add(Me.TextBox_Output23)
        Me.Panel1.Controls.Add(Me.TextBox_Input23)
        Me.Panel1.Controls.Add(Me.Label_22)
        Me.Panel1.Controls.Add(Me.TextBox_Output22)
        Me.Panel1.Controls.Add(Me.TextBox_Input22)
        Me.Panel1.Controls.Add(Me.Label_21)
        Me.Panel1.Controls.Add(Me.TextBox_Output21)
        Me.Panel1.Controls.Add(Me.TextBox_Input21)
        Me.Panel1.Controls.Add(Me.Label_20)
        Me.Panel1.Controls.Add(Me.TextBox_Output20)
        Me.Panel1.Controls.Add(Me.TextBox_Input20)
        Me.Panel1.Controls.Add(Me.Label_19)
        Me.Panel1.Controls.Add(Me.TextBox_Output19)
        Me.Panel1.Controls.Add(Me.TextBox_Input19)
        Me.Panel1.Controls.Add(Me.Label_18)
        Me.Panel1.Controls.Add(Me.TextBox_Output18)
        Me.Panel1.Controls.Add(Me.TextBox_Input18)
        Me.Panel1.Controls.Add(Me.Label_sep17)
        Me.Panel1.Controls.Add(Me.Label_17)
        Me.Panel1.Controls.Add(Me.TextBox_Output17)
        Me.Panel1.Controls.Add(Me.TextBox_Input17)
        Me.Panel1.Controls.Add(Me.Label_sep16)
        Me.Panel1.Controls.Add(Me.Label_16)
        Me.Panel1.Controls.Add(Me.TextBox_Output16)
        Me.Panel1.Controls.Add(Me.TextBox_Input16)
        Me.Panel1.Controls.Add(Me.Label_sep15)
        Me.Panel1.Controls.Add(Me.Label_15)
        Me.Panel1.Controls.Add(Me.TextBox_Output15)
        Me.Panel1.Controls.Add(Me.TextBox_Input15)
        Me.Panel1.Controls.Add(Me.Label_sep14)
        Me.Panel1.Controls.Add(Me.Label_14)
        Me.Panel1.Controls.Add(Me.TextBox_Output14)
        Me.Panel1.Controls.Add(Me.TextBox_Input14)
        Me.Panel1.Controls.Add(Me.Label_sep13)
        Me.Panel1.Controls.Add(Me.Label_13)
        Me.Panel1.Controls.Add(Me.TextBox_Output13)
        Me.Panel1.Controls.Add(Me.TextBox_Input13)
        Me.Panel1.Controls.Add(Me.Label_sep12)
        Me.Panel1.Controls.Add(Me.Label_12)
        Me.Panel1.Controls.Add(Me.TextBox_Output12)
        Me.Panel1.Controls.Add(Me.TextBox_Input12)
        Me.Panel1.Controls.Add(Me.Label_sep11)
        Me.Panel1.Controls.Add(Me.Label_11)
        Me.Panel1.Controls.Add(Me.TextBox_Output11)
        Me.Panel1.Controls.Add(Me.TextBox_Input11)
        Me.Panel1.Controls.Add(Me.Label_sep10)
        Me.Panel1.Controls.Add(Me.Label_10)
        Me.Panel1.Controls.Add(Me.TextBox_Output10)
        Me.Panel1.Controls.Add(Me.TextBox_Input10)
        Me.Panel1.Controls.Add(Me.Label_sep9)
        Me.Panel1.Controls.Add(Me.Label_9)
        Me.Panel1.Controls.Add(Me.TextBox_Output9)
        Me.Panel1.Controls.Add(Me.TextBox_Input9)
        Me.Panel1.Controls.Add(Me.Label_sep8)
        Me.Panel1.Controls.Add(Me.Label_sep7)
        Me.Panel1.Controls.Add(Me.Label_sep6)
        Me.Panel1.Controls.Add(Me.Label_sep5)
        Me.Panel1.Controls.Add(Me.Label_sep4)
        Me.Panel1.Controls.Add(Me.Label_sep3)
        Me.Panel1.Controls.Add(Me.Label_sep2)
        Me.Panel1.Controls.Add(Me.Label_sep1)
        Me.Panel1.Controls.Add(Me.Label_8)
        Me.Panel1.Controls.Add(Me.TextBox_Output8)
        Me.Panel1.Controls.Add(Me.TextBox_Input8)
        Me.Panel1.Controls.Add(Me.Label_7)
        Me.Panel1.Controls.Add(Me.TextBox_Output7)
        Me.Panel1.Controls.Add(Me.TextBox_Input7)
        Me.Panel1.Controls.Add(Me.Label_6)
        Me.Panel1.Controls.Add(Me.TextBox_Output6)
        Me.Panel1.Controls.Add(Me.TextBox_Input6)
        Me.Panel1.Controls.Add(Me.Label_5)
        Me.Panel1.Controls.Add(Me.TextBox_Output5)
        Me.Panel1.Controls.Add(Me.TextBox_Input5)
        Me.Panel1.Controls.Add(Me.Label_4)
        Me.Panel1.Controls.Add(Me.TextBox_Output4)
        Me.Panel1.Controls.Add(Me.TextBox_Input4)
        Me.Panel1.Controls.Add(Me.Label_3)
        Me.Panel1.Controls.Add(Me.TextBox_Output3)
        Me.Panel1.Controls.Add(Me.TextBox_Input3)
        Me.Panel1.Controls.Add(Me.Label_2)
        Me.Panel1.Controls.Add(Me.TextBox_Output2)
        Me.Panel1.Controls.Add(Me.TextBox_Input2)
        Me.Panel1.Controls.Add(Me.Label_1)
        Me.Panel1.Controls.Add(Me.TextBox_Output1)
        Me.Panel1.Controls.Add(Me.TextBox_Input1)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(31, 13)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(325, 254)
        Me.Panel1.TabIndex = 29
        '
        'Label_sep26
        '
        Me.Label_sep26.AutoSize = True
        Me.Label_sep26.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sep26.Location = New System.Drawing.Point(140, 657)
        Me.Label_sep26.Name = "Label_sep26"
        Me.Label_sep26.Size = New System.Drawing.Size(20, 28)
        Me.Label_sep26.TabIndex = 146
        Me.Label_sep26.Text = "-"
        Me.Label_sep26.Visible = False
        '
        'Label_26
        '
        Me.Label_26.AutoSize = True
        Me.Label_26.Location = New System.Drawing.Point(47, 665)
        Me.Label_26.Name = "Label_26"
        Me.Label_26.Size = New System.Drawing.Size(19, 13)
        Me.Label_26.TabIndex = 145
        Me.Label_26.Text = "26"
        Me.Label_26.Visible = False
        '
        'TextBox_Output26
        '
        Me.TextBox_Output26.Location = New System.Drawing.Point(182, 662)
        Me.TextBox_Output26.Name = "TextBox_Output26"
        Me.TextBox_Output26.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Output26.TabIndex = 144
        Me.TextBox_Output26.Text = "0"
        Me.TextBox_Output26.Visible = False
        '
        'TextBox_Input26
        '
        Me.TextBox_Input26.Location = New System.Drawing.Point(66, 662)
        Me.TextBox_Input26.Name = "TextBox_Input26"
        Me.TextBox_Input26.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Input26.TabIndex = 143
        Me.TextBox_Input26.Text = "0"
        Me.TextBox_Input26.Visible = False
        '
        'Label_sep25
        '
        Me.Label_sep25.AutoSize = True
        Me.Label_sep25.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sep25.Location = New System.Drawing.Point(140, 631)
        Me.Label_sep25.Name = "Label_sep25"
        Me.Label_sep25.Size = New System.Drawing.Size(20, 28)
        Me.Label_sep25.TabIndex = 142
        Me.Label_sep25.Text = "-"
        Me.Label_sep25.Visible = False
        '
        'Label_sep24
        '
        Me.Label_sep24.AutoSize = True
        Me.Label_sep24.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sep24.Location = New System.Drawing.Point(140, 605)
        Me.Label_sep24.Name = "Label_sep24"
        Me.Label_sep24.Size = New System.Drawing.Size(20, 28)
        Me.Label_sep24.TabIndex = 141
        Me.Label_sep24.Text = "-"
        Me.Label_sep24.Visible = False
        '
        'Label_sep23
        '
        Me.Label_sep23.AutoSize = True
        Me.Label_sep23.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sep23.Location = New System.Drawing.Point(140, 579)
        Me.Label_sep23.Name = "Label_sep23"
        Me.Label_sep23.Size = New System.Drawing.Size(20, 28)
        Me.Label_sep23.TabIndex = 140
        Me.Label_sep23.Text = "-"
        Me.Label_sep23.Visible = False
        '
        'Label_sep22
        '
        Me.Label_sep22.AutoSize = True
        Me.Label_sep22.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sep22.Location = New System.Drawing.Point(140, 553)
        Me.Label_sep22.Name = "Label_sep22"
        Me.Label_sep22.Size = New System.Drawing.Size(20, 28)
        Me.Label_sep22.TabIndex = 139
        Me.Label_sep22.Text = "-"
        Me.Label_sep22.Visible = False
        '
        'Label_sep21
        '
        Me.Label_sep21.AutoSize = True
        Me.Label_sep21.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sep21.Location = New System.Drawing.Point(140, 527)
        Me.Label_sep21.Name = "Label_sep21"
        Me.Label_sep21.Size = New System.Drawing.Size(20, 28)
        Me.Label_sep21.TabIndex = 138
        Me.Label_sep21.Text = "-"
        Me.Label_sep21.Visible = False
        '
        'Label_sep20
        '
        Me.Label_sep20.AutoSize = True
        Me.Label_sep20.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sep20.Location = New System.Drawing.Point(140, 501)
        Me.Label_sep20.Name = "Label_sep20"
        Me.Label_sep20.Size = New System.Drawing.Size(20, 28)
        Me.Label_sep20.TabIndex = 137
        Me.Label_sep20.Text = "-"
        Me.Label_sep20.Visible = False
        '
        'Label_sep19
        '
        Me.Label_sep19.AutoSize = True
        Me.Label_sep19.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sep19.Location = New System.Drawing.Point(140, 475)
        Me.Label_sep19.Name = "Label_sep19"
        Me.Label_sep19.Size = New System.Drawing.Size(20, 28)
        Me.Label_sep19.TabIndex = 136
        Me.Label_sep19.Text = "-"
        Me.Label_sep19.Visible = False
        '
        'Label_sep18
        '
        Me.Label_sep18.AutoSize = True
        Me.Label_sep18.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sep18.Location = New System.Drawing.Point(140, 449)
        Me.Label_sep18.Name = "Label_sep18"
        Me.Label_sep18.Size = New System.Drawing.Size(20, 28)
        Me.Label_sep18.TabIndex = 135
        Me.Label_sep18.Text = "-"
        Me.Label_sep18.Visible = False
        '
        'Label_25
        '
        Me.Label_25.AutoSize = True
        Me.Label_25.Location = New System.Drawing.Point(47, 639)
        Me.Label_25.Name = "Label_25"
        Me.Label_25.Size = New System.Drawing.Size(19, 13)
        Me.Label_25.TabIndex = 134
        Me.Label_25.Text = "25"
        Me.Label_25.Visible = False
        '
        'TextBox_Output25
        '
        Me.TextBox_Output25.Location = New System.Drawing.Point(182, 636)
        Me.TextBox_Output25.Name = "TextBox_Output25"
        Me.TextBox_Output25.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Output25.TabIndex = 133
        Me.TextBox_Output25.Text = "0"
        Me.TextBox_Output25.Visible = False
        '
        'TextBox_Input25
        '
        Me.TextBox_Input25.Location = New System.Drawing.Point(66, 636)
        Me.TextBox_Input25.Name = "TextBox_Input25"
        Me.TextBox_Input25.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Input25.TabIndex = 132
        Me.TextBox_Input25.Text = "0"
        Me.TextBox_Input25.Visible = False
        '
        'Label_24
        '
        Me.Label_24.AutoSize = True
        Me.Label_24.Location = New System.Drawing.Point(47, 613)
        Me.Label_24.Name = "Label_24"
        Me.Label_24.Size = New System.Drawing.Size(19, 13)
        Me.Label_24.TabIndex = 131
        Me.Label_24.Text = "24"
        Me.Label_24.Visible = False
        '
        'TextBox_Output24
        '
        Me.TextBox_Output24.Location = New System.Drawing.Point(182, 610)
        Me.TextBox_Output24.Name = "TextBox_Output24"
        Me.TextBox_Output24.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Output24.TabIndex = 130
        Me.TextBox_Output24.Text = "0"
        Me.TextBox_Output24.Visible = False
        '
        'TextBox_Input24
        '
        Me.TextBox_Input24.Location = New System.Drawing.Point(66, 610)
        Me.TextBox_Input24.Name = "TextBox_Input24"
        Me.TextBox_Input24.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Input24.TabIndex = 129
        Me.TextBox_Input24.Text = "0"
        Me.TextBox_Input24.Visible = False
        '
        'Label_23
        '
        Me.Label_23.AutoSize = True
        Me.Label_23.Location = New System.Drawing.Point(47, 587)
        Me.Label_23.Name = "Label_23"
        Me.Label_23.Size = New System.Drawing.Size(19, 13)
        Me.Label_23.TabIndex = 128
        Me.Label_23.Text = "23"
        Me.Label_23.Visible = False
        '
        'TextBox_Output23
        '
        Me.TextBox_Output23.Location = New System.Drawing.Point(182, 584)
        Me.TextBox_Output23.Name = "TextBox_Output23"
        Me.TextBox_Output23.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Output23.TabIndex = 127
        Me.TextBox_Output23.Text = "0"
        Me.TextBox_Output23.Visible = False
        '
        'TextBox_Input23
        '
        Me.TextBox_Input23.Location = New System.Drawing.Point(66, 584)
        Me.TextBox_Input23.Name = "TextBox_Input23"
        Me.TextBox_Input23.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Input23.TabIndex = 126
        Me.TextBox_Input23.Text = "0"
        Me.TextBox_Input23.Visible = False
        '
        'Label_22
        '
        Me.Label_22.AutoSize = True
        Me.Label_22.Location = New System.Drawing.Point(47, 561)
        Me.Label_22.Name = "Label_22"
        Me.Label_22.Size = New System.Drawing.Size(19, 13)
        Me.Label_22.TabIndex = 125
        Me.Label_22.Text = "22"
        Me.Label_22.Visible = False
        '
        'TextBox_Output22
        '
        Me.TextBox_Output22.Location = New System.Drawing.Point(182, 558)
        Me.TextBox_Output22.Name = "TextBox_Output22"
        Me.TextBox_Output22.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Output22.TabIndex = 124
        Me.TextBox_Output22.Text = "0"
        Me.TextBox_Output22.Visible = False
        '
        'TextBox_Input22
        '
        Me.TextBox_Input22.Location = New System.Drawing.Point(66, 558)
        Me.TextBox_Input22.Name = "TextBox_Input22"
        Me.TextBox_Input22.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Input22.TabIndex = 123
        Me.TextBox_Input22.Text = "0"
        Me.TextBox_Input22.Visible = False
        '
        'Label_21
        '
        Me.Label_21.AutoSize = True
        Me.Label_21.Location = New System.Drawing.Point(47, 535)
        Me.Label_21.Name = "Label_21"
        Me.Label_21.Size = New System.Drawing.Size(19, 13)
        Me.Label_21.TabIndex = 122
        Me.Label_21.Text = "21"
        Me.Label_21.Visible = False
        '
        'TextBox_Output21
        '
        Me.TextBox_Output21.Location = New System.Drawing.Point(182, 532)
        Me.TextBox_Output21.Name = "TextBox_Output21"
        Me.TextBox_Output21.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Output21.TabIndex = 121
        Me.TextBox_Output21.Text = "0"
        Me.TextBox_Output21.Visible = False
        '
        'TextBox_Input21
        '
        Me.TextBox_Input21.Location = New System.Drawing.Point(66, 532)
        Me.TextBox_Input21.Name = "TextBox_Input21"
        Me.TextBox_Input21.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Input21.TabIndex = 120
        Me.TextBox_Input21.Text = "0"
        Me.TextBox_Input21.Visible = False
        '
        'Label_20
        '
        Me.Label_20.AutoSize = True
        Me.Label_20.Location = New System.Drawing.Point(47, 509)
        Me.Label_20.Name = "Label_20"
        Me.Label_20.Size = New System.Drawing.Size(19, 13)
        Me.Label_20.TabIndex = 119
        Me.Label_20.Text = "20"
        Me.Label_20.Visible = False
        '
        'TextBox_Output20
        '
        Me.TextBox_Output20.Location = New System.Drawing.Point(182, 506)
        Me.TextBox_Output20.Name = "TextBox_Output20"
        Me.TextBox_Output20.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Output20.TabIndex = 118
        Me.TextBox_Output20.Text = "0"
        Me.TextBox_Output20.Visible = False
        '
        'TextBox_Input20
        '
        Me.TextBox_Input20.Location = New System.Drawing.Point(66, 506)
        Me.TextBox_Input20.Name = "TextBox_Input20"
        Me.TextBox_Input20.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Input20.TabIndex = 117
        Me.TextBox_Input20.Text = "0"
        Me.TextBox_Input20.Visible = False
        '
        'Label_19
        '
        Me.Label_19.AutoSize = True
        Me.Label_19.Location = New System.Drawing.Point(47, 483)
        Me.Label_19.Name = "Label_19"
        Me.Label_19.Size = New System.Drawing.Size(19, 13)
        Me.Label_19.TabIndex = 116
        Me.Label_19.Text = "19"
        Me.Label_19.Visible = False
        '
        'TextBox_Output19
        '
        Me.TextBox_Output19.Location = New System.Drawing.Point(182, 480)
        Me.TextBox_Output19.Name = "TextBox_Output19"
        Me.TextBox_Output19.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Output19.TabIndex = 115
        Me.TextBox_Output19.Text = "0"
        Me.TextBox_Output19.Visible = False
        '
        'TextBox_Input19
        '
        Me.TextBox_Input19.Location = New System.Drawing.Point(66, 480)
        Me.TextBox_Input19.Name = "TextBox_Input19"
        Me.TextBox_Input19.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Input19.TabIndex = 114
        Me.TextBox_Input19.Text = "0"
        Me.TextBox_Input19.Visible = False
        '
        'Label_18
        '
        Me.Label_18.AutoSize = True
        Me.Label_18.Location = New System.Drawing.Point(47, 457)
        Me.Label_18.Name = "Label_18"
        Me.Label_18.Size = New System.Drawing.Size(19, 13)
        Me.Label_18.TabIndex = 113
        Me.Label_18.Text = "18"
        Me.Label_18.Visible = False
        '
        'TextBox_Output18
        '
        Me.TextBox_Output18.Location = New System.Drawing.Point(182, 454)
        Me.TextBox_Output18.Name = "TextBox_Output18"
        Me.TextBox_Output18.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Output18.TabIndex = 112
        Me.TextBox_Output18.Text = "0"
        Me.TextBox_Output18.Visible = False
        '
        'TextBox_Input18
        '
        Me.TextBox_Input18.Location = New System.Drawing.Point(66, 454)
        Me.TextBox_Input18.Name = "TextBox_Input18"
        Me.TextBox_Input18.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Input18.TabIndex = 111
        Me.TextBox_Input18.Text = "0"
        Me.TextBox_Input18.Visible = False
        '
        'Label_sep17
        '
        Me.Label_sep17.AutoSize = True
        Me.Label_sep17.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sep17.Location = New System.Drawing.Point(140, 423)
        Me.Label_sep17.Name = "Label_sep17"
        Me.Label_sep17.Size = New System.Drawing.Size(20, 28)
        Me.Label_sep17.TabIndex = 110
        Me.Label_sep17.Text = "-"
        Me.Label_sep17.Visible = False
        '
        'Label_17
        '
        Me.Label_17.AutoSize = True
        Me.Label_17.Location = New System.Drawing.Point(47, 431)
        Me.Label_17.Name = "Label_17"
        Me.Label_17.Size = New System.Drawing.Size(19, 13)
        Me.Label_17.TabIndex = 109
        Me.Label_17.Text = "17"
        Me.Label_17.Visible = False
        '
        'TextBox_Output17
        '
        Me.TextBox_Output17.Location = New System.Drawing.Point(182, 428)
        Me.TextBox_Output17.Name = "TextBox_Output17"
        Me.TextBox_Output17.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Output17.TabIndex = 108
        Me.TextBox_Output17.Text = "0"
        Me.TextBox_Output17.Visible = False
        '
        'TextBox_Input17
        '
        Me.TextBox_Input17.Location = New System.Drawing.Point(66, 428)
        Me.TextBox_Input17.Name = "TextBox_Input17"
        Me.TextBox_Input17.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Input17.TabIndex = 107
        Me.TextBox_Input17.Text = "0"
        Me.TextBox_Input17.Visible = False
        '
        'Label_sep16
        '
        Me.Label_sep16.AutoSize = True
        Me.Label_sep16.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sep16.Location = New System.Drawing.Point(140, 398)
        Me.Label_sep16.Name = "Label_sep16"
        Me.Label_sep16.Size = New System.Drawing.Size(20, 28)
        Me.Label_sep16.TabIndex = 106
        Me.Label_sep16.Text = "-"
        Me.Label_sep16.Visible = False
        '
        'Label_16
        '
        Me.Label_16.AutoSize = True
        Me.Label_16.Location = New System.Drawing.Point(47, 406)
        Me.Label_16.Name = "Label_16"
        Me.Label_16.Size = New System.Drawing.Size(19, 13)
        Me.Label_16.TabIndex = 105
        Me.Label_16.Text = "16"
        Me.Label_16.Visible = False
        '
        'TextBox_Output16
        '
        Me.TextBox_Output16.Location = New System.Drawing.Point(182, 403)
        Me.TextBox_Output16.Name = "TextBox_Output16"
        Me.TextBox_Output16.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Output16.TabIndex = 104
        Me.TextBox_Output16.Text = "0"
        Me.TextBox_Output16.Visible = False
        '
        'TextBox_Input16
        '
        Me.TextBox_Input16.Location = New System.Drawing.Point(66, 403)
        Me.TextBox_Input16.Name = "TextBox_Input16"
        Me.TextBox_Input16.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Input16.TabIndex = 103
        Me.TextBox_Input16.Text = "0"
        Me.TextBox_Input16.Visible = False
        '
        'Label_sep15
        '
        Me.Label_sep15.AutoSize = True
        Me.Label_sep15.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sep15.Location = New System.Drawing.Point(140, 373)
        Me.Label_sep15.Name = "Label_sep15"
        Me.Label_sep15.Size = New System.Drawing.Size(20, 28)
        Me.Label_sep15.TabIndex = 102
        Me.Label_sep15.Text = "-"
        Me.Label_sep15.Visible = False
        '
        'Label_15
        '
        Me.Label_15.AutoSize = True
        Me.Label_15.Location = New System.Drawing.Point(47, 381)
        Me.Label_15.Name = "Label_15"
        Me.Label_15.Size = New System.Drawing.Size(19, 13)
        Me.Label_15.TabIndex = 101
        Me.Label_15.Text = "15"
        Me.Label_15.Visible = False
        '
        'TextBox_Output15
        '
        Me.TextBox_Output15.Location = New System.Drawing.Point(182, 378)
        Me.TextBox_Output15.Name = "TextBox_Output15"
        Me.TextBox_Output15.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Output15.TabIndex = 100
        Me.TextBox_Output15.Text = "0"
        Me.TextBox_Output15.Visible = False
        '
        'TextBox_Input15
        '
        Me.TextBox_Input15.Location = New System.Drawing.Point(66, 378)
        Me.TextBox_Input15.Name = "TextBox_Input15"
        Me.TextBox_Input15.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Input15.TabIndex = 99
        Me.TextBox_Input15.Text = "0"
        Me.TextBox_Input15.Visible = False
        '
        'Label_sep14
        '
        Me.Label_sep14.AutoSize = True
        Me.Label_sep14.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sep14.Location = New System.Drawing.Point(140, 348)
        Me.Label_sep14.Name = "Label_sep14"
        Me.Label_sep14.Size = New System.Drawing.Size(20, 28)
        Me.Label_sep14.TabIndex = 98
        Me.Label_sep14.Text = "-"
        Me.Label_sep14.Visible = False
        '
        'Label_14
        '
        Me.Label_14.AutoSize = True
        Me.Label_14.Location = New System.Drawing.Point(47, 356)
        Me.Label_14.Name = "Label_14"
        Me.Label_14.Size = New System.Drawing.Size(19, 13)
        Me.Label_14.TabIndex = 97
        Me.Label_14.Text = "14"
        Me.Label_14.Visible = False
        '
        'TextBox_Output14
        '
        Me.TextBox_Output14.Location = New System.Drawing.Point(182, 353)
        Me.TextBox_Output14.Name = "TextBox_Output14"
        Me.TextBox_Output14.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Output14.TabIndex = 96
        Me.TextBox_Output14.Text = "0"
        Me.TextBox_Output14.Visible = False
        '
        'TextBox_Input14
        '
        Me.TextBox_Input14.Location = New System.Drawing.Point(66, 353)
        Me.TextBox_Input14.Name = "TextBox_Input14"
        Me.TextBox_Input14.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Input14.TabIndex = 95
        Me.TextBox_Input14.Text = "0"
        Me.TextBox_Input14.Visible = False
        '
        'Label_sep13
        '
        Me.Label_sep13.AutoSize = True
        Me.Label_sep13.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sep13.Location = New System.Drawing.Point(140, 323)
        Me.Label_sep13.Name = "Label_sep13"
        Me.Label_sep13.Size = New System.Drawing.Size(20, 28)
        Me.Label_sep13.TabIndex = 94
        Me.Label_sep13.Text = "-"
        Me.Label_sep13.Visible = False
        '
        'Label_13
        '
        Me.Label_13.AutoSize = True
        Me.Label_13.Location = New System.Drawing.Point(47, 331)
        Me.Label_13.Name = "Label_13"
        Me.Label_13.Size = New System.Drawing.Size(19, 13)
        Me.Label_13.TabIndex = 93
        Me.Label_13.Text = "13"
        Me.Label_13.Visible = False
        '
        'TextBox_Output13
        '
        Me.TextBox_Output13.Location = New System.Drawing.Point(182, 328)
        Me.TextBox_Output13.Name = "TextBox_Output13"
        Me.TextBox_Output13.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Output13.TabIndex = 92
        Me.TextBox_Output13.Text = "0"
        Me.TextBox_Output13.Visible = False
        '
        'TextBox_Input13
        '
        Me.TextBox_Input13.Location = New System.Drawing.Point(66, 328)
        Me.TextBox_Input13.Name = "TextBox_Input13"
        Me.TextBox_Input13.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Input13.TabIndex = 91
        Me.TextBox_Input13.Text = "0"
        Me.TextBox_Input13.Visible = False
        '
        'Label_sep12
        '
        Me.Label_sep12.AutoSize = True
        Me.Label_sep12.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sep12.Location = New System.Drawing.Point(140, 298)
        Me.Label_sep12.Name = "Label_sep12"
        Me.Label_sep12.Size = New System.Drawing.Size(20, 28)
        Me.Label_sep12.TabIndex = 90
        Me.Label_sep12.Text = "-"
        Me.Label_sep12.Visible = False
        '
        'Label_12
        '
        Me.Label_12.AutoSize = True
        Me.Label_12.Location = New System.Drawing.Point(47, 306)
        Me.Label_12.Name = "Label_12"
        Me.Label_12.Size = New System.Drawing.Size(19, 13)
        Me.Label_12.TabIndex = 89
        Me.Label_12.Text = "12"
        Me.Label_12.Visible = False
        '
        'TextBox_Output12
        '
        Me.TextBox_Output12.Location = New System.Drawing.Point(182, 303)
        Me.TextBox_Output12.Name = "TextBox_Output12"
        Me.TextBox_Output12.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Output12.TabIndex = 88
        Me.TextBox_Output12.Text = "0"
        Me.TextBox_Output12.Visible = False
        '
        'TextBox_Input12
        '
        Me.TextBox_Input12.Location = New System.Drawing.Point(66, 303)
        Me.TextBox_Input12.Name = "TextBox_Input12"
        Me.TextBox_Input12.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Input12.TabIndex = 87
        Me.TextBox_Input12.Text = "0"
        Me.TextBox_Input12.Visible = False
        '
        'Label_sep11
        '
        Me.Label_sep11.AutoSize = True
        Me.Label_sep11.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sep11.Location = New System.Drawing.Point(140, 273)
        Me.Label_sep11.Name = "Label_sep11"
        Me.Label_sep11.Size = New System.Drawing.Size(20, 28)
        Me.Label_sep11.TabIndex = 86
        Me.Label_sep11.Text = "-"
        Me.Label_sep11.Visible = False
        '
        'Label_11
        '
        Me.Label_11.AutoSize = True
        Me.Label_11.Location = New System.Drawing.Point(47, 281)
        Me.Label_11.Name = "Label_11"
        Me.Label_11.Size = New System.Drawing.Size(19, 13)
        Me.Label_11.TabIndex = 85
        Me.Label_11.Text = "11"
        Me.Label_11.Visible = False
        '
        'TextBox_Output11
        '
        Me.TextBox_Output11.Location = New System.Drawing.Point(182, 278)
        Me.TextBox_Output11.Name = "TextBox_Output11"
        Me.TextBox_Output11.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Output11.TabIndex = 84
        Me.TextBox_Output11.Text = "0"
        Me.TextBox_Output11.Visible = False
        '
        'TextBox_Input11
        '
        Me.TextBox_Input11.Location = New System.Drawing.Point(66, 278)
        Me.TextBox_Input11.Name = "TextBox_Input11"
        Me.TextBox_Input11.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Input11.TabIndex = 83
        Me.TextBox_Input11.Text = "0"
        Me.TextBox_Input11.Visible = False
        '
        'Label_sep10
        '
        Me.Label_sep10.AutoSize = True
        Me.Label_sep10.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sep10.Location = New System.Drawing.Point(140, 248)
        Me.Label_sep10.Name = "Label_sep10"
        Me.Label_sep10.Size = New System.Drawing.Size(20, 28)
        Me.Label_sep10.TabIndex = 82
        Me.Label_sep10.Text = "-"
        Me.Label_sep10.Visible = False
        '
        'Label_10
        '
        Me.Label_10.AutoSize = True
        Me.Label_10.Location = New System.Drawing.Point(47, 256)
        Me.Label_10.Name = "Label_10"
        Me.Label_10.Size = New System.Drawing.Size(19, 13)
        Me.Label_10.TabIndex = 81
        Me.Label_10.Text = "10"
        Me.Label_10.Visible = False
        '
        'TextBox_Output10
        '
        Me.TextBox_Output10.Location = New System.Drawing.Point(182, 253)
        Me.TextBox_Output10.Name = "TextBox_Output10"
        Me.TextBox_Output10.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Output10.TabIndex = 80
        Me.TextBox_Output10.Text = "0"
        Me.TextBox_Output10.Visible = False
        '
        'TextBox_Input10
        '
        Me.TextBox_Input10.Location = New System.Drawing.Point(66, 253)
        Me.TextBox_Input10.Name = "TextBox_Input10"
        Me.TextBox_Input10.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Input10.TabIndex = 79
        Me.TextBox_Input10.Text = "0"
        Me.TextBox_Input10.Visible = False
        '
        'Label_sep9
        '
        Me.Label_sep9.AutoSize = True
        Me.Label_sep9.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sep9.Location = New System.Drawing.Point(140, 223)
        Me.Label_sep9.Name = "Label_sep9"
        Me.Label_sep9.Size = New System.Drawing.Size(20, 28)
        Me.Label_sep9.TabIndex = 78
        Me.Label_sep9.Text = "-"
        Me.Label_sep9.Visible = False
        '
        'Label_9
        '
        Me.Label_9.AutoSize = True
        Me.Label_9.Location = New System.Drawing.Point(47, 231)
        Me.Label_9.Name = "Label_9"
        Me.Label_9.Size = New System.Drawing.Size(13, 13)
        Me.Label_9.TabIndex = 77
        Me.Label_9.Text = "9"
        Me.Label_9.Visible = False
        '
        'TextBox_Output9
        '
        Me.TextBox_Output9.Location = New System.Drawing.Point(182, 228)
        Me.TextBox_Output9.Name = "TextBox_Output9"
        Me.TextBox_Output9.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Output9.TabIndex = 76
        Me.TextBox_Output9.Text = "0"
        Me.TextBox_Output9.Visible = False
        '
        'TextBox_Input9
        '
        Me.TextBox_Input9.Location = New System.Drawing.Point(66, 228)
        Me.TextBox_Input9.Name = "TextBox_Input9"
        Me.TextBox_Input9.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Input9.TabIndex = 75
        Me.TextBox_Input9.Text = "0"
        Me.TextBox_Input9.Visible = False
        '
        'Label_sep8
        '
        Me.Label_sep8.AutoSize = True
        Me.Label_sep8.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sep8.Location = New System.Drawing.Point(140, 197)
        Me.Label_sep8.Name = "Label_sep8"
        Me.Label_sep8.Size = New System.Drawing.Size(20, 28)
        Me.Label_sep8.TabIndex = 74
        Me.Label_sep8.Text = "-"
        Me.Label_sep8.Visible = False
        '
        'Label_sep7
        '
        Me.Label_sep7.AutoSize = True
        Me.Label_sep7.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sep7.Location = New System.Drawing.Point(140, 171)
        Me.Label_sep7.Name = "Label_sep7"
        Me.Label_sep7.Size = New System.Drawing.Size(20, 28)
        Me.Label_sep7.TabIndex = 73
        Me.Label_sep7.Text = "-"
        Me.Label_sep7.Visible = False
        '
        'Label_sep6
        '
        Me.Label_sep6.AutoSize = True
        Me.Label_sep6.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sep6.Location = New System.Drawing.Point(140, 145)
        Me.Label_sep6.Name = "Label_sep6"
        Me.Label_sep6.Size = New System.Drawing.Size(20, 28)
        Me.Label_sep6.TabIndex = 72
        Me.Label_sep6.Text = "-"
        Me.Label_sep6.Visible = False
        '
        'Label_sep5
        '
        Me.Label_sep5.AutoSize = True
        Me.Label_sep5.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sep5.Location = New System.Drawing.Point(140, 119)
        Me.Label_sep5.Name = "Label_sep5"
        Me.Label_sep5.Size = New System.Drawing.Size(20, 28)
        Me.Label_sep5.TabIndex = 71
        Me.Label_sep5.Text = "-"
        Me.Label_sep5.Visible = False
        '
        'Label_sep4
        '
        Me.Label_sep4.AutoSize = True
        Me.Label_sep4.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sep4.Location = New System.Drawing.Point(140, 93)
        Me.Label_sep4.Name = "Label_sep4"
        Me.Label_sep4.Size = New System.Drawing.Size(20, 28)
        Me.Label_sep4.TabIndex = 70
        Me.Label_sep4.Text = "-"
        Me.Label_sep4.Visible = False
        '
        'Label_sep3
        '
        Me.Label_sep3.AutoSize = True
        Me.Label_sep3.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sep3.Location = New System.Drawing.Point(140, 67)
        Me.Label_sep3.Name = "Label_sep3"
        Me.Label_sep3.Size = New System.Drawing.Size(20, 28)
        Me.Label_sep3.TabIndex = 69
        Me.Label_sep3.Text = "-"
        Me.Label_sep3.Visible = False
        '
        'Label_sep2
        '
        Me.Label_sep2.AutoSize = True
        Me.Label_sep2.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sep2.Location = New System.Drawing.Point(140, 41)
        Me.Label_sep2.Name = "Label_sep2"
        Me.Label_sep2.Size = New System.Drawing.Size(20, 28)
        Me.Label_sep2.TabIndex = 68
        Me.Label_sep2.Text = "-"
        '
        'Label_sep1
        '
        Me.Label_sep1.AutoSize = True
        Me.Label_sep1.Font = New System.Drawing.Font("Segoe UI", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_sep1.Location = New System.Drawing.Point(140, 15)
        Me.Label_sep1.Name = "Label_sep1"
        Me.Label_sep1.Size = New System.Drawing.Size(20, 28)
        Me.Label_sep1.TabIndex = 67
        Me.Label_sep1.Text = "-"
        '
        'Label_8
        '
        Me.Label_8.AutoSize = True
        Me.Label_8.Location = New System.Drawing.Point(47, 205)
        Me.Label_8.Name = "Label_8"
        Me.Label_8.Size = New System.Drawing.Size(13, 13)
        Me.Label_8.TabIndex = 66
        Me.Label_8.Text = "8"
        Me.Label_8.Visible = False
        '
        'TextBox_Output8
        '
        Me.TextBox_Output8.Location = New System.Drawing.Point(182, 202)
        Me.TextBox_Output8.Name = "TextBox_Output8"
        Me.TextBox_Output8.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Output8.TabIndex = 65
        Me.TextBox_Output8.Text = "0"
        Me.TextBox_Output8.Visible = False
        '
        'TextBox_Input8
        '
        Me.TextBox_Input8.Location = New System.Drawing.Point(66, 202)
        Me.TextBox_Input8.Name = "TextBox_Input8"
        Me.TextBox_Input8.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Input8.TabIndex = 64
        Me.TextBox_Input8.Text = "0"
        Me.TextBox_Input8.Visible = False
        '
        'Label_7
        '
        Me.Label_7.AutoSize = True
        Me.Label_7.Location = New System.Drawing.Point(47, 179)
        Me.Label_7.Name = "Label_7"
        Me.Label_7.Size = New System.Drawing.Size(13, 13)
        Me.Label_7.TabIndex = 63
        Me.Label_7.Text = "7"
        Me.Label_7.Visible = False
        '
        'TextBox_Output7
        '
        Me.TextBox_Output7.Location = New System.Drawing.Point(182, 176)
        Me.TextBox_Output7.Name = "TextBox_Output7"
        Me.TextBox_Output7.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Output7.TabIndex = 62
        Me.TextBox_Output7.Text = "0"
        Me.TextBox_Output7.Visible = False
        '
        'TextBox_Input7
        '
        Me.TextBox_Input7.Location = New System.Drawing.Point(66, 176)
        Me.TextBox_Input7.Name = "TextBox_Input7"
        Me.TextBox_Input7.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Input7.TabIndex = 61
        Me.TextBox_Input7.Text = "0"
        Me.TextBox_Input7.Visible = False
        '
        'Label_6
        '
        Me.Label_6.AutoSize = True
        Me.Label_6.Location = New System.Drawing.Point(47, 153)
        Me.Label_6.Name = "Label_6"
        Me.Label_6.Size = New System.Drawing.Size(13, 13)
        Me.Label_6.TabIndex = 60
        Me.Label_6.Text = "6"
        Me.Label_6.Visible = False
        '
        'TextBox_Output6
        '
        Me.TextBox_Output6.Location = New System.Drawing.Point(182, 150)
        Me.TextBox_Output6.Name = "TextBox_Output6"
        Me.TextBox_Output6.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Output6.TabIndex = 59
        Me.TextBox_Output6.Text = "0"
        Me.TextBox_Output6.Visible = False
        '
        'TextBox_Input6
        '
        Me.TextBox_Input6.Location = New System.Drawing.Point(66, 150)
        Me.TextBox_Input6.Name = "TextBox_Input6"
        Me.TextBox_Input6.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Input6.TabIndex = 58
        Me.TextBox_Input6.Text = "0"
        Me.TextBox_Input6.Visible = False
        '
        'Label_5
        '
        Me.Label_5.AutoSize = True
        Me.Label_5.Location = New System.Drawing.Point(47, 127)
        Me.Label_5.Name = "Label_5"
        Me.Label_5.Size = New System.Drawing.Size(13, 13)
        Me.Label_5.TabIndex = 57
        Me.Label_5.Text = "5"
        Me.Label_5.Visible = False
        '
        'TextBox_Output5
        '
        Me.TextBox_Output5.Location = New System.Drawing.Point(182, 124)
        Me.TextBox_Output5.Name = "TextBox_Output5"
        Me.TextBox_Output5.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Output5.TabIndex = 56
        Me.TextBox_Output5.Text = "0"
        Me.TextBox_Output5.Visible = False
        '
        'TextBox_Input5
        '
        Me.TextBox_Input5.Location = New System.Drawing.Point(66, 124)
        Me.TextBox_Input5.Name = "TextBox_Input5"
        Me.TextBox_Input5.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Input5.TabIndex = 55
        Me.TextBox_Input5.Text = "0"
        Me.TextBox_Input5.Visible = False
        '
        'Label_4
        '
        Me.Label_4.AutoSize = True
        Me.Label_4.Location = New System.Drawing.Point(47, 101)
        Me.Label_4.Name = "Label_4"
        Me.Label_4.Size = New System.Drawing.Size(13, 13)
        Me.Label_4.TabIndex = 54
        Me.Label_4.Text = "4"
        Me.Label_4.Visible = False
        '
        'TextBox_Output4
        '
        Me.TextBox_Output4.Location = New System.Drawing.Point(182, 98)
        Me.TextBox_Output4.Name = "TextBox_Output4"
        Me.TextBox_Output4.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Output4.TabIndex = 53
        Me.TextBox_Output4.Text = "0"
        Me.TextBox_Output4.Visible = False
        '
        'TextBox_Input4
        '
        Me.TextBox_Input4.Location = New System.Drawing.Point(66, 98)
        Me.TextBox_Input4.Name = "TextBox_Input4"
        Me.TextBox_Input4.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Input4.TabIndex = 52
        Me.TextBox_Input4.Text = "0"
        Me.TextBox_Input4.Visible = False
        '
        'Label_3
        '
        Me.Label_3.AutoSize = True
        Me.Label_3.Location = New System.Drawing.Point(47, 75)
        Me.Label_3.Name = "Label_3"
        Me.Label_3.Size = New System.Drawing.Size(13, 13)
        Me.Label_3.TabIndex = 51
        Me.Label_3.Text = "3"
        Me.Label_3.Visible = False
        '
        'TextBox_Output3
        '
        Me.TextBox_Output3.Location = New System.Drawing.Point(182, 72)
        Me.TextBox_Output3.Name = "TextBox_Output3"
        Me.TextBox_Output3.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Output3.TabIndex = 50
        Me.TextBox_Output3.Text = "0"
        Me.TextBox_Output3.Visible = False
        '
        'TextBox_Input3
        '
        Me.TextBox_Input3.Location = New System.Drawing.Point(66, 72)
        Me.TextBox_Input3.Name = "TextBox_Input3"
        Me.TextBox_Input3.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Input3.TabIndex = 49
        Me.TextBox_Input3.Text = "0"
        Me.TextBox_Input3.Visible = False
        '
        'Label_2
        '
        Me.Label_2.AutoSize = True
        Me.Label_2.Location = New System.Drawing.Point(47, 49)
        Me.Label_2.Name = "Label_2"
        Me.Label_2.Size = New System.Drawing.Size(13, 13)
        Me.Label_2.TabIndex = 48
        Me.Label_2.Text = "2"
        '
        'TextBox_Output2
        '
        Me.TextBox_Output2.Location = New System.Drawing.Point(182, 46)
        Me.TextBox_Output2.Name = "TextBox_Output2"
        Me.TextBox_Output2.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Output2.TabIndex = 47
        Me.TextBox_Output2.Text = "0"
        '
        'TextBox_Input2
        '
        Me.TextBox_Input2.Location = New System.Drawing.Point(66, 46)
        Me.TextBox_Input2.Name = "TextBox_Input2"
        Me.TextBox_Input2.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Input2.TabIndex = 46
        Me.TextBox_Input2.Text = "0"
        '
        'Label_1
        '
        Me.Label_1.AutoSize = True
        Me.Label_1.Location = New System.Drawing.Point(47, 23)
        Me.Label_1.Name = "Label_1"
        Me.Label_1.Size = New System.Drawing.Size(13, 13)
        Me.Label_1.TabIndex = 45
        Me.Label_1.Text = "1"
        '
        'TextBox_Output1
        '
        Me.TextBox_Output1.Location = New System.Drawing.Point(182, 20)
        Me.TextBox_Output1.Name = "TextBox_Output1"
        Me.TextBox_Output1.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Output1.TabIndex = 44
        Me.TextBox_Output1.Text = "0"
        '
        'TextBox_Input1
        '
        Me.TextBox_Input1.Location = New System.Drawing.Point(66, 20)
        Me.TextBox_Input1.Name = "TextBox_Input1"
        Me.TextBox_Input1.Size = New System.Drawing.Size(47, 20)
        Me.TextBox_Input1.TabIndex = 43
        Me.TextBox_Input1.Text = "0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(190, 3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 13)
        Me.Label6.TabIndex = 42
        Me.Label6.Text = "Output"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(63, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "Input"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(319, 109)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "N Points"
        '
        'TextBox_NPoints
        '
        Me.TextBox_NPoints.Location = New System.Drawing.Point(272, 106)
        Me.TextBox_NPoints.Name = "TextBox_NPoints"
        Me.TextBox_NPoints.Size = New System.Drawing.Size(41, 20)
        Me.TextBox_NPoints.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(133, 109)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Name"
        '
        'ComboBox_Name
        '
        Me.ComboBox_Name.FormattingEnabled = True
        Me.ComboBox_Name.Location = New System.Drawing.Point(6, 106)
        Me.ComboBox_Name.Name = "ComboBox_Name"
        Me.ComboBox_Name.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox_Name.TabIndex = 4
        '
        'Button_Forward
        '
        Me.Button_Forward.Location = New System.Drawing.Point(272, 20)
        Me.Button_Forward.Name = "Button_Forward"
        Me.Button_Forward.Size = New System.Drawing.Size(94, 52)
        Me.Button_Forward.TabIndex = 2
        Me.Button_Forward.Text = ">>"
        Me.Button_Forward.UseVisualStyleBackColor = True
        '
        'Button_SaveToFile
        '
        Me.Button_SaveToFile.Location = New System.Drawing.Point(7, 49)
        Me.Button_SaveToFile.Name = "Button_SaveToFile"
        Me.Button_SaveToFile.Size = New System.Drawing.Size(101, 23)
        Me.Button_SaveToFile.TabIndex = 1
        Me.Button_SaveToFile.Text = "Save to File"
        Me.Button_SaveToFile.UseVisualStyleBackColor = True
        '
        'Button_LoadFromFile
        '
        Me.Button_LoadFromFile.Location = New System.Drawing.Point(7, 20)
        Me.Button_LoadFromFile.Name = "Button_LoadFromFile"
        Me.Button_LoadFromFile.Size = New System.Drawing.Size(101, 23)
        Me.Button_LoadFromFile.TabIndex = 0
        Me.Button_LoadFromFile.Text = "Load from File"
        Me.Button_LoadFromFile.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Cancel_btn)
        Me.GroupBox3.Controls.Add(Me.TableList)
        Me.GroupBox3.Location = New System.Drawing.Point(385, 13)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(207, 413)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Table List"
        '
        'TableList
        '
        Me.TableList.FormattingEnabled = True
        Me.TableList.Location = New System.Drawing.Point(7, 20)
        Me.TableList.Name = "TableList"
        Me.TableList.Size = New System.Drawing.Size(187, 147)
        Me.TableList.TabIndex = 0
        '
        'Button_OK
        '
        Me.Button_OK.Location = New System.Drawing.Point(517, 432)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(75, 23)
        Me.Button_OK.TabIndex = 2
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Annulla
        '
        Me.Button_Annulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button_Annulla.Location = New System.Drawing.Point(436, 432)
        Me.Button_Annulla.Name = "Button_Annulla"
        Me.Button_Annulla.Size = New System.Drawing.Size(75, 23)
        Me.Button_Annulla.TabIndex = 3
        Me.Button_Annulla.Text = "Annulla"
        Me.Button_Annulla.UseVisualStyleBackColor = True
        '
        'Cancel_btn
        '
        Me.Cancel_btn.Image = Global.Miralor.My.Resources.Resources.delete
        Me.Cancel_btn.Location = New System.Drawing.Point(150, 173)
        Me.Cancel_btn.Name = "Cancel_btn"
        Me.Cancel_btn.Size = New System.Drawing.Size(44, 27)
        Me.Cancel_btn.TabIndex = 3
        Me.Cancel_btn.UseVisualStyleBackColor = True
        '
        'frmTables
        '
        Me.AcceptButton = Me.Button_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button_Annulla
        Me.ClientSize = New System.Drawing.Size(602, 465)
        Me.Controls.Add(Me.Button_Annulla)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmTables"
        Me.Text = "Tables"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox_NPoints As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Name As System.Windows.Forms.ComboBox
    Friend WithEvents Button_Forward As System.Windows.Forms.Button
    Friend WithEvents Button_SaveToFile As System.Windows.Forms.Button
    Friend WithEvents Button_LoadFromFile As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TableList As System.Windows.Forms.ListBox
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Annulla As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label_sep17 As System.Windows.Forms.Label
    Friend WithEvents Label_17 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Output17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Input17 As System.Windows.Forms.TextBox
    Friend WithEvents Label_sep16 As System.Windows.Forms.Label
    Friend WithEvents Label_16 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Output16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Input16 As System.Windows.Forms.TextBox
    Friend WithEvents Label_sep15 As System.Windows.Forms.Label
    Friend WithEvents Label_15 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Output15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Input15 As System.Windows.Forms.TextBox
    Friend WithEvents Label_sep14 As System.Windows.Forms.Label
    Friend WithEvents Label_14 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Output14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Input14 As System.Windows.Forms.TextBox
    Friend WithEvents Label_sep13 As System.Windows.Forms.Label
    Friend WithEvents Label_13 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Output13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Input13 As System.Windows.Forms.TextBox
    Friend WithEvents Label_sep12 As System.Windows.Forms.Label
    Friend WithEvents Label_12 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Output12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Input12 As System.Windows.Forms.TextBox
    Friend WithEvents Label_sep11 As System.Windows.Forms.Label
    Friend WithEvents Label_11 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Output11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Input11 As System.Windows.Forms.TextBox
    Friend WithEvents Label_sep26 As System.Windows.Forms.Label
    Friend WithEvents Label_26 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Output26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Input26 As System.Windows.Forms.TextBox
    Friend WithEvents Label_sep25 As System.Windows.Forms.Label
    Friend WithEvents Label_sep24 As System.Windows.Forms.Label
    Friend WithEvents Label_sep23 As System.Windows.Forms.Label
    Friend WithEvents Label_sep22 As System.Windows.Forms.Label
    Friend WithEvents Label_sep21 As System.Windows.Forms.Label
    Friend WithEvents Label_sep20 As System.Windows.Forms.Label
    Friend WithEvents Label_sep19 As System.Windows.Forms.Label
    Friend WithEvents Label_sep18 As System.Windows.Forms.Label
    Friend WithEvents Label_25 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Output25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Input25 As System.Windows.Forms.TextBox
    Friend WithEvents Label_24 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Output24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Input24 As System.Windows.Forms.TextBox
    Friend WithEvents Label_23 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Output23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Input23 As System.Windows.Forms.TextBox
    Friend WithEvents Label_22 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Output22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Input22 As System.Windows.Forms.TextBox
    Friend WithEvents Label_21 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Output21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Input21 As System.Windows.Forms.TextBox
    Friend WithEvents Label_20 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Output20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Input20 As System.Windows.Forms.TextBox
    Friend WithEvents Label_19 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Output19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Input19 As System.Windows.Forms.TextBox
    Friend WithEvents Label_18 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Output18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Input18 As System.Windows.Forms.TextBox
    Friend WithEvents Label_sep10 As System.Windows.Forms.Label
    Friend WithEvents Label_10 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Output10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Input10 As System.Windows.Forms.TextBox
    Friend WithEvents Label_sep9 As System.Windows.Forms.Label
    Friend WithEvents Label_9 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Output9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Input9 As System.Windows.Forms.TextBox
    Friend WithEvents Label_sep8 As System.Windows.Forms.Label
    Friend WithEvents Label_sep7 As System.Windows.Forms.Label
    Friend WithEvents Label_sep6 As System.Windows.Forms.Label
    Friend WithEvents Label_sep5 As System.Windows.Forms.Label
    Friend WithEvents Label_sep4 As System.Windows.Forms.Label
    Friend WithEvents Label_sep3 As System.Windows.Forms.Label
    Friend WithEvents Label_sep2 As System.Windows.Forms.Label
    Friend WithEvents Label_sep1 As System.Windows.Forms.Label
    Friend WithEvents Label_8 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Output8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Input8 As System.Windows.Forms.TextBox
    Friend WithEvents Label_7 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Output7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Input7 As System.Windows.Forms.TextBox
    Friend WithEvents Label_6 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Output6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Input6 As System.Windows.Forms.TextBox
    Friend WithEvents Label_5 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Output5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Input5 As System.Windows.Forms.TextBox
    Friend WithEvents Label_4 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Output4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Input4 As System.Windows.Forms.TextBox
    Friend WithEvents Label_3 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Output3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Input3 As System.Windows.Forms.TextBox
    Friend WithEvents Label_2 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Output2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Input2 As System.Windows.Forms.TextBox
    Friend WithEvents Label_1 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Output1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Input1 As System.Windows.Forms.TextBox
    Friend WithEvents Cancel_btn As System.Windows.Forms.Button
End Class
