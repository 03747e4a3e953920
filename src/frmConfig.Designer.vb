Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Me.AnalogIn_group.Controls.Add(Me.Value_lbl)
        Me.AnalogIn_group.Controls.Add(Me.br_lbl)
        Me.AnalogIn_group.Controls.Add(Me.Value_txt0)
        Me.AnalogIn_group.Controls.Add(Me.Type_lbl)
        Me.AnalogIn_group.Controls.Add(Me.Sync_lbl)
        Me.AnalogIn_group.Controls.Add(Me.Ch_lbl)
        Me.AnalogIn_group.Controls.Add(Me.AnalogIn_btn)
        Me.AnalogIn_group.HeaderText = ""
        Me.AnalogIn_group.Location = New System.Drawing.Point(26, 3)
        Me.AnalogIn_group.Name = "AnalogIn_group"
        Me.AnalogIn_group.Size = New System.Drawing.Size(557, 389)
        Me.AnalogIn_group.TabIndex = 4
        '
        'Scale_btn
        '
        Me.Scale_btn.Location = New System.Drawing.Point(438, 328)
        Me.Scale_btn.Name = "Scale_btn"
        Me.Scale_btn.Size = New System.Drawing.Size(60, 24)
        Me.Scale_btn.TabIndex = 83
        Me.Scale_btn.Text = "Scale"
        '
        'Sync_btn
        '
        Me.Sync_btn.Location = New System.Drawing.Point(347, 328)
        Me.Sync_btn.Name = "Sync_btn"
        Me.Sync_btn.Size = New System.Drawing.Size(60, 24)
        Me.Sync_btn.TabIndex = 82
        Me.Sync_btn.Text = "Sync"
        '
        'Sync_txt1
        '
        Me.Sync_txt1.Location = New System.Drawing.Point(347, 91)
        Me.Sync_txt1.Name = "Sync_txt1"
        Me.Sync_txt1.Size = New System.Drawing.Size(74, 20)
        Me.Sync_txt1.TabIndex = 81
        '
        'Sync_txt2
        '
        Me.Sync_txt2.Location = New System.Drawing.Point(347, 121)
        Me.Sync_txt2.Name = "Sync_txt2"
        Me.Sync_txt2.Size = New System.Drawing.Size(74, 20)
        Me.Sync_txt2.TabIndex = 80
        '
        'Sync_txt3
        '
        Me.Sync_txt3.Location = New System.Drawing.Point(347, 151)
        Me.Sync_txt3.Name = "Sync_txt3"
        Me.Sync_txt3.Size = New System.Drawing.Size(74, 20)
        Me.Sync_txt3.TabIndex = 79
        '
        'Sync_txt4
        '
        Me.Sync_txt4.Location = New System.Drawing.Point(347, 181)
        Me.Sync_txt4.Name = "Sync_txt4"
        Me.Sync_txt4.Size = New System.Drawing.Size(74, 20)
        Me.Sync_txt4.TabIndex = 78
        '
        'Sync_txt5
        '
        Me.Sync_txt5.Location = New System.Drawing.Point(347, 211)
        Me.Sync_txt5.Name = "Sync_txt5"
        Me.Sync_txt5.Size = New System.Drawing.Size(74, 20)
        Me.Sync_txt5.TabIndex = 77
        '
        'Sync_txt6
        '
        Me.Sync_txt6.Location = New System.Drawing.Point(347, 241)
        Me.Sync_txt6.Name = "Sync_txt6"
        Me.Sync_txt6.Size = New System.Drawing.Size(74, 20)
        Me.Sync_txt6.TabIndex = 76
        '
        'Sync_txt7
        '
        Me.Sync_txt7.Location = New System.Drawing.Point(347, 271)
        Me.Sync_txt7.Name = "Sync_txt7"
        Me.Sync_txt7.Size = New System.Drawing.Size(74, 20)
        Me.Sync_txt7.TabIndex = 75
        '
        'Sync_txt0
        '
        Me.Sync_txt0.Location = New System.Drawing.Point(347, 61)
        Me.Sync_txt0.Name = "Sync_txt0"
        Me.Sync_txt0.Size = New System.Drawing.Size(74, 20)
        Me.Sync_txt0.TabIndex = 74
        '
        'Br_check1
        '
        Me.Br_check1.AutoSize = True
        Me.Br_check1.Location = New System.Drawing.Point(314, 90)
        Me.Br_check1.Name = "Br_check1"
        Me.Br_check1.Size = New System.Drawing.Size(15, 14)
        Me.Br_check1.TabIndex = 73
        Me.Br_check1.UseVisualStyleBackColor = True
        '
        'Br_check2
        '
        Me.Br_check2.AutoSize = True
        Me.Br_check2.Location = New System.Drawing.Point(314, 120)
        Me.Br_check2.Name = "Br_check2"
        Me.Br_check2.Size = New System.Drawing.Size(15, 14)
        Me.Br_check2.TabIndex = 72
        Me.Br_check2.UseVisualStyleBackColor = True
        '
        'Br_check4
        '
        Me.Br_check4.AutoSize = True
        Me.Br_check4.Location = New System.Drawing.Point(314, 180)
        Me.Br_check4.Name = "Br_check4"
        Me.Br_check4.Size = New System.Drawing.Size(15, 14)
        Me.Br_check4.TabIndex = 71
        Me.Br_check4.UseVisualStyleBackColor = True
        '
        'Br_check3
        '
        Me.Br_check3.AutoSize = True
        Me.Br_check3.Location = New System.Drawing.Point(314, 150)
        Me.Br_check3.Name = "Br_check3"
        Me.Br_check3.Size = New System.Drawing.Size(15, 14)
        Me.Br_check3.TabIndex = 70
        Me.Br_check3.UseVisualStyleBackColor = True
        '
        'Br_check5
        '
        Me.Br_check5.AutoSize = True
        Me.Br_check5.Location = New System.Drawing.Point(314, 210)
        Me.Br_check5.Name = "Br_check5"
        Me.Br_check5.Size = New System.Drawing.Size(15, 14)
        Me.Br_check5.TabIndex = 69
        Me.Br_check5.UseVisualStyleBackColor = True
        '
        'Br_check6
        '
        Me.Br_check6.AutoSize = True
        Me.Br_check6.Location = New System.Drawing.Point(314, 240)
        Me.Br_check6.Name = "Br_check6"
        Me.Br_check6.Size = New System.Drawing.Size(15, 14)
        Me.Br_check6.TabIndex = 68
        Me.Br_check6.UseVisualStyleBackColor = True
        '
        'Br_check7
        '
        Me.Br_check7.AutoSize = True
        Me.Br_check7.Location = New System.Drawing.Point(314, 270)
        Me.Br_check7.Name = "Br_check7"
        Me.Br_check7.Size = New System.Drawing.Size(15, 14)
        Me.Br_check7.TabIndex = 67
        Me.Br_check7.UseVisualStyleBackColor = True
        '
        'Br_check0
        '
        Me.Br_check0.AutoSize = True
        Me.Br_check0.Location = New System.Drawing.Point(314, 60)
        Me.Br_check0.Name = "Br_check0"
        Me.Br_check0.Size = New System.Drawing.Size(15, 14)
        Me.Br_check0.TabIndex = 66
        Me.Br_check0.UseVisualStyleBackColor = True
        '
        'En_check1
        '
        Me.En_check1.AutoSize = True
        Me.En_check1.Location = New System.Drawing.Point(184, 91)
        Me.En_check1.Name = "En_check1"
        Me.En_check1.Size = New System.Drawing.Size(15, 14)
        Me.En_check1.TabIndex = 65
        Me.En_check1.UseVisualStyleBackColor = True
        '
        'En_check2
        '
        Me.En_check2.AutoSize = True
        Me.En_check2.Location = New System.Drawing.Point(184, 121)
        Me.En_check2.Name = "En_check2"
        Me.En_check2.Size = New System.Drawing.Size(15, 14)
        Me.En_check2.TabIndex = 64
        Me.En_check2.UseVisualStyleBackColor = True
        '
        'En_check4
        '
        Me.En_check4.AutoSize = True
        Me.En_check4.Location = New System.Drawing.Point(184, 181)
        Me.En_check4.Name = "En_check4"
        Me.En_check4.Size = New System.Drawing.Size(15, 14)
        Me.En_check4.TabIndex = 63
        Me.En_check4.UseVisualStyleBackColor = True
        '
        'En_check3
        '
        Me.En_check3.AutoSize = True
        Me.En_check3.Location = New System.Drawing.Point(184, 151)
        Me.En_check3.Name = "En_check3"
        Me.En_check3.Size = New System.Drawing.Size(15, 14)
        Me.En_check3.TabIndex = 62
        Me.En_check3.UseVisualStyleBackColor = True
        '
        'En_check5
        '
        Me.En_check5.AutoSize = True
        Me.En_check5.Location = New System.Drawing.Point(184, 211)
        Me.En_check5.Name = "En_check5"
        Me.En_check5.Size = New System.Drawing.Size(15, 14)
        Me.En_check5.TabIndex = 61
        Me.En_check5.UseVisualStyleBackColor = True
        '
        'En_check6
        '
        Me.En_check6.AutoSize = True
        Me.En_check6.Location = New System.Drawing.Point(184, 241)
        Me.En_check6.Name = "En_check6"
        Me.En_check6.Size = New System.Drawing.Size(15, 14)
        Me.En_check6.TabIndex = 60
        Me.En_check6.UseVisualStyleBackColor = True
        '
        'En_check7
        '
        Me.En_check7.AutoSize = True
        Me.En_check7.Location = New System.Drawing.Point(184, 271)
        Me.En_check7.Name = "En_check7"
        Me.En_check7.Size = New System.Drawing.Size(15, 14)
        Me.En_check7.TabIndex = 59
        Me.En_check7.UseVisualStyleBackColor = True
        '
        'En_check0
        '
        Me.En_check0.AutoSize = True
        Me.En_check0.Location = New System.Drawing.Point(184, 61)
        Me.En_check0.Name = "En_check0"
        Me.En_check0.Size = New System.Drawing.Size(15, 14)
        Me.En_check0.TabIndex = 58
        Me.En_check0.UseVisualStyleBackColor = True
        '
        'En_lbl
        '
        Me.En_lbl.AutoSize = True
        Me.En_lbl.Location = New System.Drawing.Point(181, 27)
        Me.En_lbl.Name = "En_lbl"
        Me.En_lbl.Size = New System.Drawing.Size(20, 13)
        Me.En_lbl.TabIndex = 57
        Me.En_lbl.Text = "En"
        '
        'Value_txt1
        '
        Me.Value_txt1.Location = New System.Drawing.Point(218, 90)
        Me.Value_txt1.Name = "Value_txt1"
        Me.Value_txt1.Size = New System.Drawing.Size(74, 20)
        Me.Value_txt1.TabIndex = 56
        '
        'Value_txt2
        '
        Me.Value_txt2.Location = New System.Drawing.Point(218, 120)
        Me.Value_txt2.Name = "Value_txt2"
        Me.Value_txt2.Size = New System.Drawing.Size(74, 20)
        Me.Value_txt2.TabIndex = 55
        '
        'Value_txt3
        '
        Me.Value_txt3.Location = New System.Drawing.Point(218, 150)
        Me.Value_txt3.Name = "Value_txt3"
        Me.Value_txt3.Size = New System.Drawing.Size(74, 20)
        Me.Value_txt3.TabIndex = 54
        '
        'Value_txt4
        '
        Me.Value_txt4.Location = New System.Drawing.Point(218, 180)
        Me.Value_txt4.Name = "Value_txt4"
        Me.Value_txt4.Size = New System.Drawing.Size(74, 20)
        Me.Value_txt4.TabIndex = 53
        '
        'Value_txt5
        '
        Me.Value_txt5.Location = New System.Drawing.Point(218, 210)
        Me.Value_txt5.Name = "Value_txt5"
        Me.Value_txt5.Size = New System.Drawing.Size(74, 20)
        Me.Value_txt5.TabIndex = 52
        '
        'Value_txt6
        '
        Me.Value_txt6.Location = New System.Drawing.Point(218, 240)
        Me.Value_txt6.Name = "Value_txt6"
        Me.Value_txt6.Size = New System.Drawing.Size(74, 20)
        Me.Value_txt6.TabIndex = 51
        '
        'Value_txt7
        '
        Me.Value_txt7.Location = New System.Drawing.Point(218, 270)
        Me.Value_txt7.Name = "Value_txt7"
        Me.Value_txt7.Size = New System.Drawing.Size(74, 20)
        Me.Value_txt7.TabIndex = 50
        '
        'TypeIn_combo7
        '
        Me.TypeIn_combo7.AllowShowFocusCues = False
        Me.TypeIn_combo7.Location = New System.Drawing.Point(87, 270)
        Me.TypeIn_combo7.Name = "TypeIn_combo7"
        Me.TypeIn_combo7.Size = New System.Drawing.Size(80, 20)
        Me.TypeIn_combo7.TabIndex = 49
        Me.TypeIn_combo7.Text = "RadDropDownList9"
        '
        'TypeIn_combo6
        '
        Me.TypeIn_combo6.AllowShowFocusCues = False
        Me.TypeIn_combo6.Location = New System.Drawing.Point(87, 240)
        Me.TypeIn_combo6.Name = "TypeIn_combo6"
        Me.TypeIn_combo6.Size = New System.Drawing.Size(80, 20)
        Me.TypeIn_combo6.TabIndex = 48
        Me.TypeIn_combo6.Text = "RadDropDownList8"
        '
        'TypeIn_combo5
        '
        Me.TypeIn_combo5.AllowShowFocusCues = False
        Me.TypeIn_combo5.Location = New System.Drawing.Point(87, 210)
        Me.TypeIn_combo5.Name = "TypeIn_combo5"
        Me.TypeIn_combo5.Size = New System.Drawing.Size(80, 20)
        Me.TypeIn_combo5.TabIndex = 47
        Me.TypeIn_combo5.Text = "RadDropDownList7"
        '
        'TypeIn_combo4
        '
        Me.TypeIn_combo4.AllowShowFocusCues = False
        Me.TypeIn_combo4.Location = New System.Drawing.Point(87, 180)
        Me.TypeIn_combo4.Name = "TypeIn_combo4"
        Me.TypeIn_combo4.Size = New System.Drawing.Size(80, 20)
        Me.TypeIn_combo4.TabIndex = 46
        Me.TypeIn_combo4.Text = "RadDropDownList6"
        '
        'TypeIn_combo3
        '
        Me.TypeIn_combo3.AllowShowFocusCues = False
        Me.TypeIn_combo3.Location = New System.Drawing.Point(87, 150)
        Me.TypeIn_combo3.Name = "TypeIn_combo3"
        Me.TypeIn_combo3.Size = New System.Drawing.Size(80, 20)
        Me.TypeIn_combo3.TabIndex = 44
        Me.TypeIn_combo3.Text = "RadDropDownList5"
        '
        'TypeIn_combo1
        '
        Me.TypeIn_combo1.AllowShowFocusCues = False
        Me.TypeIn_combo1.Location = New System.Drawing.Point(87, 90)
        Me.TypeIn_combo1.Name = "TypeIn_combo1"
        Me.TypeIn_combo1.Size = New System.Drawing.Size(80, 20)
        Me.TypeIn_combo1.TabIndex = 45
        Me.TypeIn_combo1.Text = "RadDropDownList4"
        '
        'TypeIn_combo2
        '
        Me.TypeIn_combo2.AllowShowFocusCues = False
        Me.TypeIn_combo2.Location = New System.Drawing.Point(87, 120)
        Me.TypeIn_combo2.Name = "TypeIn_combo2"
        Me.TypeIn_combo2.Size = New System.Drawing.Size(80, 20)
        Me.TypeIn_combo2.TabIndex = 44
        Me.TypeIn_combo2.Text = "RadDropDownList3"
        '
        'TypeIn_combo0
        '
        Me.TypeIn_combo0.AllowShowFocusCues = False
        Me.TypeIn_combo0.Location = New System.Drawing.Point(87, 60)
        Me.TypeIn_combo0.Name = "TypeIn_combo0"
        Me.TypeIn_combo0.Size = New System.Drawing.Size(80, 20)
        Me.TypeIn_combo0.TabIndex = 43
        Me.TypeIn_combo0.Text = "RadDropDownList2"
        '
        'In_lbl1
        '
        Me.In_lbl1.AutoSize = True
        Me.In_lbl1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.In_lbl1.Location = New System.Drawing.Point(36, 91)
        Me.In_lbl1.Name = "In_lbl1"
        Me.In_lbl1.Size = New System.Drawing.Size(13, 13)
        Me.In_lbl1.TabIndex = 42
        Me.In_lbl1.Text = "1"
        '
        'In_lbl6
        '
        Me.In_lbl6.AutoSize = True
        Me.In_lbl6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.In_lbl6.Location = New System.Drawing.Point(36, 241)
        Me.In_lbl6.Name = "In_lbl6"
        Me.In_lbl6.Size = New System.Drawing.Size(13, 13)
        Me.In_lbl6.TabIndex = 41
        Me.In_lbl6.Text = "6"
        '
        'In_lbl7
        '
        Me.In_lbl7.AutoSize = True
        Me.In_lbl7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.In_lbl7.Location = New System.Drawing.Point(36, 271)
        Me.In_lbl7.Name = "In_lbl7"
        Me.In_lbl7.Size = New System.Drawing.Size(13, 13)
        Me.In_lbl7.TabIndex = 40
        Me.In_lbl7.Text = "7"
        '
        'In_lbl5
        '
        Me.In_lbl5.AutoSize = True
        Me.In_lbl5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.In_lbl5.Location = New System.Drawing.Point(36, 211)
        Me.In_lbl5.Name = "In_lbl5"
        Me.In_lbl5.Size = New System.Drawing.Size(13, 13)
        Me.In_lbl5.TabIndex = 39
        Me.In_lbl5.Text = "5"
        '
        'In_lbl4
        '
        Me.In_lbl4.AutoSize = True
        Me.In_lbl4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.In_lbl4.Location = New System.Drawing.Point(36, 181)
        Me.In_lbl4.Name = "In_lbl4"
        Me.In_lbl4.Size = New System.Drawing.Size(13, 13)
        Me.In_lbl4.TabIndex = 38
        Me.In_lbl4.Text = "4"
        '
        'In_lbl3
        '
        Me.In_lbl3.AutoSize = True
        Me.In_lbl3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.In_lbl3.Location = New System.Drawing.Point(36, 151)
        Me.In_lbl3.Name = "In_lbl3"
        Me.In_lbl3.Size = New System.Drawing.Size(13, 13)
        Me.In_lbl3.TabIndex = 37
        Me.In_lbl3.Text = "3"
        '
        'In_lbl2
        '
        Me.In_lbl2.AutoSize = True
        Me.In_lbl2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.In_lbl2.Location = New System.Drawing.Point(36, 121)
        Me.In_lbl2.Name = "In_lbl2"
        Me.In_lbl2.Size = New System.Drawing.Size(13, 13)
        Me.In_lbl2.TabIndex = 36
        Me.In_lbl2.Text = "2"
        '
        'In_lbl0
        '
        Me.In_lbl0.AutoSize = True
        Me.In_lbl0.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.In_lbl0.Location = New System.Drawing.Point(36, 61)
        Me.In_lbl0.Name = "In_lbl0"
        Me.In_lbl0.Size = New System.Drawing.Size(13, 13)
        Me.In_lbl0.TabIndex = 33
        Me.In_lbl0.Text = "0"
        '
        'Value_lbl
        '
        Me.Value_lbl.AutoSize = True
        Me.Value_lbl.Location = New System.Drawing.Point(235, 27)
        Me.Value_lbl.Name = "Value_lbl"
        Me.Value_lbl.Size = New System.Drawing.Size(35, 13)
        Me.Value_lbl.TabIndex = 27
        Me.Value_lbl.Text = "Value"
        '
        'br_lbl
        '
        Me.br_lbl.AutoSize = True
        Me.br_lbl.Location = New System.Drawing.Point(311, 27)
        Me.br_lbl.Name = "br_lbl"
        Me.br_lbl.Size = New System.Drawing.Size(17, 13)
        Me.br_lbl.TabIndex = 26
        Me.br_lbl.Text = "Br"
        '
        'Value_txt0
        '
        Me.Value_txt0.Location = New System.Drawing.Point(218, 60)
        Me.Value_txt0.Name = "Value_txt0"
        Me.Value_txt0.Size = New System.Drawing.Size(74, 20)
        Me.Value_txt0.TabIndex = 25
        '
        'Type_lbl
        '
        Me.Type_lbl.AutoSize = True
        Me.Type_lbl.Location = New System.Drawing.Point(95, 27)
        Me.Type_lbl.Name = "Type_lbl"
        Me.Type_lbl.Size = New System.Drawing.Size(30, 13)
        Me.Type_lbl.TabIndex = 24
        Me.Type_lbl.Text = "Type"
        '
        'Sync_lbl
        '
        Me.Sync_lbl.AutoSize = True
        Me.Sync_lbl.Location = New System.Drawing.Point(364, 27)
        Me.Sync_lbl.Name = "Sync_lbl"
        Me.Sync_lbl.Size = New System.Drawing.Size(30, 13)
        Me.Sync_lbl.TabIndex = 22
        Me.Sync_lbl.Text = "Sync"
        '
        'Ch_lbl
        '
        Me.Ch_lbl.AutoSize = True
        Me.Ch_lbl.Location = New System.Drawing.Point(32, 26)
        Me.Ch_lbl.Name = "Ch_lbl"
        Me.Ch_lbl.Size = New System.Drawing.Size(21, 13)
        Me.Ch_lbl.TabIndex = 21
        Me.Ch_lbl.Text = "Ch"
        '
        'AnalogIn_btn
        '
        Me.AnalogIn_btn.Image = My.Resources.Resources.pencil
        Me.AnalogIn_btn.Location = New System.Drawing.Point(147, 26)
        Me.AnalogIn_btn.Name = "AnalogIn_btn"
        Me.AnalogIn_btn.Size = New System.Drawing.Size(20, 24)
        Me.AnalogIn_btn.TabIndex = 7
        '
        'Scale_group
        '
        Me.Scale_group.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Scale_group.Controls.Add(Me.Label76)
        Me.Scale_group.Controls.Add(Me.Label75)
        Me.Scale_group.Controls.Add(Me.Label73)
        Me.Scale_group.Controls.Add(Me.Label72)
        Me.Scale_group.Controls.Add(Me.Label71)
        Me.Scale_group.Controls.Add(Me.Label69)
        Me.Scale_group.Controls.Add(Me.Label68)
        Me.Scale_group.Controls.Add(Me.Label74)
        Me.Scale_group.Controls.Add(Me.Label48)
        Me.Scale_group.Controls.Add(Me.Label66)
        Me.Scale_group.Controls.Add(Me.ZeroIn_txt1)
        Me.Scale_group.Controls.Add(Me.ZeroIn_txt2)
        Me.Scale_group.Controls.Add(Me.ZeroIn_txt3)
        Me.Scale_group.Controls.Add(Me.ZeroIn_txt4)
        Me.Scale_group.Controls.Add(Me.ZeroIn_txt5)
        Me.Scale_group.Controls.Add(Me.ZeroIn_txt6)
        Me.Scale_group.Controls.Add(Me.ZeroIn_txt7)
        Me.Scale_group.Controls.Add(Me.ZeroIn_txt0)
        Me.Scale_group.Controls.Add(Me.SpanOut_txt1)
        Me.Scale_group.Controls.Add(Me.SpanOut_txt2)
        Me.Scale_group.Controls.Add(Me.SpanOut_txt3)
        Me.Scale_group.Controls.Add(Me.SpanOut_txt4)
        Me.Scale_group.Controls.Add(Me.SpanOut_txt5)
        Me.Scale_group.Controls.Add(Me.SpanOut_txt6)
        Me.Scale_group.Controls.Add(Me.SpanOut_txt7)
        Me.Scale_group.Controls.Add(Me.SpanOut_txt0)
        Me.Scale_group.Controls.Add(Me.Back_btn)
        Me.Scale_group.Controls.Add(Me.ZeroOut_txt1)
        Me.Scale_group.Controls.Add(Me.ZeroOut_txt2)
        Me.Scale_group.Controls.Add(Me.ZeroOut_txt3)
        Me.Scale_group.Controls.Add(Me.ZeroOut_txt4)
        Me.Scale_group.Controls.Add(Me.ZeroOut_txt5)
        Me.Scale_group.Controls.Add(Me.ZeroOut_txt6)
        Me.Scale_group.Controls.Add(Me.ZeroOut_txt7)
        Me.Scale_group.Controls.Add(Me.ZeroOut_txt0)
        Me.Scale_group.Controls.Add(Me.SpanIn_txt1)
        Me.Scale_group.Controls.Add(Me.SpanIn_txt2)
        Me.Scale_group.Controls.Add(Me.SpanIn_txt3)
        Me.Scale_group.Controls.Add(Me.SpanIn_txt4)
        Me.Scale_group.Controls.Add(Me.SpanIn_txt5)
        Me.Scale_group.Controls.Add(Me.SpanIn_txt6)
        Me.Scale_group.Controls.Add(Me.SpanIn_txt7)
        Me.Scale_group.Controls.Add(Me.Label49)
        Me.Scale_group.Controls.Add(Me.Label50)
        Me.Scale_group.Controls.Add(Me.Label51)
        Me.Scale_group.Controls.Add(Me.Label53)
        Me.Scale_group.Controls.Add(Me.Label54)
        Me.Scale_group.Controls.Add(Me.Label62)
        Me.Scale_group.Controls.Add(Me.Label63)
        Me.Scale_group.Controls.Add(Me.Label64)
        Me.Scale_group.Controls.Add(Me.Label65)
        Me.Scale_group.Controls.Add(Me.SpanIn_txt0)
        Me.Scale_group.Controls.Add(Me.Label67)
        Me.Scale_group.Controls.Add(Me.Label70)
        Me.Scale_group.Controls.Add(Me.ScaleEdit_btn)
        Me.Scale_group.HeaderText = ""
        Me.Scale_group.Location = New System.Drawing.Point(150, 3)
        Me.Scale_group.Name = "Scale_group"
        Me.Scale_group.Size = New System.Drawing.Size(566, 389)
        Me.Scale_group.TabIndex = 84
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(250, 93)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(15, 13)
        Me.Label76.TabIndex = 114
        Me.Label76.Text = ">"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(250, 120)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(15, 13)
        Me.Label75.TabIndex = 113
        Me.Label75.Text = ">"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(250, 155)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(15, 13)
        Me.Label73.TabIndex = 112
        Me.Label73.Text = ">"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(250, 180)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(15, 13)
        Me.Label72.TabIndex = 111
        Me.Label72.Text = ">"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(250, 215)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(15, 13)
        Me.Label71.TabIndex = 110
        Me.Label71.Text = ">"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(250, 247)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(15, 13)
        Me.Label69.TabIndex = 109
        Me.Label69.Text = ">"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(250, 277)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(15, 13)
        Me.Label68.TabIndex = 108
        Me.Label68.Text = ">"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(250, 63)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(15, 13)
        Me.Label74.TabIndex = 107
        Me.Label74.Text = ">"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(377, 27)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(56, 13)
        Me.Label48.TabIndex = 101
        Me.Label48.Text = "Span Out"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(284, 26)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(53, 13)
        Me.Label66.TabIndex = 100
        Me.Label66.Text = "Zero Out"
        '
        'ZeroIn_txt1
        '
        Me.ZeroIn_txt1.Location = New System.Drawing.Point(65, 91)
        Me.ZeroIn_txt1.Name = "ZeroIn_txt1"
        Me.ZeroIn_txt1.Size = New System.Drawing.Size(74, 20)
        Me.ZeroIn_txt1.TabIndex = 99
        '
        'ZeroIn_txt2
        '
        Me.ZeroIn_txt2.Location = New System.Drawing.Point(65, 121)
        Me.ZeroIn_txt2.Name = "ZeroIn_txt2"
        Me.ZeroIn_txt2.Size = New System.Drawing.Size(74, 20)
        Me.ZeroIn_txt2.TabIndex = 98
        '
        'ZeroIn_txt3
        '
        Me.ZeroIn_txt3.Location = New System.Drawing.Point(65, 151)
        Me.ZeroIn_txt3.Name = "ZeroIn_txt3"
        Me.ZeroIn_txt3.Size = New System.Drawing.Size(74, 20)
        Me.ZeroIn_txt3.TabIndex = 97
        '
        'ZeroIn_txt4
        '
        Me.ZeroIn_txt4.Location = New System.Drawing.Point(65, 181)
        Me.ZeroIn_txt4.Name = "ZeroIn_txt4"
        Me.ZeroIn_txt4.Size = New System.Drawing.Size(74, 20)
        Me.ZeroIn_txt4.TabIndex = 96
        '
        'ZeroIn_txt5
        '
        Me.ZeroIn_txt5.Location = New System.Drawing.Point(65, 211)
        Me.ZeroIn_txt5.Name = "ZeroIn_txt5"
        Me.ZeroIn_txt5.Size = New System.Drawing.Size(74, 20)
        Me.ZeroIn_txt5.TabIndex = 95
        '
        'ZeroIn_txt6
        '
        Me.ZeroIn_txt6.Location = New System.Drawing.Point(65, 241)
        Me.ZeroIn_txt6.Name = "ZeroIn_txt6"
        Me.ZeroIn_txt6.Size = New System.Drawing.Size(74, 20)
        Me.ZeroIn_txt6.TabIndex = 94
        '
        'ZeroIn_txt7
        '
        Me.ZeroIn_txt7.Location = New System.Drawing.Point(65, 271)
        Me.ZeroIn_txt7.Name = "ZeroIn_txt7"
        Me.ZeroIn_txt7.Size = New System.Drawing.Size(74, 20)
        Me.ZeroIn_txt7.TabIndex = 93
        '
        'ZeroIn_txt0
        '
        Me.ZeroIn_txt0.Location = New System.Drawing.Point(65, 61)
        Me.ZeroIn_txt0.Name = "ZeroIn_txt0"
        Me.ZeroIn_txt0.Size = New System.Drawing.Size(74, 20)
        Me.ZeroIn_txt0.TabIndex = 92
        '
        'SpanOut_txt1
        '
        Me.SpanOut_txt1.Location = New System.Drawing.Point(380, 93)
        Me.SpanOut_txt1.Name = "SpanOut_txt1"
        Me.SpanOut_txt1.Size = New System.Drawing.Size(74, 20)
        Me.SpanOut_txt1.TabIndex = 91
        '
        'SpanOut_txt2
        '
        Me.SpanOut_txt2.Location = New System.Drawing.Point(380, 123)
        Me.SpanOut_txt2.Name = "SpanOut_txt2"
        Me.SpanOut_txt2.Size = New System.Drawing.Size(74, 20)
        Me.SpanOut_txt2.TabIndex = 90
        '
        'SpanOut_txt3
        '
        Me.SpanOut_txt3.Location = New System.Drawing.Point(380, 153)
        Me.SpanOut_txt3.Name = "SpanOut_txt3"
        Me.SpanOut_txt3.Size = New System.Drawing.Size(74, 20)
        Me.SpanOut_txt3.TabIndex = 89
        '
        'SpanOut_txt4
        '
        Me.SpanOut_txt4.Location = New System.Drawing.Point(380, 183)
        Me.SpanOut_txt4.Name = "SpanOut_txt4"
        Me.SpanOut_txt4.Size = New System.Drawing.Size(74, 20)
        Me.SpanOut_txt4.TabIndex = 88
        '
        'SpanOut_txt5
        '
        Me.SpanOut_txt5.Location = New System.Drawing.Point(380, 213)
        Me.SpanOut_txt5.Name = "SpanOut_txt5"
        Me.SpanOut_txt5.Size = New System.Drawing.Size(74, 20)
        Me.SpanOut_txt5.TabIndex = 87
        '
        'SpanOut_txt6
        '
        Me.SpanOut_txt6.Location = New System.Drawing.Point(380, 243)
        Me.SpanOut_txt6.Name = "SpanOut_txt6"
        Me.SpanOut_txt6.Size = New System.Drawing.Size(74, 20)
        Me.SpanOut_txt6.TabIndex = 86
        '
        'SpanOut_txt7
        '
        Me.SpanOut_txt7.Location = New System.Drawing.Point(380, 273)
        Me.SpanOut_txt7.Name = "SpanOut_txt7"
        Me.SpanOut_txt7.Size = New System.Drawing.Size(74, 20)
        Me.SpanOut_txt7.TabIndex = 85
        '
        'SpanOut_txt0
        '
        Me.SpanOut_txt0.Location = New System.Drawing.Point(380, 63)
        Me.SpanOut_txt0.Name = "SpanOut_txt0"
        Me.SpanOut_txt0.Size = New System.Drawing.Size(74, 20)
        Me.SpanOut_txt0.TabIndex = 84
        '
        'Back_btn
        '
        Me.Back_btn.Location = New System.Drawing.Point(441, 314)
        Me.Back_btn.Name = "Back_btn"
        Me.Back_btn.Size = New System.Drawing.Size(60, 24)
        Me.Back_btn.TabIndex = 83
        Me.Back_btn.Text = "Back"
        '
        'ZeroOut_txt1
        '
        Me.ZeroOut_txt1.Location = New System.Drawing.Point(274, 91)
        Me.ZeroOut_txt1.Name = "ZeroOut_txt1"
        Me.ZeroOut_txt1.Size = New System.Drawing.Size(74, 20)
        Me.ZeroOut_txt1.TabIndex = 81
        '
        'ZeroOut_txt2
        '
        Me.ZeroOut_txt2.Location = New System.Drawing.Point(274, 121)
        Me.ZeroOut_txt2.Name = "ZeroOut_txt2"
        Me.ZeroOut_txt2.Size = New System.Drawing.Size(74, 20)
        Me.ZeroOut_txt2.TabIndex = 80
        '
        'ZeroOut_txt3
        '
        Me.ZeroOut_txt3.Location = New System.Drawing.Point(274, 151)
        Me.ZeroOut_txt3.Name = "ZeroOut_txt3"
        Me.ZeroOut_txt3.Size = New System.Drawing.Size(74, 20)
        Me.ZeroOut_txt3.TabIndex = 79
        '
        'ZeroOut_txt4
        '
        Me.ZeroOut_txt4.Location = New System.Drawing.Point(274, 181)
        Me.ZeroOut_txt4.Name = "ZeroOut_txt4"
        Me.ZeroOut_txt4.Size = New System.Drawing.Size(74, 20)
        Me.ZeroOut_txt4.TabIndex = 78
        '
        'ZeroOut_txt5
        '
        Me.ZeroOut_txt5.Location = New System.Drawing.Point(274, 211)
        Me.ZeroOut_txt5.Name = "ZeroOut_txt5"
        Me.ZeroOut_txt5.Size = New System.Drawing.Size(74, 20)
        Me.ZeroOut_txt5.TabIndex = 77
        '
        'ZeroOut_txt6
        '
        Me.ZeroOut_txt6.Location = New System.Drawing.Point(274, 241)
        Me.ZeroOut_txt6.Name = "ZeroOut_txt6"
        Me.ZeroOut_txt6.Size = New System.Drawing.Size(74, 20)
        Me.ZeroOut_txt6.TabIndex = 76
        '
        'ZeroOut_txt7
        '
        Me.ZeroOut_txt7.Location = New System.Drawing.Point(274, 271)
        Me.ZeroOut_txt7.Name = "ZeroOut_txt7"
        Me.ZeroOut_txt7.Size = New System.Drawing.Size(74, 20)
        Me.ZeroOut_txt7.TabIndex = 75
        '
        'ZeroOut_txt0
        '
        Me.ZeroOut_txt0.Location = New System.Drawing.Point(274, 61)
        Me.ZeroOut_txt0.Name = "ZeroOut_txt0"
        Me.ZeroOut_txt0.Size = New System.Drawing.Size(74, 20)
        Me.ZeroOut_txt0.TabIndex = 74
        '
        'SpanIn_txt1
        '
        Me.SpanIn_txt1.Location = New System.Drawing.Point(164, 91)
        Me.SpanIn_txt1.Name = "SpanIn_txt1"
        Me.SpanIn_txt1.Size = New System.Drawing.Size(74, 20)
        Me.SpanIn_txt1.TabIndex = 56
        '
        'SpanIn_txt2
        '
        Me.SpanIn_txt2.Location = New System.Drawing.Point(164, 121)
        Me.SpanIn_txt2.Name = "SpanIn_txt2"
        Me.SpanIn_txt2.Size = New System.Drawing.Size(74, 20)
        Me.SpanIn_txt2.TabIndex = 55
        '
        'SpanIn_txt3
        '
        Me.SpanIn_txt3.Location = New System.Drawing.Point(164, 151)
        Me.SpanIn_txt3.Name = "SpanIn_txt3"
        Me.SpanIn_txt3.Size = New System.Drawing.Size(74, 20)
        Me.SpanIn_txt3.TabIndex = 54
        '
        'SpanIn_txt4
        '
        Me.SpanIn_txt4.Location = New System.Drawing.Point(164, 181)
        Me.SpanIn_txt4.Name = "SpanIn_txt4"
        Me.SpanIn_txt4.Size = New System.Drawing.Size(74, 20)
        Me.SpanIn_txt4.TabIndex = 53
        '
        'SpanIn_txt5
        '
        Me.SpanIn_txt5.Location = New System.Drawing.Point(164, 211)
        Me.SpanIn_txt5.Name = "SpanIn_txt5"
        Me.SpanIn_txt5.Size = New System.Drawing.Size(74, 20)
        Me.SpanIn_txt5.TabIndex = 52
        '
        'SpanIn_txt6
        '
        Me.SpanIn_txt6.Location = New System.Drawing.Point(164, 241)
        Me.SpanIn_txt6.Name = "SpanIn_txt6"
        Me.SpanIn_txt6.Size = New System.Drawing.Size(74, 20)
        Me.SpanIn_txt6.TabIndex = 51
        '
        'SpanIn_txt7
        '
        Me.SpanIn_txt7.Location = New System.Drawing.Point(164, 271)
        Me.SpanIn_txt7.Name = "SpanIn_txt7"
        Me.SpanIn_txt7.Size = New System.Drawing.Size(74, 20)
        Me.SpanIn_txt7.TabIndex = 50
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label49.Location = New System.Drawing.Point(36, 91)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(13, 13)
        Me.Label49.TabIndex = 42
        Me.Label49.Text = "1"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label50.Location = New System.Drawing.Point(36, 241)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(13, 13)
        Me.Label50.TabIndex = 41
        Me.Label50.Text = "6"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label51.Location = New System.Drawing.Point(36, 271)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(13, 13)
        Me.Label51.TabIndex = 40
        Me.Label51.Text = "7"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label53.Location = New System.Drawing.Point(36, 211)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(13, 13)
        Me.Label53.TabIndex = 39
        Me.Label53.Text = "5"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label54.Location = New System.Drawing.Point(36, 181)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(13, 13)
        Me.Label54.TabIndex = 38
        Me.Label54.Text = "4"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label62.Location = New System.Drawing.Point(36, 151)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(13, 13)
        Me.Label62.TabIndex = 37
        Me.Label62.Text = "3"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label63.Location = New System.Drawing.Point(36, 121)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(13, 13)
        Me.Label63.TabIndex = 36
        Me.Label63.Text = "2"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label64.Location = New System.Drawing.Point(36, 61)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(13, 13)
        Me.Label64.TabIndex = 33
        Me.Label64.Text = "0"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(171, 26)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(46, 13)
        Me.Label65.TabIndex = 27
        Me.Label65.Text = "Span In"
        '
        'SpanIn_txt0
        '
        Me.SpanIn_txt0.Location = New System.Drawing.Point(164, 61)
        Me.SpanIn_txt0.Name = "SpanIn_txt0"
        Me.SpanIn_txt0.Size = New System.Drawing.Size(74, 20)
        Me.SpanIn_txt0.TabIndex = 25
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(70, 27)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(43, 13)
        Me.Label67.TabIndex = 24
        Me.Label67.Text = "Zero In"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(32, 26)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(21, 13)
        Me.Label70.TabIndex = 21
        Me.Label70.Text = "Ch"
        '
        'ScaleEdit_btn
        '
        Me.ScaleEdit_btn.Image = My.Resources.Resources.pencil
        Me.ScaleEdit_btn.Location = New System.Drawing.Point(484, 262)
        Me.ScaleEdit_btn.Name = "ScaleEdit_btn"
        Me.ScaleEdit_btn.Size = New System.Drawing.Size(20, 24)
        Me.ScaleEdit_btn.TabIndex = 7
        '
        'AnalogOut_page
        '
        Me.AnalogOut_page.Controls.Add(Me.AnalogOut_group)
        Me.AnalogOut_page.ItemSize = New System.Drawing.SizeF(74.0!, 28.0!)
        Me.AnalogOut_page.Location = New System.Drawing.Point(10, 37)
        Me.AnalogOut_page.Name = "AnalogOut_page"
        Me.AnalogOut_page.Size = New System.Drawing.Size(856, 460)
        Me.AnalogOut_page.Text = "Analog Out"
        '
        'AnalogOut_group
        '
        Me.AnalogOut_group.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AnalogOut_group.Controls.Add(Me.PowerUpValueLabel)
        Me.AnalogOut_group.Controls.Add(Me.Out_panel6)
        Me.AnalogOut_group.Controls.Add(Me.Out_panel0)
        Me.AnalogOut_group.Controls.Add(Me.Out_panel7)
        Me.AnalogOut_group.Controls.Add(Me.SetAll_btn)
        Me.AnalogOut_group.Controls.Add(Me.Out_panel5)
        Me.AnalogOut_group.Controls.Add(Me.Out_panel4)
        Me.AnalogOut_group.Controls.Add(Me.Label85)
        Me.AnalogOut_group.Controls.Add(Me.Out_panel3)
        Me.AnalogOut_group.Controls.Add(Me.Label87)
        Me.AnalogOut_group.Controls.Add(Me.Out_panel2)
        Me.AnalogOut_group.Controls.Add(Me.SafeValueLabel)
        Me.AnalogOut_group.Controls.Add(Me.Out_panel1)
        Me.AnalogOut_group.Controls.Add(Me.Label89)
        Me.AnalogOut_group.Controls.Add(Me.TypeOut_btn)
        Me.AnalogOut_group.HeaderText = ""
        Me.AnalogOut_group.Location = New System.Drawing.Point(40, 33)
        Me.AnalogOut_group.Name = "AnalogOut_group"
        Me.AnalogOut_group.Size = New System.Drawing.Size(683, 393)
        Me.AnalogOut_group.TabIndex = 5
        '
        'PowerUpValueLabel
        '
        Me.PowerUpValueLabel.AutoSize = True
        Me.PowerUpValueLabel.Location = New System.Drawing.Point(523, 62)
        Me.PowerUpValueLabel.Name = "PowerUpValueLabel"
        Me.PowerUpValueLabel.Size = New System.Drawing.Size(85, 13)
        Me.PowerUpValueLabel.TabIndex = 86
        Me.PowerUpValueLabel.Text = "PowerUp Value"
        '
        'Out_panel6
        '
        Me.Out_panel6.Controls.Add(Me.PowerUp_txt6)
        Me.Out_panel6.Controls.Add(Me.TypeOut_combo6)
        Me.Out_panel6.Controls.Add(Me.Out_lbl6)
        Me.Out_panel6.Controls.Add(Me.Output_txt6)
        Me.Out_panel6.Controls.Add(Me.Output_btn6)
        Me.Out_panel6.Controls.Add(Me.SafeValue_txt6)
        Me.Out_panel6.Location = New System.Drawing.Point(22, 305)
        Me.Out_panel6.Name = "Out_panel6"
        Me.Out_panel6.Size = New System.Drawing.Size(641, 32)
        Me.Out_panel6.TabIndex = 9
        '
        'PowerUp_txt6
        '
        Me.PowerUp_txt6.Location = New System.Drawing.Point(499, 9)
        Me.PowerUp_txt6.Name = "PowerUp_txt6"
        Me.PowerUp_txt6.Size = New System.Drawing.Size(120, 20)
        Me.PowerUp_txt6.TabIndex = 83
        '
        'TypeOut_combo6
        '
        Me.TypeOut_combo6.AllowShowFocusCues = False
        Me.TypeOut_combo6.Location = New System.Drawing.Point(53, 9)
        Me.TypeOut_combo6.Name = "TypeOut_combo6"
        Me.TypeOut_combo6.Size = New System.Drawing.Size(80, 20)
        Me.TypeOut_combo6.TabIndex = 48
        Me.TypeOut_combo6.Text = "RadDropDownList8"
        '
        'Out_lbl6
        '
        Me.Out_lbl6.AutoSize = True
        Me.Out_lbl6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Out_lbl6.Location = New System.Drawing.Point(2, 10)
        Me.Out_lbl6.Name = "Out_lbl6"
        Me.Out_lbl6.Size = New System.Drawing.Size(13, 13)
        Me.Out_lbl6.TabIndex = 41
        Me.Out_lbl6.Text = "6"
        '
        'Output_txt6
        '
        Me.Output_txt6.Location = New System.Drawing.Point(167, 9)
        Me.Output_txt6.Name = "Output_txt6"
        Me.Output_txt6.Size = New System.Drawing.Size(119, 20)
        Me.Output_txt6.TabIndex = 51
        '
        'Output_btn6
        '
        Me.Output_btn6.Image = My.Resources.Resources.pencil
        Me.Output_btn6.Location = New System.Drawing.Point(295, 7)
        Me.Output_btn6.Name = "Output_btn6"
        Me.Output_btn6.Size = New System.Drawing.Size(20, 24)
        Me.Output_btn6.TabIndex = 8
        Me.Output_btn6.Tag = "6"
        '
        'SafeValue_txt6
        '
        Me.SafeValue_txt6.Location = New System.Drawing.Point(358, 10)
        Me.SafeValue_txt6.Name = "SafeValue_txt6"
        Me.SafeValue_txt6.Size = New System.Drawing.Size(120, 20)
        Me.SafeValue_txt6.TabIndex = 76
        '
        'Out_panel0
        '
        Me.Out_panel0.Controls.Add(Me.PowerUp_txt0)
        Me.Out_panel0.Controls.Add(Me.TypeOut_combo0)
        Me.Out_panel0.Controls.Add(Me.Output_txt0)
        Me.Out_panel0.Controls.Add(Me.Out_lbl0)
        Me.Out_panel0.Controls.Add(Me.SafeValue_txt0)
        Me.Out_panel0.Controls.Add(Me.Output_btn0)
        Me.Out_panel0.Location = New System.Drawing.Point(22, 87)
        Me.Out_panel0.Name = "Out_panel0"
        Me.Out_panel0.Size = New System.Drawing.Size(641, 32)
        Me.Out_panel0.TabIndex = 6
        '
        'PowerUp_txt0
        '
        Me.PowerUp_txt0.Location = New System.Drawing.Point(499, 9)
        Me.PowerUp_txt0.Name = "PowerUp_txt0"
        Me.PowerUp_txt0.Size = New System.Drawing.Size(120, 20)
        Me.PowerUp_txt0.TabIndex = 75
        '
        'TypeOut_combo0
        '
        Me.TypeOut_combo0.AllowShowFocusCues = False
        Me.TypeOut_combo0.Location = New System.Drawing.Point(52, 8)
        Me.TypeOut_combo0.Name = "TypeOut_combo0"
        Me.TypeOut_combo0.Size = New System.Drawing.Size(80, 20)
        Me.TypeOut_combo0.TabIndex = 43
        Me.TypeOut_combo0.Text = "RadDropDownList2"
        '
        'Output_txt0
        '
        Me.Output_txt0.Location = New System.Drawing.Point(166, 8)
        Me.Output_txt0.Name = "Output_txt0"
        Me.Output_txt0.Size = New System.Drawing.Size(120, 20)
        Me.Output_txt0.TabIndex = 25
        '
        'Out_lbl0
        '
        Me.Out_lbl0.AutoSize = True
        Me.Out_lbl0.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Out_lbl0.Location = New System.Drawing.Point(1, 9)
        Me.Out_lbl0.Name = "Out_lbl0"
        Me.Out_lbl0.Size = New System.Drawing.Size(13, 13)
        Me.Out_lbl0.TabIndex = 33
        Me.Out_lbl0.Text = "0"
        '
        'SafeValue_txt0
        '
        Me.SafeValue_txt0.Location = New System.Drawing.Point(357, 9)
        Me.SafeValue_txt0.Name = "SafeValue_txt0"
        Me.SafeValue_txt0.Size = New System.Drawing.Size(120, 20)
        Me.SafeValue_txt0.TabIndex = 74
        '
        'Output_btn0
        '
        Me.Output_btn0.Image = My.Resources.Resources.pencil
        Me.Output_btn0.Location = New System.Drawing.Point(294, 6)
        Me.Output_btn0.Name = "Output_btn0"
        Me.Output_btn0.Size = New System.Drawing.Size(20, 24)
        Me.Output_btn0.TabIndex = 8
        Me.Output_btn0.Tag = "0"
        '
        'Out_panel7
        '
        Me.Out_panel7.Controls.Add(Me.PowerUp_txt7)
        Me.Out_panel7.Controls.Add(Me.TypeOut_combo7)
        Me.Out_panel7.Controls.Add(Me.Out_lbl7)
        Me.Out_panel7.Controls.Add(Me.Output_btn7)
        Me.Out_panel7.Controls.Add(Me.Output_txt7)
        Me.Out_panel7.Controls.Add(Me.SafeValue_txt7)
        Me.Out_panel7.Location = New System.Drawing.Point(22, 342)
        Me.Out_panel7.Name = "Out_panel7"
        Me.Out_panel7.Size = New System.Drawing.Size(641, 32)
        Me.Out_panel7.TabIndex = 9
        '
        'PowerUp_txt7
        '
        Me.PowerUp_txt7.Location = New System.Drawing.Point(499, 9)
        Me.PowerUp_txt7.Name = "PowerUp_txt7"
        Me.PowerUp_txt7.Size = New System.Drawing.Size(120, 20)
        Me.PowerUp_txt7.TabIndex = 83
        '
        'TypeOut_combo7
        '
        Me.TypeOut_combo7.AllowShowFocusCues = False
        Me.TypeOut_combo7.Location = New System.Drawing.Point(53, 9)
        Me.TypeOut_combo7.Name = "TypeOut_combo7"
        Me.TypeOut_combo7.Size = New System.Drawing.Size(80, 20)
        Me.TypeOut_combo7.TabIndex = 49
        Me.TypeOut_combo7.Text = "RadDropDownList9"
        '
        'Out_lbl7
        '
        Me.Out_lbl7.AutoSize = True
        Me.Out_lbl7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Out_lbl7.Location = New System.Drawing.Point(2, 10)
        Me.Out_lbl7.Name = "Out_lbl7"
        Me.Out_lbl7.Size = New System.Drawing.Size(13, 13)
        Me.Out_lbl7.TabIndex = 40
        Me.Out_lbl7.Text = "7"
        '
        'Output_btn7
        '
        Me.Output_btn7.Image = My.Resources.Resources.pencil
        Me.Output_btn7.Location = New System.Drawing.Point(295, 6)
        Me.Output_btn7.Name = "Output_btn7"
        Me.Output_btn7.Size = New System.Drawing.Size(20, 24)
        Me.Output_btn7.TabIndex = 8
        Me.Output_btn7.Tag = "7"
        '
        'Output_txt7
        '
        Me.Output_txt7.Location = New System.Drawing.Point(167, 9)
        Me.Output_txt7.Name = "Output_txt7"
        Me.Output_txt7.Size = New System.Drawing.Size(119, 20)
        Me.Output_txt7.TabIndex = 50
        '
        'SafeValue_txt7
        '
        Me.SafeValue_txt7.Location = New System.Drawing.Point(358, 10)
        Me.SafeValue_txt7.Name = "SafeValue_txt7"
        Me.SafeValue_txt7.Size = New System.Drawing.Size(120, 20)
        Me.SafeValue_txt7.TabIndex = 75
        '
        'SetAll_btn
        '
        Me.SetAll_btn.Location = New System.Drawing.Point(482, 21)
        Me.SetAll_btn.Name = "SetAll_btn"
        Me.SetAll_btn.Size = New System.Drawing.Size(64, 24)
        Me.SetAll_btn.TabIndex = 85
        Me.SetAll_btn.Tag = "1"
        Me.SetAll_btn.Text = "Set All"
        '
        'Out_panel5
        '
        Me.Out_panel5.Controls.Add(Me.PowerUp_txt5)
        Me.Out_panel5.Controls.Add(Me.TypeOut_combo5)
        Me.Out_panel5.Controls.Add(Me.Out_lbl5)
        Me.Out_panel5.Controls.Add(Me.Output_txt5)
        Me.Out_panel5.Controls.Add(Me.SafeValue_txt5)
        Me.Out_panel5.Controls.Add(Me.Output_btn5)
        Me.Out_panel5.Location = New System.Drawing.Point(22, 268)
        Me.Out_panel5.Name = "Out_panel5"
        Me.Out_panel5.Size = New System.Drawing.Size(641, 32)
        Me.Out_panel5.TabIndex = 9
        '
        'PowerUp_txt5
        '
        Me.PowerUp_txt5.Location = New System.Drawing.Point(499, 9)
        Me.PowerUp_txt5.Name = "PowerUp_txt5"
        Me.PowerUp_txt5.Size = New System.Drawing.Size(120, 20)
        Me.PowerUp_txt5.TabIndex = 83
        '
        'TypeOut_combo5
        '
        Me.TypeOut_combo5.AllowShowFocusCues = False
        Me.TypeOut_combo5.Location = New System.Drawing.Point(53, 7)
        Me.TypeOut_combo5.Name = "TypeOut_combo5"
        Me.TypeOut_combo5.Size = New System.Drawing.Size(80, 20)
        Me.TypeOut_combo5.TabIndex = 47
        Me.TypeOut_combo5.Text = "RadDropDownList7"
        '
        'Out_lbl5
        '
        Me.Out_lbl5.AutoSize = True
        Me.Out_lbl5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Out_lbl5.Location = New System.Drawing.Point(2, 8)
        Me.Out_lbl5.Name = "Out_lbl5"
        Me.Out_lbl5.Size = New System.Drawing.Size(13, 13)
        Me.Out_lbl5.TabIndex = 39
        Me.Out_lbl5.Text = "5"
        '
        'Output_txt5
        '
        Me.Output_txt5.Location = New System.Drawing.Point(167, 7)
        Me.Output_txt5.Name = "Output_txt5"
        Me.Output_txt5.Size = New System.Drawing.Size(119, 20)
        Me.Output_txt5.TabIndex = 52
        '
        'SafeValue_txt5
        '
        Me.SafeValue_txt5.Location = New System.Drawing.Point(358, 8)
        Me.SafeValue_txt5.Name = "SafeValue_txt5"
        Me.SafeValue_txt5.Size = New System.Drawing.Size(120, 20)
        Me.SafeValue_txt5.TabIndex = 77
        '
        'Output_btn5
        '
        Me.Output_btn5.Image = My.Resources.Resources.pencil
        Me.Output_btn5.Location = New System.Drawing.Point(295, 4)
        Me.Output_btn5.Name = "Output_btn5"
        Me.Output_btn5.Size = New System.Drawing.Size(20, 24)
        Me.Output_btn5.TabIndex = 8
        Me.Output_btn5.Tag = "5"
        '
        'Out_panel4
        '
        Me.Out_panel4.Controls.Add(Me.PowerUp_txt4)
        Me.Out_panel4.Controls.Add(Me.TypeOut_combo4)
        Me.Out_panel4.Controls.Add(Me.Out_lbl4)
        Me.Out_panel4.Controls.Add(Me.Output_txt4)
        Me.Out_panel4.Controls.Add(Me.SafeValue_txt4)
        Me.Out_panel4.Controls.Add(Me.Output_btn4)
        Me.Out_panel4.Location = New System.Drawing.Point(22, 231)
        Me.Out_panel4.Name = "Out_panel4"
        Me.Out_panel4.Size = New System.Drawing.Size(641, 32)
        Me.Out_panel4.TabIndex = 9
        '
        'PowerUp_txt4
        '
        Me.PowerUp_txt4.Location = New System.Drawing.Point(499, 10)
        Me.PowerUp_txt4.Name = "PowerUp_txt4"
        Me.PowerUp_txt4.Size = New System.Drawing.Size(120, 20)
        Me.PowerUp_txt4.TabIndex = 83
        '
        'TypeOut_combo4
        '
        Me.TypeOut_combo4.AllowShowFocusCues = False
        Me.TypeOut_combo4.Location = New System.Drawing.Point(53, 9)
        Me.TypeOut_combo4.Name = "TypeOut_combo4"
        Me.TypeOut_combo4.Size = New System.Drawing.Size(80, 20)
        Me.TypeOut_combo4.TabIndex = 46
        Me.TypeOut_combo4.Text = "RadDropDownList6"
        '
        'Out_lbl4
        '
        Me.Out_lbl4.AutoSize = True
        Me.Out_lbl4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Out_lbl4.Location = New System.Drawing.Point(2, 10)
        Me.Out_lbl4.Name = "Out_lbl4"
        Me.Out_lbl4.Size = New System.Drawing.Size(13, 13)
        Me.Out_lbl4.TabIndex = 38
        Me.Out_lbl4.Text = "4"
        '
        'Output_txt4
        '
        Me.Output_txt4.Location = New System.Drawing.Point(167, 9)
        Me.Output_txt4.Name = "Output_txt4"
        Me.Output_txt4.Size = New System.Drawing.Size(119, 20)
        Me.Output_txt4.TabIndex = 53
        '
        'SafeValue_txt4
        '
        Me.SafeValue_txt4.Location = New System.Drawing.Point(358, 10)
        Me.SafeValue_txt4.Name = "SafeValue_txt4"
        Me.SafeValue_txt4.Size = New System.Drawing.Size(120, 20)
        Me.SafeValue_txt4.TabIndex = 78
        '
        'Output_btn4
        '
        Me.Output_btn4.Image = My.Resources.Resources.pencil
        Me.Output_btn4.Location = New System.Drawing.Point(295, 7)
        Me.Output_btn4.Name = "Output_btn4"
        Me.Output_btn4.Size = New System.Drawing.Size(20, 24)
        Me.Output_btn4.TabIndex = 8
        Me.Output_btn4.Tag = "4"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(215, 62)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(45, 13)
        Me.Label85.TabIndex = 27
        Me.Label85.Text = "Output"
        '
        'Out_panel3
        '
        Me.Out_panel3.Controls.Add(Me.PowerUp_txt3)
        Me.Out_panel3.Controls.Add(Me.TypeOut_combo3)
        Me.Out_panel3.Controls.Add(Me.Out_lbl3)
        Me.Out_panel3.Controls.Add(Me.Output_txt3)
        Me.Out_panel3.Controls.Add(Me.SafeValue_txt3)
        Me.Out_panel3.Controls.Add(Me.Output_btn3)
        Me.Out_panel3.Location = New System.Drawing.Point(22, 195)
        Me.Out_panel3.Name = "Out_panel3"
        Me.Out_panel3.Size = New System.Drawing.Size(641, 32)
        Me.Out_panel3.TabIndex = 9
        '
        'PowerUp_txt3
        '
        Me.PowerUp_txt3.Location = New System.Drawing.Point(499, 10)
        Me.PowerUp_txt3.Name = "PowerUp_txt3"
        Me.PowerUp_txt3.Size = New System.Drawing.Size(120, 20)
        Me.PowerUp_txt3.TabIndex = 83
        '
        'TypeOut_combo3
        '
        Me.TypeOut_combo3.AllowShowFocusCues = False
        Me.TypeOut_combo3.Location = New System.Drawing.Point(53, 9)
        Me.TypeOut_combo3.Name = "TypeOut_combo3"
        Me.TypeOut_combo3.Size = New System.Drawing.Size(80, 20)
        Me.TypeOut_combo3.TabIndex = 44
        Me.TypeOut_combo3.Text = "RadDropDownList5"
        '
        'Out_lbl3
        '
        Me.Out_lbl3.AutoSize = True
        Me.Out_lbl3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Out_lbl3.Location = New System.Drawing.Point(2, 10)
        Me.Out_lbl3.Name = "Out_lbl3"
        Me.Out_lbl3.Size = New System.Drawing.Size(13, 13)
        Me.Out_lbl3.TabIndex = 37
        Me.Out_lbl3.Text = "3"
        '
        'Output_txt3
        '
        Me.Output_txt3.Location = New System.Drawing.Point(167, 9)
        Me.Output_txt3.Name = "Output_txt3"
        Me.Output_txt3.Size = New System.Drawing.Size(119, 20)
        Me.Output_txt3.TabIndex = 54
        '
        'SafeValue_txt3
        '
        Me.SafeValue_txt3.Location = New System.Drawing.Point(358, 10)
        Me.SafeValue_txt3.Name = "SafeValue_txt3"
        Me.SafeValue_txt3.Size = New System.Drawing.Size(120, 20)
        Me.SafeValue_txt3.TabIndex = 79
        '
        'Output_btn3
        '
        Me.Output_btn3.Image = My.Resources.Resources.pencil
        Me.Output_btn3.Location = New System.Drawing.Point(295, 6)
        Me.Output_btn3.Name = "Output_btn3"
        Me.Output_btn3.Size = New System.Drawing.Size(20, 24)
        Me.Output_btn3.TabIndex = 8
        Me.Output_btn3.Tag = "3"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(82, 62)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(30, 13)
        Me.Label87.TabIndex = 24
        Me.Label87.Text = "Type"
        '
        'Out_panel2
        '
        Me.Out_panel2.Controls.Add(Me.PowerUp_txt2)
        Me.Out_panel2.Controls.Add(Me.TypeOut_combo2)
        Me.Out_panel2.Controls.Add(Me.Out_lbl2)
        Me.Out_panel2.Controls.Add(Me.Output_txt2)
        Me.Out_panel2.Controls.Add(Me.SafeValue_txt2)
        Me.Out_panel2.Controls.Add(Me.Output_btn2)
        Me.Out_panel2.Location = New System.Drawing.Point(22, 159)
        Me.Out_panel2.Name = "Out_panel2"
        Me.Out_panel2.Size = New System.Drawing.Size(641, 32)
        Me.Out_panel2.TabIndex = 8
        '
        'PowerUp_txt2
        '
        Me.PowerUp_txt2.Location = New System.Drawing.Point(499, 9)
        Me.PowerUp_txt2.Name = "PowerUp_txt2"
        Me.PowerUp_txt2.Size = New System.Drawing.Size(120, 20)
    End Sub

End Class
