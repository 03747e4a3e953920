Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Me.PowerUp_txt2.TabIndex = 83
        Me.TypeOut_combo2.AllowShowFocusCues = False
        Me.TypeOut_combo2.Location = New System.Drawing.Point(53, 9)
        Me.TypeOut_combo2.Name = "TypeOut_combo2"
        Me.TypeOut_combo2.Size = New System.Drawing.Size(80, 20)
        Me.TypeOut_combo2.TabIndex = 44
        Me.TypeOut_combo2.Text = "RadDropDownList3"
        Me.Out_lbl2.AutoSize = True
        Me.Out_lbl2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Out_lbl2.Location = New System.Drawing.Point(2, 10)
        Me.Out_lbl2.Name = "Out_lbl2"
        Me.Out_lbl2.Size = New System.Drawing.Size(13, 13)
        Me.Out_lbl2.TabIndex = 36
        Me.Out_lbl2.Text = "2"
        Me.Output_txt2.Location = New System.Drawing.Point(167, 9)
        Me.Output_txt2.Name = "Output_txt2"
        Me.Output_txt2.Size = New System.Drawing.Size(119, 20)
        Me.Output_txt2.TabIndex = 55
        Me.SafeValue_txt2.Location = New System.Drawing.Point(358, 10)
        Me.SafeValue_txt2.Name = "SafeValue_txt2"
        Me.SafeValue_txt2.Size = New System.Drawing.Size(120, 20)
        Me.SafeValue_txt2.TabIndex = 80
        Me.Output_btn2.Image = My.Resources.Resources.pencil
        Me.Output_btn2.Location = New System.Drawing.Point(295, 7)
        Me.Output_btn2.Name = "Output_btn2"
        Me.Output_btn2.Size = New System.Drawing.Size(20, 24)
        Me.Output_btn2.TabIndex = 8
        Me.Output_btn2.Tag = "2"
        Me.SafeValueLabel.AutoSize = True
        Me.SafeValueLabel.Location = New System.Drawing.Point(389, 62)
        Me.SafeValueLabel.Name = "SafeValueLabel"
        Me.SafeValueLabel.Size = New System.Drawing.Size(60, 13)
        Me.SafeValueLabel.TabIndex = 22
        Me.SafeValueLabel.Text = "Safe Value"
        Me.Out_panel1.Controls.Add(Me.PowerUp_txt1)
        Me.Out_panel1.Controls.Add(Me.TypeOut_combo1)
        Me.Out_panel1.Controls.Add(Me.Out_lbl1)
        Me.Out_panel1.Controls.Add(Me.Output_txt1)
        Me.Out_panel1.Controls.Add(Me.SafeValue_txt1)
        Me.Out_panel1.Controls.Add(Me.Output_btn1)
        Me.Out_panel1.Location = New System.Drawing.Point(22, 123)
        Me.Out_panel1.Name = "Out_panel1"
        Me.Out_panel1.Size = New System.Drawing.Size(641, 32)
        Me.Out_panel1.TabIndex = 7
        Me.PowerUp_txt1.Location = New System.Drawing.Point(499, 10)
        Me.PowerUp_txt1.Name = "PowerUp_txt1"
        Me.PowerUp_txt1.Size = New System.Drawing.Size(120, 20)
        Me.PowerUp_txt1.TabIndex = 82
        Me.TypeOut_combo1.AllowShowFocusCues = False
        Me.TypeOut_combo1.Location = New System.Drawing.Point(53, 9)
        Me.TypeOut_combo1.Name = "TypeOut_combo1"
        Me.TypeOut_combo1.Size = New System.Drawing.Size(80, 20)
        Me.TypeOut_combo1.TabIndex = 45
        Me.TypeOut_combo1.Text = "RadDropDownList4"
        Me.Out_lbl1.AutoSize = True
        Me.Out_lbl1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Out_lbl1.Location = New System.Drawing.Point(2, 10)
        Me.Out_lbl1.Name = "Out_lbl1"
        Me.Out_lbl1.Size = New System.Drawing.Size(13, 13)
        Me.Out_lbl1.TabIndex = 42
        Me.Out_lbl1.Text = "1"
        Me.Output_txt1.Location = New System.Drawing.Point(167, 9)
        Me.Output_txt1.Name = "Output_txt1"
        Me.Output_txt1.Size = New System.Drawing.Size(119, 20)
        Me.Output_txt1.TabIndex = 56
        Me.SafeValue_txt1.Location = New System.Drawing.Point(358, 10)
        Me.SafeValue_txt1.Name = "SafeValue_txt1"
        Me.SafeValue_txt1.Size = New System.Drawing.Size(120, 20)
        Me.SafeValue_txt1.TabIndex = 81
        Me.Output_btn1.Image = My.Resources.Resources.pencil
        Me.Output_btn1.Location = New System.Drawing.Point(295, 6)
        Me.Output_btn1.Name = "Output_btn1"
        Me.Output_btn1.Size = New System.Drawing.Size(20, 24)
        Me.Output_btn1.TabIndex = 8
        Me.Output_btn1.Tag = "1"
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(19, 61)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(21, 13)
        Me.Label89.TabIndex = 21
        Me.Label89.Text = "Ch"
        Me.TypeOut_btn.Image = My.Resources.Resources.pencil
        Me.TypeOut_btn.Location = New System.Drawing.Point(134, 57)
        Me.TypeOut_btn.Name = "TypeOut_btn"
        Me.TypeOut_btn.Size = New System.Drawing.Size(20, 24)
        Me.TypeOut_btn.TabIndex = 7
        Me.TypeOut_btn.Tag = "0"
        Me.DigitalIn_page.Controls.Add(Me.DigitalInput_group)
        Me.DigitalIn_page.ItemSize = New System.Drawing.SizeF(61.0!, 28.0!)
        Me.DigitalIn_page.Location = New System.Drawing.Point(10, 37)
        Me.DigitalIn_page.Name = "DigitalIn_page"
        Me.DigitalIn_page.Size = New System.Drawing.Size(856, 460)
        Me.DigitalIn_page.Text = "Digital In"
        Me.DigitalInput_group.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.DigitalInput_group.Controls.Add(Me.Label61)
        Me.DigitalInput_group.Controls.Add(Me.Fall_LatchIn_group14)
        Me.DigitalInput_group.Controls.Add(Me.Fall_LatchIn_group15)
        Me.DigitalInput_group.Controls.Add(Me.Fall_LatchIn_group13)
        Me.DigitalInput_group.Controls.Add(Me.Fall_LatchIn_group9)
        Me.DigitalInput_group.Controls.Add(Me.Fall_LatchIn_group11)
        Me.DigitalInput_group.Controls.Add(Me.Fall_LatchIn_group12)
        Me.DigitalInput_group.Controls.Add(Me.Fall_LatchIn_group10)
        Me.DigitalInput_group.Controls.Add(Me.Fall_LatchIn_group8)
        Me.DigitalInput_group.Controls.Add(Me.Fall_LatchIn_group6)
        Me.DigitalInput_group.Controls.Add(Me.Fall_LatchIn_group7)
        Me.DigitalInput_group.Controls.Add(Me.Fall_LatchIn_group5)
        Me.DigitalInput_group.Controls.Add(Me.Fall_LatchIn_group1)
        Me.DigitalInput_group.Controls.Add(Me.Fall_LatchIn_group3)
        Me.DigitalInput_group.Controls.Add(Me.Fall_LatchIn_group4)
        Me.DigitalInput_group.Controls.Add(Me.Fall_LatchIn_group2)
        Me.DigitalInput_group.Controls.Add(Me.Fall_LatchIn_group0)
        Me.DigitalInput_group.Controls.Add(Me.Label59)
        Me.DigitalInput_group.Controls.Add(Me.Label57)
        Me.DigitalInput_group.Controls.Add(Me.LatchIn_group14)
        Me.DigitalInput_group.Controls.Add(Me.LatchIn_group15)
        Me.DigitalInput_group.Controls.Add(Me.LatchIn_group13)
        Me.DigitalInput_group.Controls.Add(Me.LatchIn_group9)
        Me.DigitalInput_group.Controls.Add(Me.LatchIn_group11)
        Me.DigitalInput_group.Controls.Add(Me.LatchIn_group12)
        Me.DigitalInput_group.Controls.Add(Me.LatchIn_group10)
        Me.DigitalInput_group.Controls.Add(Me.LatchIn_group8)
        Me.DigitalInput_group.Controls.Add(Me.LatchIn_group6)
        Me.DigitalInput_group.Controls.Add(Me.LatchIn_group7)
        Me.DigitalInput_group.Controls.Add(Me.LatchIn_group5)
        Me.DigitalInput_group.Controls.Add(Me.LatchIn_group1)
        Me.DigitalInput_group.Controls.Add(Me.LatchIn_group3)
        Me.DigitalInput_group.Controls.Add(Me.LatchIn_group4)
        Me.DigitalInput_group.Controls.Add(Me.LatchIn_group2)
        Me.DigitalInput_group.Controls.Add(Me.LatchIn_group0)
        Me.DigitalInput_group.Controls.Add(Me.ClearLatch_btn)
        Me.DigitalInput_group.Controls.Add(Me.DigIn_group14)
        Me.DigitalInput_group.Controls.Add(Me.DigIn_group15)
        Me.DigitalInput_group.Controls.Add(Me.DigIn_group13)
        Me.DigitalInput_group.Controls.Add(Me.DigIn_group9)
        Me.DigitalInput_group.Controls.Add(Me.DigIn_group11)
        Me.DigitalInput_group.Controls.Add(Me.DigIn_group12)
        Me.DigitalInput_group.Controls.Add(Me.DigIn_group10)
        Me.DigitalInput_group.Controls.Add(Me.DigIn_group8)
        Me.DigitalInput_group.Controls.Add(Me.DigIn_group6)
        Me.DigitalInput_group.Controls.Add(Me.DigIn_group7)
        Me.DigitalInput_group.Controls.Add(Me.DigIn_group5)
        Me.DigitalInput_group.Controls.Add(Me.DigIn_group1)
        Me.DigitalInput_group.Controls.Add(Me.DigIn_group3)
        Me.DigitalInput_group.Controls.Add(Me.DigIn_group4)
        Me.DigitalInput_group.Controls.Add(Me.DigIn_group2)
        Me.DigitalInput_group.Controls.Add(Me.DigIn_group0)
        Me.DigitalInput_group.HeaderText = "Digital Input"
        Me.DigitalInput_group.Location = New System.Drawing.Point(34, 40)
        Me.DigitalInput_group.Name = "DigitalInput_group"
        Me.DigitalInput_group.Size = New System.Drawing.Size(529, 393)
        Me.DigitalInput_group.TabIndex = 2
        Me.DigitalInput_group.Text = "Digital Input"
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(47, 291)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(55, 13)
        Me.Label61.TabIndex = 98
        Me.Label61.Text = "Fall Latch"
        Me.Fall_LatchIn_group14.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Fall_LatchIn_group14.Controls.Add(Me.Fall_Latch14)
        Me.Fall_LatchIn_group14.HeaderText = "14"
        Me.Fall_LatchIn_group14.Location = New System.Drawing.Point(147, 319)
        Me.Fall_LatchIn_group14.Name = "Fall_LatchIn_group14"
        Me.Fall_LatchIn_group14.Size = New System.Drawing.Size(32, 41)
        Me.Fall_LatchIn_group14.TabIndex = 95
        Me.Fall_LatchIn_group14.Text = "14"
        Me.Fall_Latch14.Location = New System.Drawing.Point(8, 19)
        Me.Fall_Latch14.Name = "Fall_Latch14"
        Me.Fall_Latch14.ReadOnly = True
        Me.Fall_Latch14.Size = New System.Drawing.Size(15, 15)
        Me.Fall_Latch14.TabIndex = 36
        Me.Fall_Latch14.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.Fall_LatchIn_group15.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Fall_LatchIn_group15.Controls.Add(Me.Fall_Latch15)
        Me.Fall_LatchIn_group15.HeaderText = "15"
        Me.Fall_LatchIn_group15.Location = New System.Drawing.Point(109, 319)
        Me.Fall_LatchIn_group15.Name = "Fall_LatchIn_group15"
        Me.Fall_LatchIn_group15.Size = New System.Drawing.Size(32, 41)
        Me.Fall_LatchIn_group15.TabIndex = 96
        Me.Fall_LatchIn_group15.Text = "15"
        Me.Fall_Latch15.Location = New System.Drawing.Point(7, 19)
        Me.Fall_Latch15.Name = "Fall_Latch15"
        Me.Fall_Latch15.ReadOnly = True
        Me.Fall_Latch15.Size = New System.Drawing.Size(15, 15)
        Me.Fall_Latch15.TabIndex = 36
        Me.Fall_Latch15.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.Fall_LatchIn_group13.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Fall_LatchIn_group13.Controls.Add(Me.Fall_Latch13)
        Me.Fall_LatchIn_group13.HeaderText = "13"
        Me.Fall_LatchIn_group13.Location = New System.Drawing.Point(185, 319)
        Me.Fall_LatchIn_group13.Name = "Fall_LatchIn_group13"
        Me.Fall_LatchIn_group13.Size = New System.Drawing.Size(32, 41)
        Me.Fall_LatchIn_group13.TabIndex = 97
        Me.Fall_LatchIn_group13.Text = "13"
        Me.Fall_Latch13.Location = New System.Drawing.Point(11, 19)
        Me.Fall_Latch13.Name = "Fall_Latch13"
        Me.Fall_Latch13.ReadOnly = True
        Me.Fall_Latch13.Size = New System.Drawing.Size(15, 15)
        Me.Fall_Latch13.TabIndex = 35
        Me.Fall_Latch13.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.Fall_LatchIn_group9.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Fall_LatchIn_group9.Controls.Add(Me.Fall_Latch9)
        Me.Fall_LatchIn_group9.HeaderText = "9"
        Me.Fall_LatchIn_group9.Location = New System.Drawing.Point(336, 319)
        Me.Fall_LatchIn_group9.Name = "Fall_LatchIn_group9"
        Me.Fall_LatchIn_group9.Size = New System.Drawing.Size(32, 41)
        Me.Fall_LatchIn_group9.TabIndex = 91
        Me.Fall_LatchIn_group9.Text = "9"
        Me.Fall_Latch9.Location = New System.Drawing.Point(7, 20)
        Me.Fall_Latch9.Name = "Fall_Latch9"
        Me.Fall_Latch9.ReadOnly = True
        Me.Fall_Latch9.Size = New System.Drawing.Size(15, 15)
        Me.Fall_Latch9.TabIndex = 36
        Me.Fall_Latch9.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.Fall_LatchIn_group11.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Fall_LatchIn_group11.Controls.Add(Me.Fall_Latch11)
        Me.Fall_LatchIn_group11.HeaderText = "11"
        Me.Fall_LatchIn_group11.Location = New System.Drawing.Point(260, 319)
        Me.Fall_LatchIn_group11.Name = "Fall_LatchIn_group11"
        Me.Fall_LatchIn_group11.Size = New System.Drawing.Size(32, 41)
        Me.Fall_LatchIn_group11.TabIndex = 92
        Me.Fall_LatchIn_group11.Text = "11"
        Me.Fall_Latch11.Location = New System.Drawing.Point(7, 20)
        Me.Fall_Latch11.Name = "Fall_Latch11"
        Me.Fall_Latch11.ReadOnly = True
        Me.Fall_Latch11.Size = New System.Drawing.Size(15, 15)
        Me.Fall_Latch11.TabIndex = 36
        Me.Fall_Latch11.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.Fall_LatchIn_group12.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Fall_LatchIn_group12.Controls.Add(Me.Fall_Latch12)
        Me.Fall_LatchIn_group12.HeaderText = "12"
        Me.Fall_LatchIn_group12.Location = New System.Drawing.Point(222, 319)
        Me.Fall_LatchIn_group12.Name = "Fall_LatchIn_group12"
        Me.Fall_LatchIn_group12.Size = New System.Drawing.Size(32, 41)
        Me.Fall_LatchIn_group12.TabIndex = 93
        Me.Fall_LatchIn_group12.Text = "12"
        Me.Fall_Latch12.Location = New System.Drawing.Point(7, 20)
        Me.Fall_Latch12.Name = "Fall_Latch12"
        Me.Fall_Latch12.ReadOnly = True
        Me.Fall_Latch12.Size = New System.Drawing.Size(15, 15)
        Me.Fall_Latch12.TabIndex = 36
        Me.Fall_Latch12.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.Fall_LatchIn_group10.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Fall_LatchIn_group10.Controls.Add(Me.Fall_Latch10)
        Me.Fall_LatchIn_group10.HeaderText = "10"
        Me.Fall_LatchIn_group10.Location = New System.Drawing.Point(298, 319)
        Me.Fall_LatchIn_group10.Name = "Fall_LatchIn_group10"
        Me.Fall_LatchIn_group10.Size = New System.Drawing.Size(32, 41)
        Me.Fall_LatchIn_group10.TabIndex = 94
        Me.Fall_LatchIn_group10.Text = "10"
        Me.Fall_Latch10.Location = New System.Drawing.Point(7, 20)
        Me.Fall_Latch10.Name = "Fall_Latch10"
        Me.Fall_Latch10.ReadOnly = True
        Me.Fall_Latch10.Size = New System.Drawing.Size(15, 15)
        Me.Fall_Latch10.TabIndex = 36
        Me.Fall_Latch10.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.Fall_LatchIn_group8.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Fall_LatchIn_group8.Controls.Add(Me.Fall_Latch8)
        Me.Fall_LatchIn_group8.HeaderText = "8"
        Me.Fall_LatchIn_group8.Location = New System.Drawing.Point(374, 319)
        Me.Fall_LatchIn_group8.Name = "Fall_LatchIn_group8"
        Me.Fall_LatchIn_group8.Size = New System.Drawing.Size(32, 41)
        Me.Fall_LatchIn_group8.TabIndex = 90
        Me.Fall_LatchIn_group8.Text = "8"
        Me.Fall_Latch8.Location = New System.Drawing.Point(7, 20)
        Me.Fall_Latch8.Name = "Fall_Latch8"
        Me.Fall_Latch8.ReadOnly = True
        Me.Fall_Latch8.Size = New System.Drawing.Size(15, 15)
        Me.Fall_Latch8.TabIndex = 36
        Me.Fall_Latch8.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.Fall_LatchIn_group6.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Fall_LatchIn_group6.Controls.Add(Me.Fall_Latch6)
        Me.Fall_LatchIn_group6.HeaderText = "6"
        Me.Fall_LatchIn_group6.Location = New System.Drawing.Point(147, 272)
        Me.Fall_LatchIn_group6.Name = "Fall_LatchIn_group6"
        Me.Fall_LatchIn_group6.Size = New System.Drawing.Size(32, 41)
        Me.Fall_LatchIn_group6.TabIndex = 87
        Me.Fall_LatchIn_group6.Text = "6"
        Me.Fall_Latch6.Location = New System.Drawing.Point(8, 19)
        Me.Fall_Latch6.Name = "Fall_Latch6"
        Me.Fall_Latch6.ReadOnly = True
        Me.Fall_Latch6.Size = New System.Drawing.Size(15, 15)
        Me.Fall_Latch6.TabIndex = 36
        Me.Fall_Latch6.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.Fall_LatchIn_group7.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Fall_LatchIn_group7.Controls.Add(Me.Fall_Latch7)
        Me.Fall_LatchIn_group7.HeaderText = "7"
        Me.Fall_LatchIn_group7.Location = New System.Drawing.Point(109, 272)
        Me.Fall_LatchIn_group7.Name = "Fall_LatchIn_group7"
        Me.Fall_LatchIn_group7.Size = New System.Drawing.Size(32, 41)
        Me.Fall_LatchIn_group7.TabIndex = 88
        Me.Fall_LatchIn_group7.Text = "7"
        Me.Fall_Latch7.Location = New System.Drawing.Point(7, 19)
        Me.Fall_Latch7.Name = "Fall_Latch7"
        Me.Fall_Latch7.ReadOnly = True
        Me.Fall_Latch7.Size = New System.Drawing.Size(15, 15)
        Me.Fall_Latch7.TabIndex = 36
        Me.Fall_Latch7.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.Fall_LatchIn_group5.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Fall_LatchIn_group5.Controls.Add(Me.Fall_Latch5)
        Me.Fall_LatchIn_group5.HeaderText = "5"
        Me.Fall_LatchIn_group5.Location = New System.Drawing.Point(185, 272)
        Me.Fall_LatchIn_group5.Name = "Fall_LatchIn_group5"
        Me.Fall_LatchIn_group5.Size = New System.Drawing.Size(32, 41)
        Me.Fall_LatchIn_group5.TabIndex = 89
        Me.Fall_LatchIn_group5.Text = "5"
        Me.Fall_Latch5.Location = New System.Drawing.Point(11, 19)
        Me.Fall_Latch5.Name = "Fall_Latch5"
        Me.Fall_Latch5.ReadOnly = True
        Me.Fall_Latch5.Size = New System.Drawing.Size(15, 15)
        Me.Fall_Latch5.TabIndex = 35
        Me.Fall_Latch5.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.Fall_LatchIn_group1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Fall_LatchIn_group1.Controls.Add(Me.Fall_Latch1)
        Me.Fall_LatchIn_group1.HeaderText = "1"
        Me.Fall_LatchIn_group1.Location = New System.Drawing.Point(336, 272)
        Me.Fall_LatchIn_group1.Name = "Fall_LatchIn_group1"
        Me.Fall_LatchIn_group1.Size = New System.Drawing.Size(32, 41)
        Me.Fall_LatchIn_group1.TabIndex = 83
        Me.Fall_LatchIn_group1.Text = "1"
        Me.Fall_Latch1.Location = New System.Drawing.Point(7, 20)
        Me.Fall_Latch1.Name = "Fall_Latch1"
        Me.Fall_Latch1.ReadOnly = True
        Me.Fall_Latch1.Size = New System.Drawing.Size(15, 15)
        Me.Fall_Latch1.TabIndex = 36
        Me.Fall_Latch1.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.Fall_LatchIn_group3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Fall_LatchIn_group3.Controls.Add(Me.Fall_Latch3)
        Me.Fall_LatchIn_group3.HeaderText = "3"
        Me.Fall_LatchIn_group3.Location = New System.Drawing.Point(260, 272)
        Me.Fall_LatchIn_group3.Name = "Fall_LatchIn_group3"
        Me.Fall_LatchIn_group3.Size = New System.Drawing.Size(32, 41)
        Me.Fall_LatchIn_group3.TabIndex = 84
        Me.Fall_LatchIn_group3.Text = "3"
        Me.Fall_Latch3.Location = New System.Drawing.Point(7, 20)
        Me.Fall_Latch3.Name = "Fall_Latch3"
        Me.Fall_Latch3.ReadOnly = True
        Me.Fall_Latch3.Size = New System.Drawing.Size(15, 15)
        Me.Fall_Latch3.TabIndex = 36
        Me.Fall_Latch3.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.Fall_LatchIn_group4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Fall_LatchIn_group4.Controls.Add(Me.Fall_Latch4)
        Me.Fall_LatchIn_group4.HeaderText = "4"
        Me.Fall_LatchIn_group4.Location = New System.Drawing.Point(222, 272)
        Me.Fall_LatchIn_group4.Name = "Fall_LatchIn_group4"
        Me.Fall_LatchIn_group4.Size = New System.Drawing.Size(32, 41)
        Me.Fall_LatchIn_group4.TabIndex = 85
        Me.Fall_LatchIn_group4.Text = "4"
        Me.Fall_Latch4.Location = New System.Drawing.Point(7, 20)
        Me.Fall_Latch4.Name = "Fall_Latch4"
        Me.Fall_Latch4.ReadOnly = True
        Me.Fall_Latch4.Size = New System.Drawing.Size(15, 15)
        Me.Fall_Latch4.TabIndex = 36
        Me.Fall_Latch4.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.Fall_LatchIn_group2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Fall_LatchIn_group2.Controls.Add(Me.Fall_Latch2)
        Me.Fall_LatchIn_group2.HeaderText = "2"
        Me.Fall_LatchIn_group2.Location = New System.Drawing.Point(298, 272)
        Me.Fall_LatchIn_group2.Name = "Fall_LatchIn_group2"
        Me.Fall_LatchIn_group2.Size = New System.Drawing.Size(32, 41)
        Me.Fall_LatchIn_group2.TabIndex = 86
        Me.Fall_LatchIn_group2.Text = "2"
        Me.Fall_Latch2.Location = New System.Drawing.Point(7, 20)
        Me.Fall_Latch2.Name = "Fall_Latch2"
        Me.Fall_Latch2.ReadOnly = True
        Me.Fall_Latch2.Size = New System.Drawing.Size(15, 15)
        Me.Fall_Latch2.TabIndex = 36
        Me.Fall_Latch2.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.Fall_LatchIn_group0.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Fall_LatchIn_group0.Controls.Add(Me.Fall_Latch0)
        Me.Fall_LatchIn_group0.HeaderText = "0"
        Me.Fall_LatchIn_group0.Location = New System.Drawing.Point(374, 272)
        Me.Fall_LatchIn_group0.Name = "Fall_LatchIn_group0"
        Me.Fall_LatchIn_group0.Size = New System.Drawing.Size(32, 41)
        Me.Fall_LatchIn_group0.TabIndex = 82
        Me.Fall_LatchIn_group0.Text = "0"
        Me.Fall_Latch0.Location = New System.Drawing.Point(7, 20)
        Me.Fall_Latch0.Name = "Fall_Latch0"
        Me.Fall_Latch0.ReadOnly = True
        Me.Fall_Latch0.RootElement.Shape = Nothing
        Me.Fall_Latch0.Size = New System.Drawing.Size(15, 15)
        Me.Fall_Latch0.TabIndex = 36
        Me.Fall_Latch0.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(47, 178)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(58, 13)
        Me.Label59.TabIndex = 81
        Me.Label59.Text = "Rise Latch"
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(46, 56)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(35, 13)
        Me.Label57.TabIndex = 80
        Me.Label57.Text = "Input"
        Me.LatchIn_group14.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.LatchIn_group14.Controls.Add(Me.Latch14)
        Me.LatchIn_group14.HeaderText = "14"
        Me.LatchIn_group14.Location = New System.Drawing.Point(147, 206)
        Me.LatchIn_group14.Name = "LatchIn_group14"
        Me.LatchIn_group14.Size = New System.Drawing.Size(32, 41)
        Me.LatchIn_group14.TabIndex = 77
        Me.LatchIn_group14.Text = "14"
        Me.Latch14.Location = New System.Drawing.Point(8, 19)
        Me.Latch14.Name = "Latch14"
        Me.Latch14.ReadOnly = True
        Me.Latch14.Size = New System.Drawing.Size(15, 15)
        Me.Latch14.TabIndex = 36
        Me.Latch14.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.LatchIn_group15.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.LatchIn_group15.Controls.Add(Me.Latch15)
        Me.LatchIn_group15.HeaderText = "15"
        Me.LatchIn_group15.Location = New System.Drawing.Point(109, 206)
        Me.LatchIn_group15.Name = "LatchIn_group15"
        Me.LatchIn_group15.Size = New System.Drawing.Size(32, 41)
        Me.LatchIn_group15.TabIndex = 78
        Me.LatchIn_group15.Text = "15"
        Me.Latch15.Location = New System.Drawing.Point(7, 19)
        Me.Latch15.Name = "Latch15"
        Me.Latch15.ReadOnly = True
        Me.Latch15.Size = New System.Drawing.Size(15, 15)
        Me.Latch15.TabIndex = 36
        Me.Latch15.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.LatchIn_group13.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.LatchIn_group13.Controls.Add(Me.Latch13)
        Me.LatchIn_group13.HeaderText = "13"
        Me.LatchIn_group13.Location = New System.Drawing.Point(185, 206)
        Me.LatchIn_group13.Name = "LatchIn_group13"
        Me.LatchIn_group13.Size = New System.Drawing.Size(32, 41)
        Me.LatchIn_group13.TabIndex = 79
        Me.LatchIn_group13.Text = "13"
        Me.Latch13.Location = New System.Drawing.Point(11, 19)
        Me.Latch13.Name = "Latch13"
        Me.Latch13.ReadOnly = True
        Me.Latch13.Size = New System.Drawing.Size(15, 15)
        Me.Latch13.TabIndex = 35
        Me.Latch13.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.LatchIn_group9.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.LatchIn_group9.Controls.Add(Me.Latch9)
        Me.LatchIn_group9.HeaderText = "9"
        Me.LatchIn_group9.Location = New System.Drawing.Point(336, 206)
        Me.LatchIn_group9.Name = "LatchIn_group9"
        Me.LatchIn_group9.Size = New System.Drawing.Size(32, 41)
        Me.LatchIn_group9.TabIndex = 73
        Me.LatchIn_group9.Text = "9"
        Me.Latch9.Location = New System.Drawing.Point(7, 20)
        Me.Latch9.Name = "Latch9"
        Me.Latch9.ReadOnly = True
        Me.Latch9.Size = New System.Drawing.Size(15, 15)
        Me.Latch9.TabIndex = 36
        Me.Latch9.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.LatchIn_group11.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.LatchIn_group11.Controls.Add(Me.Latch11)
        Me.LatchIn_group11.HeaderText = "11"
        Me.LatchIn_group11.Location = New System.Drawing.Point(260, 206)
        Me.LatchIn_group11.Name = "LatchIn_group11"
        Me.LatchIn_group11.Size = New System.Drawing.Size(32, 41)
        Me.LatchIn_group11.TabIndex = 74
        Me.LatchIn_group11.Text = "11"
        Me.Latch11.Location = New System.Drawing.Point(7, 20)
        Me.Latch11.Name = "Latch11"
        Me.Latch11.ReadOnly = True
        Me.Latch11.Size = New System.Drawing.Size(15, 15)
        Me.Latch11.TabIndex = 36
        Me.Latch11.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.LatchIn_group12.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.LatchIn_group12.Controls.Add(Me.Latch12)
        Me.LatchIn_group12.HeaderText = "12"
        Me.LatchIn_group12.Location = New System.Drawing.Point(222, 206)
        Me.LatchIn_group12.Name = "LatchIn_group12"
        Me.LatchIn_group12.Size = New System.Drawing.Size(32, 41)
        Me.LatchIn_group12.TabIndex = 75
        Me.LatchIn_group12.Text = "12"
        Me.Latch12.Location = New System.Drawing.Point(7, 20)
        Me.Latch12.Name = "Latch12"
        Me.Latch12.ReadOnly = True
        Me.Latch12.Size = New System.Drawing.Size(15, 15)
        Me.Latch12.TabIndex = 36
        Me.Latch12.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.LatchIn_group10.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.LatchIn_group10.Controls.Add(Me.Latch10)
        Me.LatchIn_group10.HeaderText = "10"
        Me.LatchIn_group10.Location = New System.Drawing.Point(298, 206)
        Me.LatchIn_group10.Name = "LatchIn_group10"
        Me.LatchIn_group10.Size = New System.Drawing.Size(32, 41)
        Me.LatchIn_group10.TabIndex = 76
        Me.LatchIn_group10.Text = "10"
        Me.Latch10.Location = New System.Drawing.Point(7, 20)
        Me.Latch10.Name = "Latch10"
        Me.Latch10.ReadOnly = True
        Me.Latch10.Size = New System.Drawing.Size(15, 15)
        Me.Latch10.TabIndex = 36
        Me.Latch10.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.LatchIn_group8.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.LatchIn_group8.Controls.Add(Me.Latch8)
        Me.LatchIn_group8.HeaderText = "8"
        Me.LatchIn_group8.Location = New System.Drawing.Point(374, 206)
        Me.LatchIn_group8.Name = "LatchIn_group8"
        Me.LatchIn_group8.Size = New System.Drawing.Size(32, 41)
        Me.LatchIn_group8.TabIndex = 72
        Me.LatchIn_group8.Text = "8"
        Me.Latch8.Location = New System.Drawing.Point(7, 20)
        Me.Latch8.Name = "Latch8"
        Me.Latch8.ReadOnly = True
        Me.Latch8.Size = New System.Drawing.Size(15, 15)
        Me.Latch8.TabIndex = 36
        Me.Latch8.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.LatchIn_group6.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.LatchIn_group6.Controls.Add(Me.Latch6)
        Me.LatchIn_group6.HeaderText = "6"
        Me.LatchIn_group6.Location = New System.Drawing.Point(147, 159)
        Me.LatchIn_group6.Name = "LatchIn_group6"
        Me.LatchIn_group6.Size = New System.Drawing.Size(32, 41)
        Me.LatchIn_group6.TabIndex = 69
        Me.LatchIn_group6.Text = "6"
        Me.Latch6.Location = New System.Drawing.Point(8, 19)
        Me.Latch6.Name = "Latch6"
        Me.Latch6.ReadOnly = True
        Me.Latch6.Size = New System.Drawing.Size(15, 15)
        Me.Latch6.TabIndex = 36
        Me.Latch6.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.LatchIn_group7.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.LatchIn_group7.Controls.Add(Me.Latch7)
        Me.LatchIn_group7.HeaderText = "7"
        Me.LatchIn_group7.Location = New System.Drawing.Point(109, 159)
        Me.LatchIn_group7.Name = "LatchIn_group7"
        Me.LatchIn_group7.Size = New System.Drawing.Size(32, 41)
        Me.LatchIn_group7.TabIndex = 70
        Me.LatchIn_group7.Text = "7"
        Me.Latch7.Location = New System.Drawing.Point(7, 19)
        Me.Latch7.Name = "Latch7"
        Me.Latch7.ReadOnly = True
        Me.Latch7.Size = New System.Drawing.Size(15, 15)
        Me.Latch7.TabIndex = 36
        Me.Latch7.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.LatchIn_group5.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.LatchIn_group5.Controls.Add(Me.Latch5)
        Me.LatchIn_group5.HeaderText = "5"
        Me.LatchIn_group5.Location = New System.Drawing.Point(185, 159)
        Me.LatchIn_group5.Name = "LatchIn_group5"
        Me.LatchIn_group5.Size = New System.Drawing.Size(32, 41)
        Me.LatchIn_group5.TabIndex = 71
        Me.LatchIn_group5.Text = "5"
        Me.Latch5.Location = New System.Drawing.Point(11, 19)
        Me.Latch5.Name = "Latch5"
        Me.Latch5.ReadOnly = True
        Me.Latch5.Size = New System.Drawing.Size(15, 15)
        Me.Latch5.TabIndex = 35
        Me.Latch5.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.LatchIn_group1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.LatchIn_group1.Controls.Add(Me.Latch1)
        Me.LatchIn_group1.HeaderText = "1"
        Me.LatchIn_group1.Location = New System.Drawing.Point(336, 159)
        Me.LatchIn_group1.Name = "LatchIn_group1"
        Me.LatchIn_group1.Size = New System.Drawing.Size(32, 41)
        Me.LatchIn_group1.TabIndex = 65
        Me.LatchIn_group1.Text = "1"
        Me.Latch1.Location = New System.Drawing.Point(7, 20)
        Me.Latch1.Name = "Latch1"
        Me.Latch1.ReadOnly = True
        Me.Latch1.Size = New System.Drawing.Size(15, 15)
        Me.Latch1.TabIndex = 36
        Me.Latch1.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.LatchIn_group3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.LatchIn_group3.Controls.Add(Me.Latch3)
        Me.LatchIn_group3.HeaderText = "3"
        Me.LatchIn_group3.Location = New System.Drawing.Point(260, 159)
        Me.LatchIn_group3.Name = "LatchIn_group3"
        Me.LatchIn_group3.Size = New System.Drawing.Size(32, 41)
        Me.LatchIn_group3.TabIndex = 66
        Me.LatchIn_group3.Text = "3"
        Me.Latch3.Location = New System.Drawing.Point(7, 20)
        Me.Latch3.Name = "Latch3"
        Me.Latch3.ReadOnly = True
        Me.Latch3.Size = New System.Drawing.Size(15, 15)
        Me.Latch3.TabIndex = 36
        Me.Latch3.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.LatchIn_group4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.LatchIn_group4.Controls.Add(Me.Latch4)
        Me.LatchIn_group4.HeaderText = "4"
        Me.LatchIn_group4.Location = New System.Drawing.Point(222, 159)
        Me.LatchIn_group4.Name = "LatchIn_group4"
        Me.LatchIn_group4.Size = New System.Drawing.Size(32, 41)
        Me.LatchIn_group4.TabIndex = 67
        Me.LatchIn_group4.Text = "4"
        Me.Latch4.Location = New System.Drawing.Point(7, 20)
        Me.Latch4.Name = "Latch4"
        Me.Latch4.ReadOnly = True
        Me.Latch4.Size = New System.Drawing.Size(15, 15)
        Me.Latch4.TabIndex = 36
        Me.Latch4.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.LatchIn_group2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.LatchIn_group2.Controls.Add(Me.Latch2)
        Me.LatchIn_group2.HeaderText = "2"
        Me.LatchIn_group2.Location = New System.Drawing.Point(298, 159)
        Me.LatchIn_group2.Name = "LatchIn_group2"
        Me.LatchIn_group2.Size = New System.Drawing.Size(32, 41)
        Me.LatchIn_group2.TabIndex = 68
        Me.LatchIn_group2.Text = "2"
        Me.Latch2.Location = New System.Drawing.Point(7, 20)
        Me.Latch2.Name = "Latch2"
        Me.Latch2.ReadOnly = True
        Me.Latch2.Size = New System.Drawing.Size(15, 15)
        Me.Latch2.TabIndex = 36
        Me.Latch2.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.LatchIn_group0.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.LatchIn_group0.Controls.Add(Me.Latch0)
        Me.LatchIn_group0.HeaderText = "0"
        Me.LatchIn_group0.Location = New System.Drawing.Point(374, 159)
        Me.LatchIn_group0.Name = "LatchIn_group0"
        Me.LatchIn_group0.Size = New System.Drawing.Size(32, 41)
        Me.LatchIn_group0.TabIndex = 64
        Me.LatchIn_group0.Text = "0"
        Me.Latch0.Location = New System.Drawing.Point(7, 20)
        Me.Latch0.Name = "Latch0"
        Me.Latch0.ReadOnly = True
        Me.Latch0.RootElement.Shape = Nothing
        Me.Latch0.Size = New System.Drawing.Size(15, 15)
        Me.Latch0.TabIndex = 36
        Me.Latch0.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.ClearLatch_btn.Location = New System.Drawing.Point(435, 251)
        Me.ClearLatch_btn.Name = "ClearLatch_btn"
        Me.ClearLatch_btn.Size = New System.Drawing.Size(79, 24)
        Me.ClearLatch_btn.TabIndex = 63
        Me.ClearLatch_btn.Text = "Clear Latch"
        Me.DigIn_group14.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.DigIn_group14.Controls.Add(Me.DigIn14)
        Me.DigIn_group14.HeaderText = "14"
        Me.DigIn_group14.Location = New System.Drawing.Point(147, 84)
        Me.DigIn_group14.Name = "DigIn_group14"
        Me.DigIn_group14.Size = New System.Drawing.Size(32, 41)
        Me.DigIn_group14.TabIndex = 60
        Me.DigIn_group14.Text = "14"
        Me.DigIn14.Location = New System.Drawing.Point(8, 19)
        Me.DigIn14.Name = "DigIn14"
        Me.DigIn14.ReadOnly = True
        Me.DigIn14.Size = New System.Drawing.Size(15, 15)
        Me.DigIn14.TabIndex = 36
        Me.DigIn14.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.DigIn_group15.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.DigIn_group15.Controls.Add(Me.DigIn15)
        Me.DigIn_group15.HeaderText = "15"
        Me.DigIn_group15.Location = New System.Drawing.Point(109, 84)
        Me.DigIn_group15.Name = "DigIn_group15"
        Me.DigIn_group15.Size = New System.Drawing.Size(32, 41)
        Me.DigIn_group15.TabIndex = 61
        Me.DigIn_group15.Text = "15"
        Me.DigIn15.Location = New System.Drawing.Point(7, 19)
        Me.DigIn15.Name = "DigIn15"
        Me.DigIn15.ReadOnly = True
        Me.DigIn15.Size = New System.Drawing.Size(15, 15)
        Me.DigIn15.TabIndex = 36
        Me.DigIn15.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.DigIn_group13.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.DigIn_group13.Controls.Add(Me.DigIn13)
        Me.DigIn_group13.HeaderText = "13"
        Me.DigIn_group13.Location = New System.Drawing.Point(185, 84)
        Me.DigIn_group13.Name = "DigIn_group13"
        Me.DigIn_group13.Size = New System.Drawing.Size(32, 41)
        Me.DigIn_group13.TabIndex = 62
        Me.DigIn_group13.Text = "13"
        Me.DigIn13.Location = New System.Drawing.Point(11, 19)
        Me.DigIn13.Name = "DigIn13"
        Me.DigIn13.ReadOnly = True
        Me.DigIn13.Size = New System.Drawing.Size(15, 15)
        Me.DigIn13.TabIndex = 35
        Me.DigIn13.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.DigIn_group9.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.DigIn_group9.Controls.Add(Me.DigIn9)
        Me.DigIn_group9.HeaderText = "9"
        Me.DigIn_group9.Location = New System.Drawing.Point(336, 84)
        Me.DigIn_group9.Name = "DigIn_group9"
        Me.DigIn_group9.Size = New System.Drawing.Size(32, 41)
        Me.DigIn_group9.TabIndex = 56
        Me.DigIn_group9.Text = "9"
        Me.DigIn9.Location = New System.Drawing.Point(7, 20)
        Me.DigIn9.Name = "DigIn9"
        Me.DigIn9.ReadOnly = True
        Me.DigIn9.Size = New System.Drawing.Size(15, 15)
        Me.DigIn9.TabIndex = 36
        Me.DigIn9.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.DigIn_group11.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.DigIn_group11.Controls.Add(Me.DigIn11)
        Me.DigIn_group11.HeaderText = "11"
        Me.DigIn_group11.Location = New System.Drawing.Point(260, 84)
        Me.DigIn_group11.Name = "DigIn_group11"
        Me.DigIn_group11.Size = New System.Drawing.Size(32, 41)
        Me.DigIn_group11.TabIndex = 57
        Me.DigIn_group11.Text = "11"
        Me.DigIn11.Location = New System.Drawing.Point(7, 20)
        Me.DigIn11.Name = "DigIn11"
        Me.DigIn11.ReadOnly = True
        Me.DigIn11.Size = New System.Drawing.Size(15, 15)
        Me.DigIn11.TabIndex = 36
        Me.DigIn11.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.DigIn_group12.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.DigIn_group12.Controls.Add(Me.DigIn12)
        Me.DigIn_group12.HeaderText = "12"
        Me.DigIn_group12.Location = New System.Drawing.Point(222, 84)
        Me.DigIn_group12.Name = "DigIn_group12"
        Me.DigIn_group12.Size = New System.Drawing.Size(32, 41)
        Me.DigIn_group12.TabIndex = 58
        Me.DigIn_group12.Text = "12"
        Me.DigIn12.Location = New System.Drawing.Point(7, 20)
        Me.DigIn12.Name = "DigIn12"
        Me.DigIn12.ReadOnly = True
        Me.DigIn12.Size = New System.Drawing.Size(15, 15)
        Me.DigIn12.TabIndex = 36
    End Sub

End Class
