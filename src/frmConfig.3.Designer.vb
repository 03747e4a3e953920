Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    'NOTA: il codice che segue è richiesto da Progettazione Windows Form
    'Può essere modificato in Progettazione Windows Form.  
    'Non modificarlo mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Me.DigIn12.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.DigIn_group10.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.DigIn_group10.Controls.Add(Me.DigIn10)
        Me.DigIn_group10.HeaderText = "10"
        Me.DigIn_group10.Location = New System.Drawing.Point(298, 84)
        Me.DigIn_group10.Name = "DigIn_group10"
        Me.DigIn_group10.Size = New System.Drawing.Size(32, 41)
        Me.DigIn_group10.TabIndex = 59
        Me.DigIn_group10.Text = "10"
        Me.DigIn10.Location = New System.Drawing.Point(7, 20)
        Me.DigIn10.Name = "DigIn10"
        Me.DigIn10.ReadOnly = True
        Me.DigIn10.Size = New System.Drawing.Size(15, 15)
        Me.DigIn10.TabIndex = 36
        Me.DigIn10.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.DigIn_group8.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.DigIn_group8.Controls.Add(Me.DigIn8)
        Me.DigIn_group8.HeaderText = "8"
        Me.DigIn_group8.Location = New System.Drawing.Point(374, 84)
        Me.DigIn_group8.Name = "DigIn_group8"
        Me.DigIn_group8.Size = New System.Drawing.Size(32, 41)
        Me.DigIn_group8.TabIndex = 55
        Me.DigIn_group8.Text = "8"
        Me.DigIn8.Location = New System.Drawing.Point(7, 20)
        Me.DigIn8.Name = "DigIn8"
        Me.DigIn8.ReadOnly = True
        Me.DigIn8.Size = New System.Drawing.Size(15, 15)
        Me.DigIn8.TabIndex = 36
        Me.DigIn8.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.DigIn_group6.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.DigIn_group6.Controls.Add(Me.DigIn6)
        Me.DigIn_group6.HeaderText = "6"
        Me.DigIn_group6.Location = New System.Drawing.Point(147, 37)
        Me.DigIn_group6.Name = "DigIn_group6"
        Me.DigIn_group6.Size = New System.Drawing.Size(32, 41)
        Me.DigIn_group6.TabIndex = 52
        Me.DigIn_group6.Text = "6"
        Me.DigIn6.Location = New System.Drawing.Point(8, 19)
        Me.DigIn6.Name = "DigIn6"
        Me.DigIn6.ReadOnly = True
        Me.DigIn6.Size = New System.Drawing.Size(15, 15)
        Me.DigIn6.TabIndex = 36
        Me.DigIn6.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.DigIn_group7.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.DigIn_group7.Controls.Add(Me.DigIn7)
        Me.DigIn_group7.HeaderText = "7"
        Me.DigIn_group7.Location = New System.Drawing.Point(109, 37)
        Me.DigIn_group7.Name = "DigIn_group7"
        Me.DigIn_group7.Size = New System.Drawing.Size(32, 41)
        Me.DigIn_group7.TabIndex = 53
        Me.DigIn_group7.Text = "7"
        Me.DigIn7.Location = New System.Drawing.Point(7, 19)
        Me.DigIn7.Name = "DigIn7"
        Me.DigIn7.ReadOnly = True
        Me.DigIn7.Size = New System.Drawing.Size(15, 15)
        Me.DigIn7.TabIndex = 36
        Me.DigIn7.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.DigIn_group5.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.DigIn_group5.Controls.Add(Me.DigIn5)
        Me.DigIn_group5.HeaderText = "5"
        Me.DigIn_group5.Location = New System.Drawing.Point(185, 37)
        Me.DigIn_group5.Name = "DigIn_group5"
        Me.DigIn_group5.Size = New System.Drawing.Size(32, 41)
        Me.DigIn_group5.TabIndex = 54
        Me.DigIn_group5.Text = "5"
        Me.DigIn5.Location = New System.Drawing.Point(11, 19)
        Me.DigIn5.Name = "DigIn5"
        Me.DigIn5.ReadOnly = True
        Me.DigIn5.Size = New System.Drawing.Size(15, 15)
        Me.DigIn5.TabIndex = 35
        Me.DigIn5.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.DigIn_group1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.DigIn_group1.Controls.Add(Me.DigIn1)
        Me.DigIn_group1.HeaderText = "1"
        Me.DigIn_group1.Location = New System.Drawing.Point(336, 37)
        Me.DigIn_group1.Name = "DigIn_group1"
        Me.DigIn_group1.Size = New System.Drawing.Size(32, 41)
        Me.DigIn_group1.TabIndex = 48
        Me.DigIn_group1.Text = "1"
        Me.DigIn1.Location = New System.Drawing.Point(7, 20)
        Me.DigIn1.Name = "DigIn1"
        Me.DigIn1.ReadOnly = True
        Me.DigIn1.Size = New System.Drawing.Size(15, 15)
        Me.DigIn1.TabIndex = 36
        Me.DigIn1.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.DigIn_group3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.DigIn_group3.Controls.Add(Me.DigIn3)
        Me.DigIn_group3.HeaderText = "3"
        Me.DigIn_group3.Location = New System.Drawing.Point(260, 37)
        Me.DigIn_group3.Name = "DigIn_group3"
        Me.DigIn_group3.Size = New System.Drawing.Size(32, 41)
        Me.DigIn_group3.TabIndex = 49
        Me.DigIn_group3.Text = "3"
        Me.DigIn3.Location = New System.Drawing.Point(7, 20)
        Me.DigIn3.Name = "DigIn3"
        Me.DigIn3.ReadOnly = True
        Me.DigIn3.Size = New System.Drawing.Size(15, 15)
        Me.DigIn3.TabIndex = 36
        Me.DigIn3.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.DigIn_group4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.DigIn_group4.Controls.Add(Me.DigIn4)
        Me.DigIn_group4.HeaderText = "4"
        Me.DigIn_group4.Location = New System.Drawing.Point(222, 37)
        Me.DigIn_group4.Name = "DigIn_group4"
        Me.DigIn_group4.Size = New System.Drawing.Size(32, 41)
        Me.DigIn_group4.TabIndex = 50
        Me.DigIn_group4.Text = "4"
        Me.DigIn4.Location = New System.Drawing.Point(7, 20)
        Me.DigIn4.Name = "DigIn4"
        Me.DigIn4.ReadOnly = True
        Me.DigIn4.Size = New System.Drawing.Size(15, 15)
        Me.DigIn4.TabIndex = 36
        Me.DigIn4.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.DigIn_group2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.DigIn_group2.Controls.Add(Me.DigIn2)
        Me.DigIn_group2.HeaderText = "2"
        Me.DigIn_group2.Location = New System.Drawing.Point(298, 37)
        Me.DigIn_group2.Name = "DigIn_group2"
        Me.DigIn_group2.Size = New System.Drawing.Size(32, 41)
        Me.DigIn_group2.TabIndex = 51
        Me.DigIn_group2.Text = "2"
        Me.DigIn2.Location = New System.Drawing.Point(7, 20)
        Me.DigIn2.Name = "DigIn2"
        Me.DigIn2.ReadOnly = True
        Me.DigIn2.Size = New System.Drawing.Size(15, 15)
        Me.DigIn2.TabIndex = 36
        Me.DigIn2.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.DigIn_group0.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.DigIn_group0.Controls.Add(Me.DigIn0)
        Me.DigIn_group0.HeaderText = "0"
        Me.DigIn_group0.Location = New System.Drawing.Point(374, 37)
        Me.DigIn_group0.Name = "DigIn_group0"
        Me.DigIn_group0.Size = New System.Drawing.Size(32, 41)
        Me.DigIn_group0.TabIndex = 47
        Me.DigIn_group0.Text = "0"
        Me.DigIn0.Location = New System.Drawing.Point(7, 20)
        Me.DigIn0.Name = "DigIn0"
        Me.DigIn0.ReadOnly = True
        Me.DigIn0.RootElement.Shape = Nothing
        Me.DigIn0.Size = New System.Drawing.Size(15, 15)
        Me.DigIn0.TabIndex = 36
        Me.DigIn0.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        Me.DigitalOut_page.Controls.Add(Me.DigitalOutput_group_2)
        Me.DigitalOut_page.Controls.Add(Me.DigitalOutput_group)
        Me.DigitalOut_page.ItemSize = New System.Drawing.SizeF(71.0!, 28.0!)
        Me.DigitalOut_page.Location = New System.Drawing.Point(10, 37)
        Me.DigitalOut_page.Name = "DigitalOut_page"
        Me.DigitalOut_page.Size = New System.Drawing.Size(856, 460)
        Me.DigitalOut_page.Text = "Digital Out"
        Me.DigitalOutput_group_2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.DigitalOutput_group_2.Controls.Add(Me.Label42)
        Me.DigitalOutput_group_2.Controls.Add(Me.Label43)
        Me.DigitalOutput_group_2.Controls.Add(Me.Label55)
        Me.DigitalOutput_group_2.Controls.Add(Me.RadGroupBox2)
        Me.DigitalOutput_group_2.Controls.Add(Me.RadGroupBox3)
        Me.DigitalOutput_group_2.Controls.Add(Me.RadGroupBox4)
        Me.DigitalOutput_group_2.Controls.Add(Me.RadGroupBox5)
        Me.DigitalOutput_group_2.Controls.Add(Me.RadGroupBox6)
        Me.DigitalOutput_group_2.Controls.Add(Me.RadGroupBox7)
        Me.DigitalOutput_group_2.Controls.Add(Me.RadGroupBox8)
        Me.DigitalOutput_group_2.Controls.Add(Me.RadGroupBox9)
        Me.DigitalOutput_group_2.HeaderText = "Digital Output 2"
        Me.DigitalOutput_group_2.Location = New System.Drawing.Point(26, 226)
        Me.DigitalOutput_group_2.Name = "DigitalOutput_group_2"
        Me.DigitalOutput_group_2.Size = New System.Drawing.Size(515, 174)
        Me.DigitalOutput_group_2.TabIndex = 4
        Me.DigitalOutput_group_2.Text = "Digital Output 2"
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(392, 125)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(29, 13)
        Me.Label42.TabIndex = 49
        Me.Label42.Text = "Safe"
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(392, 95)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(41, 13)
        Me.Label43.TabIndex = 48
        Me.Label43.Text = "PwrUp"
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(392, 65)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(39, 13)
        Me.Label55.TabIndex = 47
        Me.Label55.Text = "Status"
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Controls.Add(Me.PwrUp_btn14)
        Me.RadGroupBox2.Controls.Add(Me.Status_btn14)
        Me.RadGroupBox2.Controls.Add(Me.Safe_btn14)
        Me.RadGroupBox2.HeaderText = "14"
        Me.RadGroupBox2.Location = New System.Drawing.Point(127, 38)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(32, 114)
        Me.RadGroupBox2.TabIndex = 44
        Me.RadGroupBox2.Text = "14"
        Me.PwrUp_btn14.Location = New System.Drawing.Point(4, 51)
        Me.PwrUp_btn14.Name = "PwrUp_btn14"
        Me.PwrUp_btn14.Size = New System.Drawing.Size(24, 24)
        Me.PwrUp_btn14.TabIndex = 26
        Me.PwrUp_btn14.Text = "0"
        Me.PwrUp_btn14.UseVisualStyleBackColor = True
        Me.Status_btn14.Location = New System.Drawing.Point(4, 21)
        Me.Status_btn14.Name = "Status_btn14"
        Me.Status_btn14.Size = New System.Drawing.Size(24, 24)
        Me.Status_btn14.TabIndex = 18
        Me.Status_btn14.Text = "0"
        Me.Status_btn14.UseVisualStyleBackColor = True
        Me.Safe_btn14.Location = New System.Drawing.Point(4, 81)
        Me.Safe_btn14.Name = "Safe_btn14"
        Me.Safe_btn14.Size = New System.Drawing.Size(24, 24)
        Me.Safe_btn14.TabIndex = 34
        Me.Safe_btn14.Text = "0"
        Me.Safe_btn14.UseVisualStyleBackColor = True
        Me.RadGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox3.Controls.Add(Me.PwrUp_btn15)
        Me.RadGroupBox3.Controls.Add(Me.Status_btn15)
        Me.RadGroupBox3.Controls.Add(Me.Safe_btn15)
        Me.RadGroupBox3.HeaderText = "15"
        Me.RadGroupBox3.Location = New System.Drawing.Point(89, 38)
        Me.RadGroupBox3.Name = "RadGroupBox3"
        Me.RadGroupBox3.Size = New System.Drawing.Size(32, 114)
        Me.RadGroupBox3.TabIndex = 45
        Me.RadGroupBox3.Text = "15"
        Me.PwrUp_btn15.Location = New System.Drawing.Point(4, 51)
        Me.PwrUp_btn15.Name = "PwrUp_btn15"
        Me.PwrUp_btn15.Size = New System.Drawing.Size(24, 24)
        Me.PwrUp_btn15.TabIndex = 26
        Me.PwrUp_btn15.Text = "0"
        Me.PwrUp_btn15.UseVisualStyleBackColor = True
        Me.Status_btn15.Location = New System.Drawing.Point(4, 21)
        Me.Status_btn15.Name = "Status_btn15"
        Me.Status_btn15.Size = New System.Drawing.Size(24, 24)
        Me.Status_btn15.TabIndex = 18
        Me.Status_btn15.Text = "0"
        Me.Status_btn15.UseVisualStyleBackColor = True
        Me.Safe_btn15.Location = New System.Drawing.Point(4, 81)
        Me.Safe_btn15.Name = "Safe_btn15"
        Me.Safe_btn15.Size = New System.Drawing.Size(24, 24)
        Me.Safe_btn15.TabIndex = 34
        Me.Safe_btn15.Text = "0"
        Me.Safe_btn15.UseVisualStyleBackColor = True
        Me.RadGroupBox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox4.Controls.Add(Me.PwrUp_btn13)
        Me.RadGroupBox4.Controls.Add(Me.Status_btn13)
        Me.RadGroupBox4.Controls.Add(Me.Safe_btn13)
        Me.RadGroupBox4.HeaderText = "13"
        Me.RadGroupBox4.Location = New System.Drawing.Point(165, 38)
        Me.RadGroupBox4.Name = "RadGroupBox4"
        Me.RadGroupBox4.Size = New System.Drawing.Size(32, 114)
        Me.RadGroupBox4.TabIndex = 46
        Me.RadGroupBox4.Text = "13"
        Me.PwrUp_btn13.Location = New System.Drawing.Point(4, 51)
        Me.PwrUp_btn13.Name = "PwrUp_btn13"
        Me.PwrUp_btn13.Size = New System.Drawing.Size(24, 24)
        Me.PwrUp_btn13.TabIndex = 26
        Me.PwrUp_btn13.Text = "0"
        Me.PwrUp_btn13.UseVisualStyleBackColor = True
        Me.Status_btn13.Location = New System.Drawing.Point(4, 21)
        Me.Status_btn13.Name = "Status_btn13"
        Me.Status_btn13.Size = New System.Drawing.Size(24, 24)
        Me.Status_btn13.TabIndex = 18
        Me.Status_btn13.Text = "0"
        Me.Status_btn13.UseVisualStyleBackColor = True
        Me.Safe_btn13.Location = New System.Drawing.Point(4, 81)
        Me.Safe_btn13.Name = "Safe_btn13"
        Me.Safe_btn13.Size = New System.Drawing.Size(24, 24)
        Me.Safe_btn13.TabIndex = 34
        Me.Safe_btn13.Text = "0"
        Me.Safe_btn13.UseVisualStyleBackColor = True
        Me.RadGroupBox5.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox5.Controls.Add(Me.PwrUp_btn9)
        Me.RadGroupBox5.Controls.Add(Me.Status_btn9)
        Me.RadGroupBox5.Controls.Add(Me.Safe_btn9)
        Me.RadGroupBox5.HeaderText = "9"
        Me.RadGroupBox5.Location = New System.Drawing.Point(316, 38)
        Me.RadGroupBox5.Name = "RadGroupBox5"
        Me.RadGroupBox5.Size = New System.Drawing.Size(32, 114)
        Me.RadGroupBox5.TabIndex = 43
        Me.RadGroupBox5.Text = "9"
        Me.PwrUp_btn9.Location = New System.Drawing.Point(4, 51)
        Me.PwrUp_btn9.Name = "PwrUp_btn9"
        Me.PwrUp_btn9.Size = New System.Drawing.Size(24, 24)
        Me.PwrUp_btn9.TabIndex = 26
        Me.PwrUp_btn9.Text = "0"
        Me.PwrUp_btn9.UseVisualStyleBackColor = True
        Me.Status_btn9.Location = New System.Drawing.Point(4, 21)
        Me.Status_btn9.Name = "Status_btn9"
        Me.Status_btn9.Size = New System.Drawing.Size(24, 24)
        Me.Status_btn9.TabIndex = 18
        Me.Status_btn9.Text = "0"
        Me.Status_btn9.UseVisualStyleBackColor = True
        Me.Safe_btn9.Location = New System.Drawing.Point(4, 81)
        Me.Safe_btn9.Name = "Safe_btn9"
        Me.Safe_btn9.Size = New System.Drawing.Size(24, 24)
        Me.Safe_btn9.TabIndex = 34
        Me.Safe_btn9.Text = "0"
        Me.Safe_btn9.UseVisualStyleBackColor = True
        Me.RadGroupBox6.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox6.Controls.Add(Me.PwrUp_btn11)
        Me.RadGroupBox6.Controls.Add(Me.Status_btn11)
        Me.RadGroupBox6.Controls.Add(Me.Safe_btn11)
        Me.RadGroupBox6.HeaderText = "11"
        Me.RadGroupBox6.Location = New System.Drawing.Point(240, 38)
        Me.RadGroupBox6.Name = "RadGroupBox6"
        Me.RadGroupBox6.Size = New System.Drawing.Size(32, 114)
        Me.RadGroupBox6.TabIndex = 43
        Me.RadGroupBox6.Text = "11"
        Me.PwrUp_btn11.Location = New System.Drawing.Point(4, 51)
        Me.PwrUp_btn11.Name = "PwrUp_btn11"
        Me.PwrUp_btn11.Size = New System.Drawing.Size(24, 24)
        Me.PwrUp_btn11.TabIndex = 26
        Me.PwrUp_btn11.Text = "0"
        Me.PwrUp_btn11.UseVisualStyleBackColor = True
        Me.Status_btn11.Location = New System.Drawing.Point(4, 21)
        Me.Status_btn11.Name = "Status_btn11"
        Me.Status_btn11.Size = New System.Drawing.Size(24, 24)
        Me.Status_btn11.TabIndex = 18
        Me.Status_btn11.Text = "0"
        Me.Status_btn11.UseVisualStyleBackColor = True
        Me.Safe_btn11.Location = New System.Drawing.Point(4, 81)
        Me.Safe_btn11.Name = "Safe_btn11"
        Me.Safe_btn11.Size = New System.Drawing.Size(24, 24)
        Me.Safe_btn11.TabIndex = 34
        Me.Safe_btn11.Text = "0"
        Me.Safe_btn11.UseVisualStyleBackColor = True
        Me.RadGroupBox7.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox7.Controls.Add(Me.PwrUp_btn12)
        Me.RadGroupBox7.Controls.Add(Me.Status_btn12)
        Me.RadGroupBox7.Controls.Add(Me.Safe_btn12)
        Me.RadGroupBox7.HeaderText = "12"
        Me.RadGroupBox7.Location = New System.Drawing.Point(202, 38)
        Me.RadGroupBox7.Name = "RadGroupBox7"
        Me.RadGroupBox7.Size = New System.Drawing.Size(32, 114)
        Me.RadGroupBox7.TabIndex = 43
        Me.RadGroupBox7.Text = "12"
        Me.PwrUp_btn12.Location = New System.Drawing.Point(4, 51)
        Me.PwrUp_btn12.Name = "PwrUp_btn12"
        Me.PwrUp_btn12.Size = New System.Drawing.Size(24, 24)
        Me.PwrUp_btn12.TabIndex = 26
        Me.PwrUp_btn12.Text = "0"
        Me.PwrUp_btn12.UseVisualStyleBackColor = True
        Me.Status_btn12.Location = New System.Drawing.Point(4, 21)
        Me.Status_btn12.Name = "Status_btn12"
        Me.Status_btn12.Size = New System.Drawing.Size(24, 24)
        Me.Status_btn12.TabIndex = 18
        Me.Status_btn12.Text = "0"
        Me.Status_btn12.UseVisualStyleBackColor = True
        Me.Safe_btn12.Location = New System.Drawing.Point(4, 81)
        Me.Safe_btn12.Name = "Safe_btn12"
        Me.Safe_btn12.Size = New System.Drawing.Size(24, 24)
        Me.Safe_btn12.TabIndex = 34
        Me.Safe_btn12.Text = "0"
        Me.Safe_btn12.UseVisualStyleBackColor = True
        Me.RadGroupBox8.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox8.Controls.Add(Me.PwrUp_btn10)
        Me.RadGroupBox8.Controls.Add(Me.Status_btn10)
        Me.RadGroupBox8.Controls.Add(Me.Safe_btn10)
        Me.RadGroupBox8.HeaderText = "10"
        Me.RadGroupBox8.Location = New System.Drawing.Point(278, 38)
        Me.RadGroupBox8.Name = "RadGroupBox8"
        Me.RadGroupBox8.Size = New System.Drawing.Size(32, 114)
        Me.RadGroupBox8.TabIndex = 43
        Me.RadGroupBox8.Text = "10"
        Me.PwrUp_btn10.Location = New System.Drawing.Point(4, 51)
        Me.PwrUp_btn10.Name = "PwrUp_btn10"
        Me.PwrUp_btn10.Size = New System.Drawing.Size(24, 24)
        Me.PwrUp_btn10.TabIndex = 26
        Me.PwrUp_btn10.Text = "0"
        Me.PwrUp_btn10.UseVisualStyleBackColor = True
        Me.Status_btn10.Location = New System.Drawing.Point(4, 21)
        Me.Status_btn10.Name = "Status_btn10"
        Me.Status_btn10.Size = New System.Drawing.Size(24, 24)
        Me.Status_btn10.TabIndex = 18
        Me.Status_btn10.Text = "0"
        Me.Status_btn10.UseVisualStyleBackColor = True
        Me.Safe_btn10.Location = New System.Drawing.Point(4, 81)
        Me.Safe_btn10.Name = "Safe_btn10"
        Me.Safe_btn10.Size = New System.Drawing.Size(24, 24)
        Me.Safe_btn10.TabIndex = 34
        Me.Safe_btn10.Text = "0"
        Me.Safe_btn10.UseVisualStyleBackColor = True
        Me.RadGroupBox9.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox9.Controls.Add(Me.PwrUp_btn8)
        Me.RadGroupBox9.Controls.Add(Me.Status_btn8)
        Me.RadGroupBox9.Controls.Add(Me.Safe_btn8)
        Me.RadGroupBox9.HeaderText = "8"
        Me.RadGroupBox9.Location = New System.Drawing.Point(354, 38)
        Me.RadGroupBox9.Name = "RadGroupBox9"
        Me.RadGroupBox9.Size = New System.Drawing.Size(32, 114)
        Me.RadGroupBox9.TabIndex = 42
        Me.RadGroupBox9.Text = "8"
        Me.PwrUp_btn8.Location = New System.Drawing.Point(4, 51)
        Me.PwrUp_btn8.Name = "PwrUp_btn8"
        Me.PwrUp_btn8.Size = New System.Drawing.Size(24, 24)
        Me.PwrUp_btn8.TabIndex = 26
        Me.PwrUp_btn8.Text = "0"
        Me.PwrUp_btn8.UseVisualStyleBackColor = True
        Me.Status_btn8.Location = New System.Drawing.Point(4, 21)
        Me.Status_btn8.Name = "Status_btn8"
        Me.Status_btn8.Size = New System.Drawing.Size(24, 24)
        Me.Status_btn8.TabIndex = 18
        Me.Status_btn8.Text = "0"
        Me.Status_btn8.UseVisualStyleBackColor = True
        Me.Safe_btn8.Location = New System.Drawing.Point(4, 81)
        Me.Safe_btn8.Name = "Safe_btn8"
        Me.Safe_btn8.Size = New System.Drawing.Size(24, 24)
        Me.Safe_btn8.TabIndex = 34
        Me.Safe_btn8.Text = "0"
        Me.Safe_btn8.UseVisualStyleBackColor = True
        Me.DigitalOutput_group.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.DigitalOutput_group.Controls.Add(Me.Safe_lbl)
        Me.DigitalOutput_group.Controls.Add(Me.PwrUp_lbl)
        Me.DigitalOutput_group.Controls.Add(Me.Status_lbl)
        Me.DigitalOutput_group.Controls.Add(Me.DigOut_group6)
        Me.DigitalOutput_group.Controls.Add(Me.DigOut_group7)
        Me.DigitalOutput_group.Controls.Add(Me.DigOut_group5)
        Me.DigitalOutput_group.Controls.Add(Me.DigOut_group1)
        Me.DigitalOutput_group.Controls.Add(Me.DigOut_group3)
        Me.DigitalOutput_group.Controls.Add(Me.DigOut_group4)
        Me.DigitalOutput_group.Controls.Add(Me.DigOut_group2)
        Me.DigitalOutput_group.Controls.Add(Me.DigOut_group0)
        Me.DigitalOutput_group.HeaderText = "Digital Output"
        Me.DigitalOutput_group.Location = New System.Drawing.Point(26, 34)
        Me.DigitalOutput_group.Name = "DigitalOutput_group"
        Me.DigitalOutput_group.Size = New System.Drawing.Size(515, 174)
        Me.DigitalOutput_group.TabIndex = 3
        Me.DigitalOutput_group.Text = "Digital Output"
        Me.Safe_lbl.AutoSize = True
        Me.Safe_lbl.Location = New System.Drawing.Point(392, 125)
        Me.Safe_lbl.Name = "Safe_lbl"
        Me.Safe_lbl.Size = New System.Drawing.Size(29, 13)
        Me.Safe_lbl.TabIndex = 49
        Me.Safe_lbl.Text = "Safe"
        Me.PwrUp_lbl.AutoSize = True
        Me.PwrUp_lbl.Location = New System.Drawing.Point(392, 95)
        Me.PwrUp_lbl.Name = "PwrUp_lbl"
        Me.PwrUp_lbl.Size = New System.Drawing.Size(41, 13)
        Me.PwrUp_lbl.TabIndex = 48
        Me.PwrUp_lbl.Text = "PwrUp"
        Me.Status_lbl.AutoSize = True
        Me.Status_lbl.Location = New System.Drawing.Point(392, 65)
        Me.Status_lbl.Name = "Status_lbl"
        Me.Status_lbl.Size = New System.Drawing.Size(39, 13)
        Me.Status_lbl.TabIndex = 47
        Me.Status_lbl.Text = "Status"
        Me.DigOut_group6.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.DigOut_group6.Controls.Add(Me.PwrUp_btn6)
        Me.DigOut_group6.Controls.Add(Me.Status_btn6)
        Me.DigOut_group6.Controls.Add(Me.Safe_btn6)
        Me.DigOut_group6.HeaderText = "6"
        Me.DigOut_group6.Location = New System.Drawing.Point(127, 38)
        Me.DigOut_group6.Name = "DigOut_group6"
        Me.DigOut_group6.Size = New System.Drawing.Size(32, 114)
        Me.DigOut_group6.TabIndex = 44
        Me.DigOut_group6.Text = "6"
        Me.PwrUp_btn6.Location = New System.Drawing.Point(4, 51)
        Me.PwrUp_btn6.Name = "PwrUp_btn6"
        Me.PwrUp_btn6.Size = New System.Drawing.Size(24, 24)
        Me.PwrUp_btn6.TabIndex = 26
        Me.PwrUp_btn6.Text = "0"
        Me.PwrUp_btn6.UseVisualStyleBackColor = True
        Me.Status_btn6.Location = New System.Drawing.Point(4, 21)
        Me.Status_btn6.Name = "Status_btn6"
        Me.Status_btn6.Size = New System.Drawing.Size(24, 24)
        Me.Status_btn6.TabIndex = 18
        Me.Status_btn6.Text = "0"
        Me.Status_btn6.UseVisualStyleBackColor = True
        Me.Safe_btn6.Location = New System.Drawing.Point(4, 81)
        Me.Safe_btn6.Name = "Safe_btn6"
        Me.Safe_btn6.Size = New System.Drawing.Size(24, 24)
        Me.Safe_btn6.TabIndex = 34
        Me.Safe_btn6.Text = "0"
        Me.Safe_btn6.UseVisualStyleBackColor = True
        Me.DigOut_group7.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.DigOut_group7.Controls.Add(Me.PwrUp_btn7)
        Me.DigOut_group7.Controls.Add(Me.Status_btn7)
        Me.DigOut_group7.Controls.Add(Me.Safe_btn7)
        Me.DigOut_group7.HeaderText = "7"
        Me.DigOut_group7.Location = New System.Drawing.Point(89, 38)
        Me.DigOut_group7.Name = "DigOut_group7"
        Me.DigOut_group7.Size = New System.Drawing.Size(32, 114)
        Me.DigOut_group7.TabIndex = 45
        Me.DigOut_group7.Text = "7"
        Me.PwrUp_btn7.Location = New System.Drawing.Point(4, 51)
        Me.PwrUp_btn7.Name = "PwrUp_btn7"
        Me.PwrUp_btn7.Size = New System.Drawing.Size(24, 24)
        Me.PwrUp_btn7.TabIndex = 26
        Me.PwrUp_btn7.Text = "0"
        Me.PwrUp_btn7.UseVisualStyleBackColor = True
        Me.Status_btn7.Location = New System.Drawing.Point(4, 21)
        Me.Status_btn7.Name = "Status_btn7"
        Me.Status_btn7.Size = New System.Drawing.Size(24, 24)
        Me.Status_btn7.TabIndex = 18
        Me.Status_btn7.Text = "0"
        Me.Status_btn7.UseVisualStyleBackColor = True
        Me.Safe_btn7.Location = New System.Drawing.Point(4, 81)
        Me.Safe_btn7.Name = "Safe_btn7"
        Me.Safe_btn7.Size = New System.Drawing.Size(24, 24)
        Me.Safe_btn7.TabIndex = 34
        Me.Safe_btn7.Text = "0"
        Me.Safe_btn7.UseVisualStyleBackColor = True
        Me.DigOut_group5.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.DigOut_group5.Controls.Add(Me.PwrUp_btn5)
        Me.DigOut_group5.Controls.Add(Me.Status_btn5)
        Me.DigOut_group5.Controls.Add(Me.Safe_btn5)
        Me.DigOut_group5.HeaderText = "5"
        Me.DigOut_group5.Location = New System.Drawing.Point(165, 38)
        Me.DigOut_group5.Name = "DigOut_group5"
        Me.DigOut_group5.Size = New System.Drawing.Size(32, 114)
        Me.DigOut_group5.TabIndex = 46
        Me.DigOut_group5.Text = "5"
        Me.PwrUp_btn5.Location = New System.Drawing.Point(4, 51)
        Me.PwrUp_btn5.Name = "PwrUp_btn5"
        Me.PwrUp_btn5.Size = New System.Drawing.Size(24, 24)
        Me.PwrUp_btn5.TabIndex = 26
        Me.PwrUp_btn5.Text = "0"
        Me.PwrUp_btn5.UseVisualStyleBackColor = True
        Me.Status_btn5.Location = New System.Drawing.Point(4, 21)
        Me.Status_btn5.Name = "Status_btn5"
        Me.Status_btn5.Size = New System.Drawing.Size(24, 24)
        Me.Status_btn5.TabIndex = 18
        Me.Status_btn5.Text = "0"
        Me.Status_btn5.UseVisualStyleBackColor = True
        Me.Safe_btn5.Location = New System.Drawing.Point(4, 81)
        Me.Safe_btn5.Name = "Safe_btn5"
        Me.Safe_btn5.Size = New System.Drawing.Size(24, 24)
        Me.Safe_btn5.TabIndex = 34
        Me.Safe_btn5.Text = "0"
        Me.Safe_btn5.UseVisualStyleBackColor = True
        Me.DigOut_group1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.DigOut_group1.Controls.Add(Me.PwrUp_btn1)
        Me.DigOut_group1.Controls.Add(Me.Status_btn1)
        Me.DigOut_group1.Controls.Add(Me.Safe_btn1)
        Me.DigOut_group1.HeaderText = "1"
        Me.DigOut_group1.Location = New System.Drawing.Point(316, 38)
        Me.DigOut_group1.Name = "DigOut_group1"
        Me.DigOut_group1.Size = New System.Drawing.Size(32, 114)
        Me.DigOut_group1.TabIndex = 43
        Me.DigOut_group1.Text = "1"
        Me.PwrUp_btn1.Location = New System.Drawing.Point(4, 51)
        Me.PwrUp_btn1.Name = "PwrUp_btn1"
        Me.PwrUp_btn1.Size = New System.Drawing.Size(24, 24)
        Me.PwrUp_btn1.TabIndex = 26
        Me.PwrUp_btn1.Text = "0"
        Me.PwrUp_btn1.UseVisualStyleBackColor = True
        Me.Status_btn1.Location = New System.Drawing.Point(4, 21)
        Me.Status_btn1.Name = "Status_btn1"
        Me.Status_btn1.Size = New System.Drawing.Size(24, 24)
        Me.Status_btn1.TabIndex = 18
        Me.Status_btn1.Text = "0"
        Me.Status_btn1.UseVisualStyleBackColor = True
        Me.Safe_btn1.Location = New System.Drawing.Point(4, 81)
        Me.Safe_btn1.Name = "Safe_btn1"
        Me.Safe_btn1.Size = New System.Drawing.Size(24, 24)
        Me.Safe_btn1.TabIndex = 34
        Me.Safe_btn1.Text = "0"
        Me.Safe_btn1.UseVisualStyleBackColor = True
        Me.DigOut_group3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.DigOut_group3.Controls.Add(Me.PwrUp_btn3)
        Me.DigOut_group3.Controls.Add(Me.Status_btn3)
        Me.DigOut_group3.Controls.Add(Me.Safe_btn3)
        Me.DigOut_group3.HeaderText = "3"
        Me.DigOut_group3.Location = New System.Drawing.Point(240, 38)
        Me.DigOut_group3.Name = "DigOut_group3"
        Me.DigOut_group3.Size = New System.Drawing.Size(32, 114)
        Me.DigOut_group3.TabIndex = 43
        Me.DigOut_group3.Text = "3"
        Me.PwrUp_btn3.Location = New System.Drawing.Point(4, 51)
        Me.PwrUp_btn3.Name = "PwrUp_btn3"
        Me.PwrUp_btn3.Size = New System.Drawing.Size(24, 24)
        Me.PwrUp_btn3.TabIndex = 26
        Me.PwrUp_btn3.Text = "0"
        Me.PwrUp_btn3.UseVisualStyleBackColor = True
        Me.Status_btn3.Location = New System.Drawing.Point(4, 21)
        Me.Status_btn3.Name = "Status_btn3"
        Me.Status_btn3.Size = New System.Drawing.Size(24, 24)
        Me.Status_btn3.TabIndex = 18
        Me.Status_btn3.Text = "0"
        Me.Status_btn3.UseVisualStyleBackColor = True
        Me.Safe_btn3.Location = New System.Drawing.Point(4, 81)
        Me.Safe_btn3.Name = "Safe_btn3"
        Me.Safe_btn3.Size = New System.Drawing.Size(24, 24)
        Me.Safe_btn3.TabIndex = 34
        Me.Safe_btn3.Text = "0"
        Me.Safe_btn3.UseVisualStyleBackColor = True
        Me.DigOut_group4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.DigOut_group4.Controls.Add(Me.PwrUp_btn4)
        Me.DigOut_group4.Controls.Add(Me.Status_btn4)
        Me.DigOut_group4.Controls.Add(Me.Safe_btn4)
        Me.DigOut_group4.HeaderText = "4"
        Me.DigOut_group4.Location = New System.Drawing.Point(202, 38)
        Me.DigOut_group4.Name = "DigOut_group4"
        Me.DigOut_group4.Size = New System.Drawing.Size(32, 114)
        Me.DigOut_group4.TabIndex = 43
        Me.DigOut_group4.Text = "4"
        Me.PwrUp_btn4.Location = New System.Drawing.Point(4, 51)
        Me.PwrUp_btn4.Name = "PwrUp_btn4"
        Me.PwrUp_btn4.Size = New System.Drawing.Size(24, 24)
        Me.PwrUp_btn4.TabIndex = 26
        Me.PwrUp_btn4.Text = "0"
        Me.PwrUp_btn4.UseVisualStyleBackColor = True
        Me.Status_btn4.Location = New System.Drawing.Point(4, 21)
        Me.Status_btn4.Name = "Status_btn4"
        Me.Status_btn4.Size = New System.Drawing.Size(24, 24)
        Me.Status_btn4.TabIndex = 18
        Me.Status_btn4.Text = "0"
        Me.Status_btn4.UseVisualStyleBackColor = True
        Me.Safe_btn4.Location = New System.Drawing.Point(4, 81)
        Me.Safe_btn4.Name = "Safe_btn4"
        Me.Safe_btn4.Size = New System.Drawing.Size(24, 24)
        Me.Safe_btn4.TabIndex = 34
        Me.Safe_btn4.Text = "0"
        Me.Safe_btn4.UseVisualStyleBackColor = True
        Me.DigOut_group2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.DigOut_group2.Controls.Add(Me.PwrUp_btn2)
        Me.DigOut_group2.Controls.Add(Me.Status_btn2)
        Me.DigOut_group2.Controls.Add(Me.Safe_btn2)
        Me.DigOut_group2.HeaderText = "2"
        Me.DigOut_group2.Location = New System.Drawing.Point(278, 38)
        Me.DigOut_group2.Name = "DigOut_group2"
        Me.DigOut_group2.Size = New System.Drawing.Size(32, 114)
        Me.DigOut_group2.TabIndex = 43
        Me.DigOut_group2.Text = "2"
        Me.PwrUp_btn2.Location = New System.Drawing.Point(4, 51)
        Me.PwrUp_btn2.Name = "PwrUp_btn2"
        Me.PwrUp_btn2.Size = New System.Drawing.Size(24, 24)
        Me.PwrUp_btn2.TabIndex = 26
        Me.PwrUp_btn2.Text = "0"
        Me.PwrUp_btn2.UseVisualStyleBackColor = True
        Me.Status_btn2.Location = New System.Drawing.Point(4, 21)
        Me.Status_btn2.Name = "Status_btn2"
        Me.Status_btn2.Size = New System.Drawing.Size(24, 24)
        Me.Status_btn2.TabIndex = 18
        Me.Status_btn2.Text = "0"
        Me.Status_btn2.UseVisualStyleBackColor = True
        Me.Safe_btn2.Location = New System.Drawing.Point(4, 81)
        Me.Safe_btn2.Name = "Safe_btn2"
        Me.Safe_btn2.Size = New System.Drawing.Size(24, 24)
        Me.Safe_btn2.TabIndex = 34
        Me.Safe_btn2.Text = "0"
        Me.Safe_btn2.UseVisualStyleBackColor = True
        Me.DigOut_group0.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.DigOut_group0.Controls.Add(Me.PwrUp_btn0)
        Me.DigOut_group0.Controls.Add(Me.Status_btn0)
        Me.DigOut_group0.Controls.Add(Me.Safe_btn0)
        Me.DigOut_group0.HeaderText = "0"
        Me.DigOut_group0.Location = New System.Drawing.Point(354, 38)
        Me.DigOut_group0.Name = "DigOut_group0"
        Me.DigOut_group0.Size = New System.Drawing.Size(32, 114)
        Me.DigOut_group0.TabIndex = 42
        Me.DigOut_group0.Text = "0"
        Me.PwrUp_btn0.Location = New System.Drawing.Point(4, 51)
        Me.PwrUp_btn0.Name = "PwrUp_btn0"
        Me.PwrUp_btn0.Size = New System.Drawing.Size(24, 24)
        Me.PwrUp_btn0.TabIndex = 26
        Me.PwrUp_btn0.Text = "0"
        Me.PwrUp_btn0.UseVisualStyleBackColor = True
        Me.Status_btn0.Location = New System.Drawing.Point(4, 21)
        Me.Status_btn0.Name = "Status_btn0"
        Me.Status_btn0.Size = New System.Drawing.Size(24, 24)
        Me.Status_btn0.TabIndex = 18
        Me.Status_btn0.Text = "0"
        Me.Status_btn0.UseVisualStyleBackColor = True
        Me.Safe_btn0.Location = New System.Drawing.Point(4, 81)
        Me.Safe_btn0.Name = "Safe_btn0"
        Me.Safe_btn0.Size = New System.Drawing.Size(24, 24)
        Me.Safe_btn0.TabIndex = 34
        Me.Safe_btn0.Text = "0"
        Me.Safe_btn0.UseVisualStyleBackColor = True
        Me.TableIP_page.Controls.Add(Me.TableIP_group)
        Me.TableIP_page.ItemSize = New System.Drawing.SizeF(56.0!, 28.0!)
        Me.TableIP_page.Location = New System.Drawing.Point(10, 33)
        Me.TableIP_page.Name = "TableIP_page"
        Me.TableIP_page.Size = New System.Drawing.Size(856, 464)
        Me.TableIP_page.Text = "IP Table"
        Me.TableIP_group.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.TableIP_group.Controls.Add(Me.SetIPtable_btn)
        Me.TableIP_group.Controls.Add(Me.AddressDevicetab1)
        Me.TableIP_group.Controls.Add(Me.AddressDevicetab7)
        Me.TableIP_group.Controls.Add(Me.AddressDevicetab6)
        Me.TableIP_group.Controls.Add(Me.AddressDevicetab5)
        Me.TableIP_group.Controls.Add(Me.AddressDevicetab4)
        Me.TableIP_group.Controls.Add(Me.AddressDevicetab3)
        Me.TableIP_group.Controls.Add(Me.AddressDevicetab2)
        Me.TableIP_group.Controls.Add(Me.AddressDevicetab0)
        Me.TableIP_group.Controls.Add(Me.AddressD_lbl)
        Me.TableIP_group.Controls.Add(Me.NodeIDtab1)
        Me.TableIP_group.Controls.Add(Me.NodeIDtab7)
        Me.TableIP_group.Controls.Add(Me.NodeIDtab6)
        Me.TableIP_group.Controls.Add(Me.NodeIDtab5)
        Me.TableIP_group.Controls.Add(Me.NodeIDtab4)
        Me.TableIP_group.Controls.Add(Me.NodeIDtab3)
        Me.TableIP_group.Controls.Add(Me.NodeIDtab2)
        Me.TableIP_group.Controls.Add(Me.NodeIDtab0)
        Me.TableIP_group.Controls.Add(Me.NodeRTU_lbl)
        Me.TableIP_group.Controls.Add(Me.Porttab1)
        Me.TableIP_group.Controls.Add(Me.IPaddresstab1)
        Me.TableIP_group.Controls.Add(Me.Label44)
        Me.TableIP_group.Controls.Add(Me.Porttab7)
        Me.TableIP_group.Controls.Add(Me.IPaddresstab7)
        Me.TableIP_group.Controls.Add(Me.Label60)
        Me.TableIP_group.Controls.Add(Me.Porttab6)
        Me.TableIP_group.Controls.Add(Me.IPaddresstab6)
        Me.TableIP_group.Controls.Add(Me.Label58)
        Me.TableIP_group.Controls.Add(Me.Porttab5)
        Me.TableIP_group.Controls.Add(Me.IPaddresstab5)
        Me.TableIP_group.Controls.Add(Me.Label56)
        Me.TableIP_group.Controls.Add(Me.Porttab4)
        Me.TableIP_group.Controls.Add(Me.IPaddresstab4)
        Me.TableIP_group.Controls.Add(Me.Label52)
        Me.TableIP_group.Controls.Add(Me.Porttab3)
        Me.TableIP_group.Controls.Add(Me.IPaddresstab3)
        Me.TableIP_group.Controls.Add(Me.Label47)
        Me.TableIP_group.Controls.Add(Me.Porttab2)
        Me.TableIP_group.Controls.Add(Me.IPaddresstab2)
        Me.TableIP_group.Controls.Add(Me.Label46)
        Me.TableIP_group.Controls.Add(Me.Porttab0)
        Me.TableIP_group.Controls.Add(Me.IPaddresstab0)
        Me.TableIP_group.Controls.Add(Me.Label45)
        Me.TableIP_group.Controls.Add(Me.Port_lbl)
        Me.TableIP_group.Controls.Add(Me.IPaddress_lbl)
        Me.TableIP_group.Controls.Add(Me.N_lbl)
        Me.TableIP_group.HeaderText = ""
        Me.TableIP_group.Location = New System.Drawing.Point(57, 33)
        Me.TableIP_group.Name = "TableIP_group"
        Me.TableIP_group.Size = New System.Drawing.Size(722, 393)
        Me.TableIP_group.TabIndex = 6
        Me.SetIPtable_btn.Location = New System.Drawing.Point(625, 29)
        Me.SetIPtable_btn.Name = "SetIPtable_btn"
        Me.SetIPtable_btn.Size = New System.Drawing.Size(64, 24)
        Me.SetIPtable_btn.TabIndex = 141
        Me.SetIPtable_btn.Tag = "1"
        Me.SetIPtable_btn.Text = "Set All"
        Me.AddressDevicetab1.Location = New System.Drawing.Point(384, 110)
        Me.AddressDevicetab1.Name = "AddressDevicetab1"
        Me.AddressDevicetab1.Size = New System.Drawing.Size(68, 20)
        Me.AddressDevicetab1.TabIndex = 140
        Me.AddressDevicetab7.Location = New System.Drawing.Point(384, 350)
        Me.AddressDevicetab7.Name = "AddressDevicetab7"
        Me.AddressDevicetab7.Size = New System.Drawing.Size(68, 20)
        Me.AddressDevicetab7.TabIndex = 139
        Me.AddressDevicetab6.Location = New System.Drawing.Point(384, 310)
        Me.AddressDevicetab6.Name = "AddressDevicetab6"
        Me.AddressDevicetab6.Size = New System.Drawing.Size(68, 20)
        Me.AddressDevicetab6.TabIndex = 138
        Me.AddressDevicetab5.Location = New System.Drawing.Point(384, 270)
        Me.AddressDevicetab5.Name = "AddressDevicetab5"
        Me.AddressDevicetab5.Size = New System.Drawing.Size(68, 20)
        Me.AddressDevicetab5.TabIndex = 137
        Me.AddressDevicetab4.Location = New System.Drawing.Point(384, 230)
        Me.AddressDevicetab4.Name = "AddressDevicetab4"
        Me.AddressDevicetab4.Size = New System.Drawing.Size(68, 20)
        Me.AddressDevicetab4.TabIndex = 136
        Me.AddressDevicetab3.Location = New System.Drawing.Point(384, 190)
        Me.AddressDevicetab3.Name = "AddressDevicetab3"
        Me.AddressDevicetab3.Size = New System.Drawing.Size(68, 20)
        Me.AddressDevicetab3.TabIndex = 135
        Me.AddressDevicetab2.Location = New System.Drawing.Point(384, 150)
        Me.AddressDevicetab2.Name = "AddressDevicetab2"
        Me.AddressDevicetab2.Size = New System.Drawing.Size(68, 20)
        Me.AddressDevicetab2.TabIndex = 134
        Me.AddressDevicetab0.Location = New System.Drawing.Point(384, 70)
        Me.AddressDevicetab0.Name = "AddressDevicetab0"
        Me.AddressDevicetab0.Size = New System.Drawing.Size(68, 20)
        Me.AddressDevicetab0.TabIndex = 133
        Me.AddressD_lbl.AutoSize = True
        Me.AddressD_lbl.Location = New System.Drawing.Point(376, 40)
        Me.AddressD_lbl.Name = "AddressD_lbl"
        Me.AddressD_lbl.Size = New System.Drawing.Size(84, 13)
        Me.AddressD_lbl.TabIndex = 132
        Me.AddressD_lbl.Text = "Address Device"
        Me.NodeIDtab1.Location = New System.Drawing.Point(88, 110)
        Me.NodeIDtab1.Name = "NodeIDtab1"
        Me.NodeIDtab1.Size = New System.Drawing.Size(68, 20)
        Me.NodeIDtab1.TabIndex = 131
        Me.NodeIDtab7.Location = New System.Drawing.Point(88, 350)
        Me.NodeIDtab7.Name = "NodeIDtab7"
        Me.NodeIDtab7.Size = New System.Drawing.Size(68, 20)
        Me.NodeIDtab7.TabIndex = 130
        Me.NodeIDtab6.Location = New System.Drawing.Point(88, 310)
        Me.NodeIDtab6.Name = "NodeIDtab6"
        Me.NodeIDtab6.Size = New System.Drawing.Size(68, 20)
        Me.NodeIDtab6.TabIndex = 129
        Me.NodeIDtab5.Location = New System.Drawing.Point(88, 270)
        Me.NodeIDtab5.Name = "NodeIDtab5"
        Me.NodeIDtab5.Size = New System.Drawing.Size(68, 20)
        Me.NodeIDtab5.TabIndex = 128
        Me.NodeIDtab4.Location = New System.Drawing.Point(88, 230)
        Me.NodeIDtab4.Name = "NodeIDtab4"
        Me.NodeIDtab4.Size = New System.Drawing.Size(68, 20)
        Me.NodeIDtab4.TabIndex = 127
        Me.NodeIDtab3.Location = New System.Drawing.Point(88, 190)
        Me.NodeIDtab3.Name = "NodeIDtab3"
        Me.NodeIDtab3.Size = New System.Drawing.Size(68, 20)
        Me.NodeIDtab3.TabIndex = 126
        Me.NodeIDtab2.Location = New System.Drawing.Point(88, 150)
        Me.NodeIDtab2.Name = "NodeIDtab2"
        Me.NodeIDtab2.Size = New System.Drawing.Size(68, 20)
        Me.NodeIDtab2.TabIndex = 125
        Me.NodeIDtab0.Location = New System.Drawing.Point(88, 70)
        Me.NodeIDtab0.Name = "NodeIDtab0"
        Me.NodeIDtab0.Size = New System.Drawing.Size(68, 20)
        Me.NodeIDtab0.TabIndex = 124
        Me.NodeRTU_lbl.AutoSize = True
        Me.NodeRTU_lbl.Location = New System.Drawing.Point(87, 40)
        Me.NodeRTU_lbl.Name = "NodeRTU_lbl"
        Me.NodeRTU_lbl.Size = New System.Drawing.Size(73, 13)
        Me.NodeRTU_lbl.TabIndex = 123
        Me.NodeRTU_lbl.Text = "Node ID RTU"
        Me.Porttab1.Location = New System.Drawing.Point(500, 110)
        Me.Porttab1.Name = "Porttab1"
        Me.Porttab1.Size = New System.Drawing.Size(92, 20)
        Me.Porttab1.TabIndex = 122
        Me.IPaddresstab1.Location = New System.Drawing.Point(189, 110)
        Me.IPaddresstab1.Name = "IPaddresstab1"
        Me.IPaddresstab1.Size = New System.Drawing.Size(149, 20)
        Me.IPaddresstab1.TabIndex = 119
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label44.Location = New System.Drawing.Point(45, 112)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(13, 13)
        Me.Label44.TabIndex = 120
        Me.Label44.Text = "1"
        Me.Porttab7.Location = New System.Drawing.Point(500, 350)
        Me.Porttab7.Name = "Porttab7"
        Me.Porttab7.Size = New System.Drawing.Size(92, 20)
        Me.Porttab7.TabIndex = 118
        Me.IPaddresstab7.Location = New System.Drawing.Point(189, 350)
        Me.IPaddresstab7.Name = "IPaddresstab7"
        Me.IPaddresstab7.Size = New System.Drawing.Size(149, 20)
        Me.IPaddresstab7.TabIndex = 115
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label60.Location = New System.Drawing.Point(45, 352)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(13, 13)
        Me.Label60.TabIndex = 116
        Me.Label60.Text = "7"
        Me.Porttab6.Location = New System.Drawing.Point(500, 310)
        Me.Porttab6.Name = "Porttab6"
        Me.Porttab6.Size = New System.Drawing.Size(92, 20)
        Me.Porttab6.TabIndex = 114
        Me.IPaddresstab6.Location = New System.Drawing.Point(189, 310)
        Me.IPaddresstab6.Name = "IPaddresstab6"
        Me.IPaddresstab6.Size = New System.Drawing.Size(149, 20)
        Me.IPaddresstab6.TabIndex = 111
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label58.Location = New System.Drawing.Point(45, 312)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(13, 13)
        Me.Label58.TabIndex = 112
        Me.Label58.Text = "6"
        Me.Porttab5.Location = New System.Drawing.Point(500, 270)
        Me.Porttab5.Name = "Porttab5"
        Me.Porttab5.Size = New System.Drawing.Size(92, 20)
        Me.Porttab5.TabIndex = 110
        Me.IPaddresstab5.Location = New System.Drawing.Point(189, 270)
        Me.IPaddresstab5.Name = "IPaddresstab5"
        Me.IPaddresstab5.Size = New System.Drawing.Size(149, 20)
        Me.IPaddresstab5.TabIndex = 107
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label56.Location = New System.Drawing.Point(45, 272)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(13, 13)
        Me.Label56.TabIndex = 108
        Me.Label56.Text = "5"
        Me.Porttab4.Location = New System.Drawing.Point(500, 230)
    End Sub

End Class
