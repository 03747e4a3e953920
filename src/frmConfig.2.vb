Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim RadListDataItem1 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem2 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem3 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem4 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem5 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem6 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem7 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem8 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem9 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem10 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem11 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem12 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem13 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem14 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem15 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem16 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem17 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem18 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem19 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem20 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem21 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem22 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem23 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem24 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem25 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem26 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem27 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Me.Lbl_fmt_data.Text = "Scheduler Date Format"
        Me.Display_group.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Display_group.Controls.Add(Me.Panel1)
        Me.Display_group.Controls.Add(Me.BarContrasto)
        Me.Display_group.Controls.Add(Me.BarLuminosita)
        Me.Display_group.Controls.Add(Me.Label9)
        Me.Display_group.Controls.Add(Me.Label8)
        Me.Display_group.Controls.Add(Me.Label7)
        Me.Display_group.Controls.Add(Me.Display_btn)
        Me.Display_group.HeaderText = "Display"
        Me.Display_group.Location = New System.Drawing.Point(337, 171)
        Me.Display_group.Name = "Display_group"
        Me.Display_group.Size = New System.Drawing.Size(275, 148)
        Me.Display_group.TabIndex = 3
        Me.Display_group.Text = "Display"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.NEG_btn)
        Me.Panel1.Controls.Add(Me.POS_btn)
        Me.Panel1.Location = New System.Drawing.Point(101, 26)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(116, 27)
        Me.Panel1.TabIndex = 13
        '
        'NEG_btn
        '
        Me.NEG_btn.Location = New System.Drawing.Point(61, 6)
        Me.NEG_btn.Name = "NEG_btn"
        Me.NEG_btn.RootElement.StretchHorizontally = True
        Me.NEG_btn.RootElement.StretchVertically = True
        Me.NEG_btn.Size = New System.Drawing.Size(42, 18)
        Me.NEG_btn.TabIndex = 1
        Me.NEG_btn.Text = "NEG"
        '
        'POS_btn
        '
        Me.POS_btn.Location = New System.Drawing.Point(3, 6)
        Me.POS_btn.Name = "POS_btn"
        Me.POS_btn.RootElement.StretchHorizontally = True
        Me.POS_btn.RootElement.StretchVertically = True
        Me.POS_btn.Size = New System.Drawing.Size(41, 18)
        Me.POS_btn.TabIndex = 0
        Me.POS_btn.Text = "POS"
        '
        'BarContrasto
        '
        Me.BarContrasto.LargeChange = 1
        Me.BarContrasto.Location = New System.Drawing.Point(112, 88)
        Me.BarContrasto.Maximum = 15
        Me.BarContrasto.MinThumbLength = 1
        Me.BarContrasto.Name = "BarContrasto"
        Me.BarContrasto.Size = New System.Drawing.Size(80, 17)
        Me.BarContrasto.TabIndex = 12
        Me.BarContrasto.Text = "RadHScrollBar2"
        '
        'BarLuminosita
        '
        Me.BarLuminosita.LargeChange = 1
        Me.BarLuminosita.Location = New System.Drawing.Point(112, 59)
        Me.BarLuminosita.Maximum = 15
        Me.BarLuminosita.MinThumbLength = 1
        Me.BarLuminosita.Name = "BarLuminosita"
        Me.BarLuminosita.Size = New System.Drawing.Size(80, 17)
        Me.BarLuminosita.TabIndex = 11
        Me.BarLuminosita.Text = "RadHScrollBar1"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(22, 88)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(58, 13)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Contrasto"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(22, 63)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(63, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Luminosità"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(22, 33)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Modo"
        '
        'Display_btn
        '
        Me.Display_btn.Image = My.Resources.Resources.pencil
        Me.Display_btn.Location = New System.Drawing.Point(224, 103)
        Me.Display_btn.Name = "Display_btn"
        Me.Display_btn.Size = New System.Drawing.Size(20, 24)
        Me.Display_btn.TabIndex = 7
        '
        'RTCC_group
        '
        Me.RTCC_group.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RTCC_group.Controls.Add(Me.RadButton2)
        Me.RTCC_group.Controls.Add(Me.RadButton3)
        Me.RTCC_group.Controls.Add(Me.Ora)
        Me.RTCC_group.Controls.Add(Me.Data)
        Me.RTCC_group.Controls.Add(Me.RTCC_btn)
        Me.RTCC_group.HeaderText = "RTCC"
        Me.RTCC_group.Location = New System.Drawing.Point(337, 14)
        Me.RTCC_group.Name = "RTCC_group"
        Me.RTCC_group.Size = New System.Drawing.Size(275, 135)
        Me.RTCC_group.TabIndex = 2
        Me.RTCC_group.Text = "RTCC"
        '
        'RadButton2
        '
        Me.RadButton2.Location = New System.Drawing.Point(121, 95)
        Me.RadButton2.Name = "RadButton2"
        Me.RadButton2.Size = New System.Drawing.Size(60, 24)
        Me.RadButton2.TabIndex = 13
        Me.RadButton2.Tag = "1"
        Me.RadButton2.Text = "Sync UTC"
        '
        'RadButton3
        '
        Me.RadButton3.Location = New System.Drawing.Point(53, 95)
        Me.RadButton3.Name = "RadButton3"
        Me.RadButton3.Size = New System.Drawing.Size(60, 24)
        Me.RadButton3.TabIndex = 12
        Me.RadButton3.Tag = "0"
        Me.RadButton3.Text = "Sync PC"
        '
        'Ora
        '
        Me.Ora.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.Ora.Location = New System.Drawing.Point(53, 64)
        Me.Ora.Name = "Ora"
        Me.Ora.ShowUpDown = True
        Me.Ora.Size = New System.Drawing.Size(164, 20)
        Me.Ora.TabIndex = 9
        Me.Ora.TabStop = False
        Me.Ora.Text = "11:10:05"
        Me.Ora.Value = New Date(2015, 12, 14, 11, 10, 5, 0)
        '
        'Data
        '
        Me.Data.Location = New System.Drawing.Point(53, 28)
        Me.Data.Name = "Data"
        Me.Data.Size = New System.Drawing.Size(164, 20)
        Me.Data.TabIndex = 8
        Me.Data.TabStop = False
        Me.Data.Text = "lunedì 14 dicembre 2015"
        Me.Data.Value = New Date(2015, 12, 14, 11, 10, 5, 528)
        '
        'RTCC_btn
        '
        Me.RTCC_btn.Image = My.Resources.Resources.pencil
        Me.RTCC_btn.Location = New System.Drawing.Point(224, 95)
        Me.RTCC_btn.Name = "RTCC_btn"
        Me.RTCC_btn.Size = New System.Drawing.Size(20, 24)
        Me.RTCC_btn.TabIndex = 7
        '
        'Events_group
        '
        Me.Events_group.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Events_group.Controls.Add(Me.Alarm1_check)
        Me.Events_group.Controls.Add(Me.Alarm_check)
        Me.Events_group.Controls.Add(Me.Watchdog_group)
        Me.Events_group.Controls.Add(Me.PowerUp_check)
        Me.Events_group.Controls.Add(Me.WatchDog_check)
        Me.Events_group.HeaderText = "Events"
        Me.Events_group.Location = New System.Drawing.Point(31, 163)
        Me.Events_group.Name = "Events_group"
        Me.Events_group.Size = New System.Drawing.Size(275, 156)
        Me.Events_group.TabIndex = 1
        Me.Events_group.Text = "Events"
        '
        'Alarm1_check
        '
        Me.Alarm1_check.AutoSize = True
        Me.Alarm1_check.Location = New System.Drawing.Point(5, 131)
        Me.Alarm1_check.Name = "Alarm1_check"
        Me.Alarm1_check.Size = New System.Drawing.Size(64, 17)
        Me.Alarm1_check.TabIndex = 12
        Me.Alarm1_check.Tag = "2"
        Me.Alarm1_check.Text = "Alarm B"
        Me.Alarm1_check.UseVisualStyleBackColor = True
        '
        'Alarm_check
        '
        Me.Alarm_check.AutoSize = True
        Me.Alarm_check.Location = New System.Drawing.Point(6, 95)
        Me.Alarm_check.Name = "Alarm_check"
        Me.Alarm_check.Size = New System.Drawing.Size(55, 17)
        Me.Alarm_check.TabIndex = 11
        Me.Alarm_check.Tag = "2"
        Me.Alarm_check.Text = "Alarm"
        Me.Alarm_check.UseVisualStyleBackColor = True
        '
        'Watchdog_group
        '
        Me.Watchdog_group.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Watchdog_group.Controls.Add(Me.EnWatchDog_check)
        Me.Watchdog_group.Controls.Add(Me.Label6)
        Me.Watchdog_group.Controls.Add(Me.Timeout_txt)
        Me.Watchdog_group.Controls.Add(Me.Timeout_btn)
        Me.Watchdog_group.HeaderText = "WatchDog"
        Me.Watchdog_group.Location = New System.Drawing.Point(113, 21)
        Me.Watchdog_group.Name = "Watchdog_group"
        Me.Watchdog_group.Size = New System.Drawing.Size(131, 114)
        Me.Watchdog_group.TabIndex = 10
        Me.Watchdog_group.Text = "WatchDog"
        '
        'EnWatchDog_check
        '
        Me.EnWatchDog_check.AutoSize = True
        Me.EnWatchDog_check.Location = New System.Drawing.Point(15, 29)
        Me.EnWatchDog_check.Name = "EnWatchDog_check"
        Me.EnWatchDog_check.Size = New System.Drawing.Size(39, 17)
        Me.EnWatchDog_check.TabIndex = 9
        Me.EnWatchDog_check.Tag = "0"
        Me.EnWatchDog_check.Text = "En"
        Me.EnWatchDog_check.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Timeout"
        '
        'Timeout_txt
        '
        Me.Timeout_txt.Location = New System.Drawing.Point(15, 74)
        Me.Timeout_txt.Name = "Timeout_txt"
        Me.Timeout_txt.Size = New System.Drawing.Size(70, 20)
        Me.Timeout_txt.TabIndex = 5
        '
        'Timeout_btn
        '
        Me.Timeout_btn.Image = My.Resources.Resources.pencil
        Me.Timeout_btn.Location = New System.Drawing.Point(90, 73)
        Me.Timeout_btn.Name = "Timeout_btn"
        Me.Timeout_btn.Size = New System.Drawing.Size(20, 24)
        Me.Timeout_btn.TabIndex = 7
        '
        'PowerUp_check
        '
        Me.PowerUp_check.AutoSize = True
        Me.PowerUp_check.Location = New System.Drawing.Point(6, 60)
        Me.PowerUp_check.Name = "PowerUp_check"
        Me.PowerUp_check.Size = New System.Drawing.Size(73, 17)
        Me.PowerUp_check.TabIndex = 9
        Me.PowerUp_check.Tag = "2"
        Me.PowerUp_check.Text = "PowerUp"
        Me.PowerUp_check.UseVisualStyleBackColor = True
        '
        'WatchDog_check
        '
        Me.WatchDog_check.AutoSize = True
        Me.WatchDog_check.Location = New System.Drawing.Point(6, 21)
        Me.WatchDog_check.Name = "WatchDog_check"
        Me.WatchDog_check.Size = New System.Drawing.Size(81, 17)
        Me.WatchDog_check.TabIndex = 8
        Me.WatchDog_check.Tag = "1"
        Me.WatchDog_check.Text = "WatchDog"
        Me.WatchDog_check.UseVisualStyleBackColor = True
        '
        'Prog_group
        '
        Me.Prog_group.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Prog_group.Controls.Add(Me.Modulo_btn)
        Me.Prog_group.Controls.Add(Me.Address_btn)
        Me.Prog_group.Controls.Add(Me.Nomemod_txt)
        Me.Prog_group.Controls.Add(Me.IDmod_txt)
        Me.Prog_group.Controls.Add(Me.AddressProg_txt)
        Me.Prog_group.Controls.Add(Me.Label5)
        Me.Prog_group.Controls.Add(Me.Label4)
        Me.Prog_group.Controls.Add(Me.Label3)
        Me.Prog_group.HeaderText = "Prog"
        Me.Prog_group.Location = New System.Drawing.Point(31, 14)
        Me.Prog_group.Name = "Prog_group"
        Me.Prog_group.Size = New System.Drawing.Size(275, 105)
        Me.Prog_group.TabIndex = 0
        Me.Prog_group.Text = "Prog"
        '
        'Modulo_btn
        '
        Me.Modulo_btn.Image = My.Resources.Resources.pencil
        Me.Modulo_btn.Location = New System.Drawing.Point(239, 50)
        Me.Modulo_btn.Name = "Modulo_btn"
        Me.Modulo_btn.Size = New System.Drawing.Size(20, 24)
        Me.Modulo_btn.TabIndex = 7
        '
        'Address_btn
        '
        Me.Address_btn.Image = My.Resources.Resources.pencil
        Me.Address_btn.Location = New System.Drawing.Point(67, 50)
        Me.Address_btn.Name = "Address_btn"
        Me.Address_btn.Size = New System.Drawing.Size(20, 24)
        Me.Address_btn.TabIndex = 6
        '
        'Nomemod_txt
        '
        Me.Nomemod_txt.Location = New System.Drawing.Point(166, 51)
        Me.Nomemod_txt.Name = "Nomemod_txt"
        Me.Nomemod_txt.Size = New System.Drawing.Size(70, 20)
        Me.Nomemod_txt.TabIndex = 5
        '
        'IDmod_txt
        '
        Me.IDmod_txt.Location = New System.Drawing.Point(91, 51)
        Me.IDmod_txt.Name = "IDmod_txt"
        Me.IDmod_txt.Size = New System.Drawing.Size(70, 20)
        Me.IDmod_txt.TabIndex = 4
        '
        'AddressProg_txt
        '
        Me.AddressProg_txt.Location = New System.Drawing.Point(16, 51)
        Me.AddressProg_txt.Name = "AddressProg_txt"
        Me.AddressProg_txt.Size = New System.Drawing.Size(48, 20)
        Me.AddressProg_txt.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(163, 35)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Nome Modulo"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(88, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "ID Modulo"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Address"
        '
        'Ethernet_page
        '
        Me.Ethernet_page.Controls.Add(Me.Ethernet_group)
        Me.Ethernet_page.ItemSize = New System.Drawing.SizeF(58.0!, 28.0!)
        Me.Ethernet_page.Location = New System.Drawing.Point(10, 37)
        Me.Ethernet_page.Name = "Ethernet_page"
        Me.Ethernet_page.Size = New System.Drawing.Size(856, 460)
        Me.Ethernet_page.Text = "Ethernet"
        '
        'Ethernet_group
        '
        Me.Ethernet_group.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Ethernet_group.Controls.Add(Me.Label10)
        Me.Ethernet_group.Controls.Add(Me.Label11)
        Me.Ethernet_group.Controls.Add(Me.Label31)
        Me.Ethernet_group.Controls.Add(Me.Gateway_txt4)
        Me.Ethernet_group.Controls.Add(Me.Gateway_txt3)
        Me.Ethernet_group.Controls.Add(Me.Gateway_txt2)
        Me.Ethernet_group.Controls.Add(Me.Gateway_txt1)
        Me.Ethernet_group.Controls.Add(Me.Label32)
        Me.Ethernet_group.Controls.Add(Me.Label30)
        Me.Ethernet_group.Controls.Add(Me.Label29)
        Me.Ethernet_group.Controls.Add(Me.Label28)
        Me.Ethernet_group.Controls.Add(Me.Label27)
        Me.Ethernet_group.Controls.Add(Me.Label26)
        Me.Ethernet_group.Controls.Add(Me.Label25)
        Me.Ethernet_group.Controls.Add(Me.Label24)
        Me.Ethernet_group.Controls.Add(Me.Label23)
        Me.Ethernet_group.Controls.Add(Me.Label22)
        Me.Ethernet_group.Controls.Add(Me.Label21)
        Me.Ethernet_group.Controls.Add(Me.Label20)
        Me.Ethernet_group.Controls.Add(Me.Label19)
        Me.Ethernet_group.Controls.Add(Me.DHCP_check)
        Me.Ethernet_group.Controls.Add(Me.NetBiosName_txt)
        Me.Ethernet_group.Controls.Add(Me.SocketTimeout_txt)
        Me.Ethernet_group.Controls.Add(Me.DNS2_txt4)
        Me.Ethernet_group.Controls.Add(Me.DNS2_txt3)
        Me.Ethernet_group.Controls.Add(Me.RadButton4)
        Me.Ethernet_group.Controls.Add(Me.DNS2_txt2)
        Me.Ethernet_group.Controls.Add(Me.DNS2_txt1)
        Me.Ethernet_group.Controls.Add(Me.DNS1_txt4)
        Me.Ethernet_group.Controls.Add(Me.DNS1_txt3)
        Me.Ethernet_group.Controls.Add(Me.DNS1_txt2)
        Me.Ethernet_group.Controls.Add(Me.DNS1_txt1)
        Me.Ethernet_group.Controls.Add(Me.SubnetMask_txt4)
        Me.Ethernet_group.Controls.Add(Me.SubnetMask_txt3)
        Me.Ethernet_group.Controls.Add(Me.SubnetMask_txt2)
        Me.Ethernet_group.Controls.Add(Me.SubnetMask_txt1)
        Me.Ethernet_group.Controls.Add(Me.IPAddress_txt4)
        Me.Ethernet_group.Controls.Add(Me.IPAddress_txt3)
        Me.Ethernet_group.Controls.Add(Me.IPAddress_txt2)
        Me.Ethernet_group.Controls.Add(Me.Label18)
        Me.Ethernet_group.Controls.Add(Me.Label17)
        Me.Ethernet_group.Controls.Add(Me.Label16)
        Me.Ethernet_group.Controls.Add(Me.Label15)
        Me.Ethernet_group.Controls.Add(Me.Label14)
        Me.Ethernet_group.Controls.Add(Me.Label13)
        Me.Ethernet_group.Controls.Add(Me.IPAddress_txt1)
        Me.Ethernet_group.Controls.Add(Me.Label12)
        Me.Ethernet_group.HeaderText = "Ethernet Port"
        Me.Ethernet_group.Location = New System.Drawing.Point(19, 20)
        Me.Ethernet_group.Name = "Ethernet_group"
        Me.Ethernet_group.Size = New System.Drawing.Size(473, 302)
        Me.Ethernet_group.TabIndex = 1
        Me.Ethernet_group.Text = "Ethernet Port"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(67, 153)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(10, 13)
        Me.Label10.TabIndex = 51
        Me.Label10.Text = "."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(183, 153)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(10, 13)
        Me.Label11.TabIndex = 50
        Me.Label11.Text = "."
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(125, 153)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(10, 13)
        Me.Label31.TabIndex = 49
        Me.Label31.Text = "."
        '
        'Gateway_txt4
        '
        Me.Gateway_txt4.Location = New System.Drawing.Point(193, 146)
        Me.Gateway_txt4.MaxLength = 3
        Me.Gateway_txt4.Name = "Gateway_txt4"
        Me.Gateway_txt4.Size = New System.Drawing.Size(48, 20)
        Me.Gateway_txt4.TabIndex = 48
        Me.Gateway_txt4.Tag = "eth0"
        '
        'Gateway_txt3
        '
        Me.Gateway_txt3.Location = New System.Drawing.Point(135, 146)
        Me.Gateway_txt3.MaxLength = 3
        Me.Gateway_txt3.Name = "Gateway_txt3"
        Me.Gateway_txt3.Size = New System.Drawing.Size(48, 20)
        Me.Gateway_txt3.TabIndex = 47
        Me.Gateway_txt3.Tag = "eth0"
        '
        'Gateway_txt2
        '
        Me.Gateway_txt2.Location = New System.Drawing.Point(77, 146)
        Me.Gateway_txt2.MaxLength = 3
        Me.Gateway_txt2.Name = "Gateway_txt2"
        Me.Gateway_txt2.Size = New System.Drawing.Size(48, 20)
        Me.Gateway_txt2.TabIndex = 46
        Me.Gateway_txt2.Tag = "eth0"
        '
        'Gateway_txt1
        '
        Me.Gateway_txt1.Location = New System.Drawing.Point(18, 146)
        Me.Gateway_txt1.MaxLength = 3
        Me.Gateway_txt1.Name = "Gateway_txt1"
        Me.Gateway_txt1.Size = New System.Drawing.Size(48, 20)
        Me.Gateway_txt1.TabIndex = 45
        Me.Gateway_txt1.Tag = "eth0"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(14, 130)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(51, 13)
        Me.Label32.TabIndex = 44
        Me.Label32.Text = "Gateway"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(67, 238)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(10, 13)
        Me.Label30.TabIndex = 43
        Me.Label30.Text = "."
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(67, 196)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(10, 13)
        Me.Label29.TabIndex = 42
        Me.Label29.Text = "."
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(67, 58)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(10, 13)
        Me.Label28.TabIndex = 41
        Me.Label28.Text = "."
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(183, 58)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(10, 13)
        Me.Label27.TabIndex = 40
        Me.Label27.Text = "."
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(183, 108)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(10, 13)
        Me.Label26.TabIndex = 39
        Me.Label26.Text = "."
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(183, 196)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(10, 13)
        Me.Label25.TabIndex = 38
        Me.Label25.Text = "."
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(183, 238)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(10, 13)
        Me.Label24.TabIndex = 37
        Me.Label24.Text = "."
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(125, 238)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(10, 13)
        Me.Label23.TabIndex = 36
        Me.Label23.Text = "."
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(125, 196)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(10, 13)
        Me.Label22.TabIndex = 35
        Me.Label22.Text = "."
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(125, 108)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(10, 13)
        Me.Label21.TabIndex = 34
        Me.Label21.Text = "."
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(67, 109)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(10, 13)
        Me.Label20.TabIndex = 33
        Me.Label20.Text = "."
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(125, 58)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(10, 13)
        Me.Label19.TabIndex = 32
        Me.Label19.Text = "."
        '
        'DHCP_check
        '
        Me.DHCP_check.AutoSize = True
        Me.DHCP_check.Location = New System.Drawing.Point(279, 148)
        Me.DHCP_check.Name = "DHCP_check"
        Me.DHCP_check.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DHCP_check.Size = New System.Drawing.Size(93, 17)
        Me.DHCP_check.TabIndex = 31
        Me.DHCP_check.Text = "DHCP enable"
        Me.DHCP_check.UseVisualStyleBackColor = True
        '
        'NetBiosName_txt
        '
        Me.NetBiosName_txt.Location = New System.Drawing.Point(279, 51)
        Me.NetBiosName_txt.Name = "NetBiosName_txt"
        Me.NetBiosName_txt.Size = New System.Drawing.Size(176, 20)
        Me.NetBiosName_txt.TabIndex = 8
        '
        'SocketTimeout_txt
        '
        Me.SocketTimeout_txt.Location = New System.Drawing.Point(367, 98)
        Me.SocketTimeout_txt.Name = "SocketTimeout_txt"
        Me.SocketTimeout_txt.Size = New System.Drawing.Size(38, 20)
        Me.SocketTimeout_txt.TabIndex = 4
        '
        'DNS2_txt4
        '
        Me.DNS2_txt4.Location = New System.Drawing.Point(193, 231)
        Me.DNS2_txt4.MaxLength = 3
        Me.DNS2_txt4.Name = "DNS2_txt4"
        Me.DNS2_txt4.Size = New System.Drawing.Size(48, 20)
        Me.DNS2_txt4.TabIndex = 29
        Me.DNS2_txt4.Tag = "eth0"
        '
        'DNS2_txt3
        '
        Me.DNS2_txt3.Location = New System.Drawing.Point(135, 231)
        Me.DNS2_txt3.MaxLength = 3
        Me.DNS2_txt3.Name = "DNS2_txt3"
        Me.DNS2_txt3.Size = New System.Drawing.Size(48, 20)
        Me.DNS2_txt3.TabIndex = 28
        Me.DNS2_txt3.Tag = "eth0"
        '
        'RadButton4
        '
        Me.RadButton4.Image = My.Resources.Resources.pencil
        Me.RadButton4.Location = New System.Drawing.Point(403, 230)
        Me.RadButton4.Name = "RadButton4"
        Me.RadButton4.Size = New System.Drawing.Size(20, 24)
        Me.RadButton4.TabIndex = 6
        '
        'DNS2_txt2
        '
        Me.DNS2_txt2.Location = New System.Drawing.Point(77, 231)
        Me.DNS2_txt2.MaxLength = 3
        Me.DNS2_txt2.Name = "DNS2_txt2"
        Me.DNS2_txt2.Size = New System.Drawing.Size(48, 20)
        Me.DNS2_txt2.TabIndex = 27
        Me.DNS2_txt2.Tag = "eth0"
        '
        'DNS2_txt1
        '
        Me.DNS2_txt1.Location = New System.Drawing.Point(18, 231)
        Me.DNS2_txt1.MaxLength = 3
        Me.DNS2_txt1.Name = "DNS2_txt1"
        Me.DNS2_txt1.Size = New System.Drawing.Size(48, 20)
        Me.DNS2_txt1.TabIndex = 26
        Me.DNS2_txt1.Tag = "eth0"
        '
        'DNS1_txt4
        '
        Me.DNS1_txt4.Location = New System.Drawing.Point(193, 189)
        Me.DNS1_txt4.MaxLength = 3
        Me.DNS1_txt4.Name = "DNS1_txt4"
        Me.DNS1_txt4.Size = New System.Drawing.Size(48, 20)
        Me.DNS1_txt4.TabIndex = 25
        Me.DNS1_txt4.Tag = "eth0"
        '
        'DNS1_txt3
        '
        Me.DNS1_txt3.Location = New System.Drawing.Point(135, 189)
        Me.DNS1_txt3.MaxLength = 3
        Me.DNS1_txt3.Name = "DNS1_txt3"
        Me.DNS1_txt3.Size = New System.Drawing.Size(48, 20)
        Me.DNS1_txt3.TabIndex = 24
        Me.DNS1_txt3.Tag = "eth0"
        '
        'DNS1_txt2
        '
        Me.DNS1_txt2.Location = New System.Drawing.Point(77, 189)
        Me.DNS1_txt2.MaxLength = 3
        Me.DNS1_txt2.Name = "DNS1_txt2"
        Me.DNS1_txt2.Size = New System.Drawing.Size(48, 20)
        Me.DNS1_txt2.TabIndex = 23
        Me.DNS1_txt2.Tag = "eth0"
        '
        'DNS1_txt1
        '
        Me.DNS1_txt1.Location = New System.Drawing.Point(18, 189)
        Me.DNS1_txt1.MaxLength = 3
        Me.DNS1_txt1.Name = "DNS1_txt1"
        Me.DNS1_txt1.Size = New System.Drawing.Size(48, 20)
        Me.DNS1_txt1.TabIndex = 22
        Me.DNS1_txt1.Tag = "eth0"
        '
        'SubnetMask_txt4
        '
        Me.SubnetMask_txt4.Location = New System.Drawing.Point(193, 101)
        Me.SubnetMask_txt4.MaxLength = 3
        Me.SubnetMask_txt4.Name = "SubnetMask_txt4"
        Me.SubnetMask_txt4.Size = New System.Drawing.Size(48, 20)
        Me.SubnetMask_txt4.TabIndex = 21
        Me.SubnetMask_txt4.Tag = "eth0"
        '
        'SubnetMask_txt3
        '
        Me.SubnetMask_txt3.Location = New System.Drawing.Point(135, 101)
        Me.SubnetMask_txt3.MaxLength = 3
        Me.SubnetMask_txt3.Name = "SubnetMask_txt3"
        Me.SubnetMask_txt3.Size = New System.Drawing.Size(48, 20)
        Me.SubnetMask_txt3.TabIndex = 20
        Me.SubnetMask_txt3.Tag = "eth0"
        '
        'SubnetMask_txt2
        '
        Me.SubnetMask_txt2.Location = New System.Drawing.Point(77, 101)
        Me.SubnetMask_txt2.MaxLength = 3
        Me.SubnetMask_txt2.Name = "SubnetMask_txt2"
        Me.SubnetMask_txt2.Size = New System.Drawing.Size(48, 20)
        Me.SubnetMask_txt2.TabIndex = 19
        Me.SubnetMask_txt2.Tag = "eth0"
        '
        'SubnetMask_txt1
        '
        Me.SubnetMask_txt1.Location = New System.Drawing.Point(18, 101)
        Me.SubnetMask_txt1.MaxLength = 3
        Me.SubnetMask_txt1.Name = "SubnetMask_txt1"
        Me.SubnetMask_txt1.Size = New System.Drawing.Size(48, 20)
        Me.SubnetMask_txt1.TabIndex = 18
        Me.SubnetMask_txt1.Tag = "eth0"
        '
        'IPAddress_txt4
        '
        Me.IPAddress_txt4.Location = New System.Drawing.Point(193, 51)
        Me.IPAddress_txt4.MaxLength = 3
        Me.IPAddress_txt4.Name = "IPAddress_txt4"
        Me.IPAddress_txt4.Size = New System.Drawing.Size(48, 20)
        Me.IPAddress_txt4.TabIndex = 17
        Me.IPAddress_txt4.Tag = "eth0"
        '
        'IPAddress_txt3
        '
        Me.IPAddress_txt3.Location = New System.Drawing.Point(135, 51)
        Me.IPAddress_txt3.MaxLength = 3
        Me.IPAddress_txt3.Name = "IPAddress_txt3"
        Me.IPAddress_txt3.Size = New System.Drawing.Size(48, 20)
        Me.IPAddress_txt3.TabIndex = 16
        Me.IPAddress_txt3.Tag = "eth0"
        '
        'IPAddress_txt2
        '
        Me.IPAddress_txt2.Location = New System.Drawing.Point(77, 51)
        Me.IPAddress_txt2.MaxLength = 3
        Me.IPAddress_txt2.Name = "IPAddress_txt2"
        Me.IPAddress_txt2.Size = New System.Drawing.Size(48, 20)
        Me.IPAddress_txt2.TabIndex = 15
        Me.IPAddress_txt2.Tag = "eth0"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(276, 104)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(86, 13)
        Me.Label18.TabIndex = 13
        Me.Label18.Text = "Socket Timeout"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(14, 85)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(74, 13)
        Me.Label17.TabIndex = 12
        Me.Label17.Text = "Subnet Mask"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(14, 173)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(38, 13)
        Me.Label16.TabIndex = 11
        Me.Label16.Text = "DSN 1"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(14, 215)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(38, 13)
        Me.Label15.TabIndex = 10
        Me.Label15.Text = "DNS 2"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(276, 35)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(78, 13)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "NetBios Name"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(408, 104)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(26, 13)
        Me.Label13.TabIndex = 8
        Me.Label13.Text = "min"
        '
        'IPAddress_txt1
        '
        Me.IPAddress_txt1.Location = New System.Drawing.Point(18, 51)
        Me.IPAddress_txt1.MaxLength = 3
        Me.IPAddress_txt1.Name = "IPAddress_txt1"
        Me.IPAddress_txt1.Size = New System.Drawing.Size(48, 20)
        Me.IPAddress_txt1.TabIndex = 3
        Me.IPAddress_txt1.Tag = "eth0"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(14, 35)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "IP Address"
        '
        'Comm_page
        '
        Me.Comm_page.Controls.Add(Me.Port1_group)
        Me.Comm_page.Controls.Add(Me.Port0_group)
        Me.Comm_page.ItemSize = New System.Drawing.SizeF(49.0!, 28.0!)
        Me.Comm_page.Location = New System.Drawing.Point(10, 37)
        Me.Comm_page.Name = "Comm_page"
        Me.Comm_page.Size = New System.Drawing.Size(856, 460)
        Me.Comm_page.Text = "Comm"
        '
        'Port1_group
        '
        Me.Port1_group.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Port1_group.Controls.Add(Me.btn_scan)
        Me.Port1_group.Controls.Add(Me.Timeout1_txt)
        Me.Port1_group.Controls.Add(Me.Label37)
        Me.Port1_group.Controls.Add(Me.Label38)
        Me.Port1_group.Controls.Add(Me.Label39)
        Me.Port1_group.Controls.Add(Me.Label40)
        Me.Port1_group.Controls.Add(Me.Stopbit1_combo)
        Me.Port1_group.Controls.Add(Me.Par1_combo)
        Me.Port1_group.Controls.Add(Me.BaudRate1_combo)
        Me.Port1_group.Controls.Add(Me.Port1_btn)
        Me.Port1_group.HeaderText = "Port 1 (RS 485 Master)"
        Me.Port1_group.Location = New System.Drawing.Point(348, 58)
        Me.Port1_group.Name = "Port1_group"
        Me.Port1_group.Size = New System.Drawing.Size(284, 229)
        Me.Port1_group.TabIndex = 14
        Me.Port1_group.Text = "Port 1 (RS 485 Master)"
        '
        'btn_scan
        '
        Me.btn_scan.Location = New System.Drawing.Point(190, 200)
        Me.btn_scan.Name = "btn_scan"
        Me.btn_scan.Size = New System.Drawing.Size(60, 24)
        Me.btn_scan.TabIndex = 35
        Me.btn_scan.Text = "Scan"
        '
        'Timeout1_txt
        '
        Me.Timeout1_txt.Location = New System.Drawing.Point(176, 55)
        Me.Timeout1_txt.Name = "Timeout1_txt"
        Me.Timeout1_txt.Size = New System.Drawing.Size(74, 20)
        Me.Timeout1_txt.TabIndex = 34
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(173, 35)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(72, 13)
        Me.Label37.TabIndex = 33
        Me.Label37.Text = "Timeout (ms)"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(29, 130)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(48, 13)
        Me.Label38.TabIndex = 32
        Me.Label38.Text = "Stop bit"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(29, 81)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(23, 13)
        Me.Label39.TabIndex = 31
        Me.Label39.Text = "Par"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(29, 35)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(59, 13)
        Me.Label40.TabIndex = 30
        Me.Label40.Text = "Baud Rate"
        '
        'Stopbit1_combo
        '
        Me.Stopbit1_combo.AllowShowFocusCues = False
        RadListDataItem1.Tag = "0"
        RadListDataItem1.Text = "1"
        RadListDataItem1.TextWrap = True
        RadListDataItem2.Tag = "8"
        RadListDataItem2.Text = "2"
        RadListDataItem2.TextWrap = True
        Me.Stopbit1_combo.Items.Add(RadListDataItem1)
        Me.Stopbit1_combo.Items.Add(RadListDataItem2)
        Me.Stopbit1_combo.Location = New System.Drawing.Point(32, 151)
        Me.Stopbit1_combo.Name = "Stopbit1_combo"
        Me.Stopbit1_combo.Size = New System.Drawing.Size(125, 20)
        Me.Stopbit1_combo.TabIndex = 29
        '
        'Par1_combo
        '
        Me.Par1_combo.AllowShowFocusCues = False
        RadListDataItem3.Tag = "0"
        RadListDataItem3.Text = "None"
        RadListDataItem3.TextWrap = True
        RadListDataItem4.Tag = "32"
        RadListDataItem4.Text = "Even"
        RadListDataItem4.TextWrap = True
        RadListDataItem5.Tag = "64"
        RadListDataItem5.Text = "Odd"
        RadListDataItem5.TextWrap = True
        Me.Par1_combo.Items.Add(RadListDataItem3)
        Me.Par1_combo.Items.Add(RadListDataItem4)
        Me.Par1_combo.Items.Add(RadListDataItem5)
        Me.Par1_combo.Location = New System.Drawing.Point(32, 103)
        Me.Par1_combo.Name = "Par1_combo"
        Me.Par1_combo.Size = New System.Drawing.Size(125, 20)
        Me.Par1_combo.TabIndex = 28
        '
        'BaudRate1_combo
        '
        Me.BaudRate1_combo.AllowShowFocusCues = False
        RadListDataItem6.Tag = "0"
        RadListDataItem6.Text = "1200"
        RadListDataItem6.TextWrap = True
        RadListDataItem7.Tag = "1"
        RadListDataItem7.Text = "2400"
        RadListDataItem7.TextWrap = True
        RadListDataItem8.Tag = "2"
        RadListDataItem8.Text = "4800"
        RadListDataItem8.TextWrap = True
        RadListDataItem9.Tag = "3"
        RadListDataItem9.Text = "9600"
        RadListDataItem9.TextWrap = True
        RadListDataItem10.Tag = "4"
        RadListDataItem10.Text = "19200"
        RadListDataItem10.TextWrap = True
        RadListDataItem11.Tag = "5"
        RadListDataItem11.Text = "38400"
        RadListDataItem11.TextWrap = True
        RadListDataItem12.Tag = "6"
        RadListDataItem12.Text = "57600"
        RadListDataItem12.TextWrap = True
        RadListDataItem13.Tag = "7"
        RadListDataItem13.Text = "115200"
        RadListDataItem13.TextWrap = True
        Me.BaudRate1_combo.Items.Add(RadListDataItem6)
        Me.BaudRate1_combo.Items.Add(RadListDataItem7)
        Me.BaudRate1_combo.Items.Add(RadListDataItem8)
        Me.BaudRate1_combo.Items.Add(RadListDataItem9)
        Me.BaudRate1_combo.Items.Add(RadListDataItem10)
        Me.BaudRate1_combo.Items.Add(RadListDataItem11)
        Me.BaudRate1_combo.Items.Add(RadListDataItem12)
        Me.BaudRate1_combo.Items.Add(RadListDataItem13)
        Me.BaudRate1_combo.Location = New System.Drawing.Point(32, 55)
        Me.BaudRate1_combo.Name = "BaudRate1_combo"
        Me.BaudRate1_combo.Size = New System.Drawing.Size(125, 20)
        Me.BaudRate1_combo.TabIndex = 27
        '
        'Port1_btn
        '
        Me.Port1_btn.Image = My.Resources.Resources.pencil
        Me.Port1_btn.Location = New System.Drawing.Point(230, 151)
        Me.Port1_btn.Name = "Port1_btn"
        Me.Port1_btn.Size = New System.Drawing.Size(20, 24)
        Me.Port1_btn.TabIndex = 26
        '
        'Port0_group
        '
        Me.Port0_group.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Port0_group.Controls.Add(Me.Delay0_txt)
        Me.Port0_group.Controls.Add(Me.Label36)
        Me.Port0_group.Controls.Add(Me.Label35)
        Me.Port0_group.Controls.Add(Me.Label34)
        Me.Port0_group.Controls.Add(Me.Label33)
        Me.Port0_group.Controls.Add(Me.Stopbit0_combo)
        Me.Port0_group.Controls.Add(Me.Par0_combo)
        Me.Port0_group.Controls.Add(Me.BaudRate0_combo)
        Me.Port0_group.Controls.Add(Me.Port0_btn)
        Me.Port0_group.HeaderText = "Port 0 (RS 485 Slave)"
        Me.Port0_group.Location = New System.Drawing.Point(31, 58)
        Me.Port0_group.Name = "Port0_group"
        Me.Port0_group.Size = New System.Drawing.Size(275, 229)
        Me.Port0_group.TabIndex = 3
        Me.Port0_group.Text = "Port 0 (RS 485 Slave)"
        '
        'Delay0_txt
        '
        Me.Delay0_txt.Location = New System.Drawing.Point(170, 55)
        Me.Delay0_txt.Name = "Delay0_txt"
        Me.Delay0_txt.Size = New System.Drawing.Size(74, 20)
        Me.Delay0_txt.TabIndex = 25
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(167, 35)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(58, 13)
        Me.Label36.TabIndex = 24
        Me.Label36.Text = "Delay (ms)"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(19, 130)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(48, 13)
        Me.Label35.TabIndex = 23
        Me.Label35.Text = "Stop bit"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(19, 81)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(23, 13)
        Me.Label34.TabIndex = 22
        Me.Label34.Text = "Par"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(19, 35)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(59, 13)
        Me.Label33.TabIndex = 21
        Me.Label33.Text = "Baud Rate"
        '
        'Stopbit0_combo
        '
        Me.Stopbit0_combo.AllowShowFocusCues = False
        RadListDataItem14.Tag = "0"
        RadListDataItem14.Text = "1"
        RadListDataItem14.TextWrap = True
        RadListDataItem15.Tag = "8"
        RadListDataItem15.Text = "2"
        RadListDataItem15.TextWrap = True
        Me.Stopbit0_combo.Items.Add(RadListDataItem14)
        Me.Stopbit0_combo.Items.Add(RadListDataItem15)
        Me.Stopbit0_combo.Location = New System.Drawing.Point(22, 151)
        Me.Stopbit0_combo.Name = "Stopbit0_combo"
        Me.Stopbit0_combo.Size = New System.Drawing.Size(125, 20)
        Me.Stopbit0_combo.TabIndex = 20
        '
        'Par0_combo
        '
        Me.Par0_combo.AllowShowFocusCues = False
        RadListDataItem16.Tag = "0"
        RadListDataItem16.Text = "None"
        RadListDataItem16.TextWrap = True
        RadListDataItem17.Tag = "32"
        RadListDataItem17.Text = "Even"
        RadListDataItem17.TextWrap = True
        RadListDataItem18.Tag = "64"
        RadListDataItem18.Text = "Odd"
        RadListDataItem18.TextWrap = True
        RadListDataItem19.Tag = "96"
        RadListDataItem19.Text = "None 2 stop bit"
        RadListDataItem19.TextWrap = True
        Me.Par0_combo.Items.Add(RadListDataItem16)
        Me.Par0_combo.Items.Add(RadListDataItem17)
        Me.Par0_combo.Items.Add(RadListDataItem18)
        Me.Par0_combo.Items.Add(RadListDataItem19)
        Me.Par0_combo.Location = New System.Drawing.Point(23, 103)
        Me.Par0_combo.Name = "Par0_combo"
        Me.Par0_combo.Size = New System.Drawing.Size(125, 20)
        Me.Par0_combo.TabIndex = 19
        '
        'BaudRate0_combo
        '
        Me.BaudRate0_combo.AllowShowFocusCues = False
        RadListDataItem20.Tag = "0"
        RadListDataItem20.Text = "1200"
        RadListDataItem20.TextWrap = True
        RadListDataItem21.Tag = "1"
        RadListDataItem21.Text = "2400"
        RadListDataItem21.TextWrap = True
        RadListDataItem22.Tag = "2"
        RadListDataItem22.Text = "4800"
        RadListDataItem22.TextWrap = True
        RadListDataItem23.Tag = "3"
        RadListDataItem23.Text = "9600"
        RadListDataItem23.TextWrap = True
        RadListDataItem24.Tag = "4"
        RadListDataItem24.Text = "19200"
        RadListDataItem24.TextWrap = True
        RadListDataItem25.Tag = "5"
        RadListDataItem25.Text = "38400"
        RadListDataItem25.TextWrap = True
        RadListDataItem26.Tag = "6"
        RadListDataItem26.Text = "57600"
        RadListDataItem26.TextWrap = True
        RadListDataItem27.Tag = "7"
        RadListDataItem27.Text = "115200"
        RadListDataItem27.TextWrap = True
        Me.BaudRate0_combo.Items.Add(RadListDataItem20)
        Me.BaudRate0_combo.Items.Add(RadListDataItem21)
        Me.BaudRate0_combo.Items.Add(RadListDataItem22)
        Me.BaudRate0_combo.Items.Add(RadListDataItem23)
        Me.BaudRate0_combo.Items.Add(RadListDataItem24)
        Me.BaudRate0_combo.Items.Add(RadListDataItem25)
        Me.BaudRate0_combo.Items.Add(RadListDataItem26)
        Me.BaudRate0_combo.Items.Add(RadListDataItem27)
        Me.BaudRate0_combo.Location = New System.Drawing.Point(23, 55)
        Me.BaudRate0_combo.Name = "BaudRate0_combo"
        Me.BaudRate0_combo.Size = New System.Drawing.Size(125, 20)
        Me.BaudRate0_combo.TabIndex = 18
        '
        'Port0_btn
        '
        Me.Port0_btn.Image = My.Resources.Resources.pencil
        Me.Port0_btn.Location = New System.Drawing.Point(224, 151)
        Me.Port0_btn.Name = "Port0_btn"
        Me.Port0_btn.Size = New System.Drawing.Size(20, 24)
        Me.Port0_btn.TabIndex = 7
        '
        'AnalogIn_page
        '
        Me.AnalogIn_page.Controls.Add(Me.AnalogIn_group)
        Me.AnalogIn_page.Controls.Add(Me.Scale_group)
        Me.AnalogIn_page.ItemSize = New System.Drawing.SizeF(64.0!, 28.0!)
        Me.AnalogIn_page.Location = New System.Drawing.Point(10, 37)
        Me.AnalogIn_page.Name = "AnalogIn_page"
        Me.AnalogIn_page.Size = New System.Drawing.Size(856, 460)
        Me.AnalogIn_page.Text = "Analog In"
        '
        'AnalogIn_group
        '
        Me.AnalogIn_group.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.AnalogIn_group.Controls.Add(Me.Scale_btn)
        Me.AnalogIn_group.Controls.Add(Me.Sync_btn)
        Me.AnalogIn_group.Controls.Add(Me.Sync_txt1)
        Me.AnalogIn_group.Controls.Add(Me.Sync_txt2)
        Me.AnalogIn_group.Controls.Add(Me.Sync_txt3)
        Me.AnalogIn_group.Controls.Add(Me.Sync_txt4)
        Me.AnalogIn_group.Controls.Add(Me.Sync_txt5)
        Me.AnalogIn_group.Controls.Add(Me.Sync_txt6)
        Me.AnalogIn_group.Controls.Add(Me.Sync_txt7)
        Me.AnalogIn_group.Controls.Add(Me.Sync_txt0)
        Me.AnalogIn_group.Controls.Add(Me.Br_check1)
        Me.AnalogIn_group.Controls.Add(Me.Br_check2)
        Me.AnalogIn_group.Controls.Add(Me.Br_check4)
        Me.AnalogIn_group.Controls.Add(Me.Br_check3)
        Me.AnalogIn_group.Controls.Add(Me.Br_check5)
        Me.AnalogIn_group.Controls.Add(Me.Br_check6)
        Me.AnalogIn_group.Controls.Add(Me.Br_check7)
        Me.AnalogIn_group.Controls.Add(Me.Br_check0)
        Me.AnalogIn_group.Controls.Add(Me.En_check1)
        Me.AnalogIn_group.Controls.Add(Me.En_check2)
        Me.AnalogIn_group.Controls.Add(Me.En_check4)
        Me.AnalogIn_group.Controls.Add(Me.En_check3)
        Me.AnalogIn_group.Controls.Add(Me.En_check5)
        Me.AnalogIn_group.Controls.Add(Me.En_check6)
        Me.AnalogIn_group.Controls.Add(Me.En_check7)
        Me.AnalogIn_group.Controls.Add(Me.En_check0)
        Me.AnalogIn_group.Controls.Add(Me.En_lbl)
        Me.AnalogIn_group.Controls.Add(Me.Value_txt1)
        Me.AnalogIn_group.Controls.Add(Me.Value_txt2)
        Me.AnalogIn_group.Controls.Add(Me.Value_txt3)
        Me.AnalogIn_group.Controls.Add(Me.Value_txt4)
        Me.AnalogIn_group.Controls.Add(Me.Value_txt5)
        Me.AnalogIn_group.Controls.Add(Me.Value_txt6)
        Me.AnalogIn_group.Controls.Add(Me.Value_txt7)
        Me.AnalogIn_group.Controls.Add(Me.TypeIn_combo7)
        Me.AnalogIn_group.Controls.Add(Me.TypeIn_combo6)
        Me.AnalogIn_group.Controls.Add(Me.TypeIn_combo5)
        Me.AnalogIn_group.Controls.Add(Me.TypeIn_combo4)
        Me.AnalogIn_group.Controls.Add(Me.TypeIn_combo3)
        Me.AnalogIn_group.Controls.Add(Me.TypeIn_combo1)
        Me.AnalogIn_group.Controls.Add(Me.TypeIn_combo2)
        Me.AnalogIn_group.Controls.Add(Me.TypeIn_combo0)
        Me.AnalogIn_group.Controls.Add(Me.In_lbl1)
        Me.AnalogIn_group.Controls.Add(Me.In_lbl6)
        Me.AnalogIn_group.Controls.Add(Me.In_lbl7)
        Me.AnalogIn_group.Controls.Add(Me.In_lbl5)
        Me.AnalogIn_group.Controls.Add(Me.In_lbl4)
        Me.AnalogIn_group.Controls.Add(Me.In_lbl3)
        Me.AnalogIn_group.Controls.Add(Me.In_lbl2)
        Me.AnalogIn_group.Controls.Add(Me.In_lbl0)
    End Sub
End Class
