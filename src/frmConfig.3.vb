' Relabels the configuration form's controls for the current language: SetLanguage gives each
' label, button, group box, check box and page its Text from GetResource using a numeric string
' key. Keys mostly run in on-screen order from "200" upward. The method only sets text, so it can
' be called again at any time to relabel the form, for example after the language changes.
Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that event handlers elsewhere in the class can attach to this text
    ''' box with a Handles clause.
    ''' </summary>
    Public WithEvents Address_txt As TextBox

    ''' <summary>
    ''' Assigns text only and changes no values or layout. Any control that is added to the form but
    ''' not listed here keeps its designer text.
    ''' </summary>
    Public Sub SetLanguage()
        Label1.Text = GetResource("200")
        Label2.Text = GetResource("201")

        update_btn.Text = GetResource("202")
        start_btn.Text = GetResource("203")
        stop_btn.Text = GetResource("204")

        'Page page
        System_page.Text = GetResource("205")
        Ethernet_page.Text = GetResource("206")
        Comm_page.Text = GetResource("207")
        AnalogIn_page.Text = GetResource("208")
        AnalogOut_page.Text = GetResource("209")
        DigitalIn_page.Text = GetResource("210")
        DigitalOut_page.Text = GetResource("211")
        ' The Table IP page uses key "277" rather than "212", because that key was free and keeps
        ' the page keys apart from the "212"–"276" control keys.
        TableIP_page.Text = GetResource("277")
        'config system page
        Prog_group.Text = GetResource("212")
        Label3.Text = GetResource("213")
        Label4.Text = GetResource("214")
        Label5.Text = GetResource("215")
        Events_group.Text = GetResource("216")
        WatchDog_check.Text = GetResource("217")
        PowerUp_check.Text = GetResource("218")
        Watchdog_group.Text = GetResource("219")
        EnWatchDog_check.Text = GetResource("220")
        Label6.Text = GetResource("221")
        RTCC_group.Text = GetResource("222")
        RadButton3.Text = GetResource("223")
        RadButton2.Text = GetResource("224")
        Display_group.Text = GetResource("225")
        Label7.Text = GetResource("226")
        POS_btn.Text = GetResource("227")
        NEG_btn.Text = GetResource("228")
        Label8.Text = GetResource("229")
        Label9.Text = GetResource("230")

        'config ethernet page
        Ethernet_group.Text = GetResource("231")
        Label12.Text = GetResource("232")
        Label17.Text = GetResource("233")
        Label32.Text = GetResource("234")
        Label16.Text = GetResource("235")
        Label15.Text = GetResource("236")
        Label14.Text = GetResource("237")
        Label18.Text = GetResource("238")
        DHCP_check.Text = GetResource("239")
        Port0_group.Text = GetResource("240")
        Port1_group.Text = GetResource("241")
        Label33.Text = GetResource("242")
        Label34.Text = GetResource("243")
        Label35.Text = GetResource("244")
        Label36.Text = GetResource("245")
        Label40.Text = GetResource("246")
        Label39.Text = GetResource("247")
        Label38.Text = GetResource("248")
        Label37.Text = GetResource("249")

        'config remote input page
        Ch_lbl.Text = GetResource("250")
        Type_lbl.Text = GetResource("251")
        En_lbl.Text = GetResource("252")
        Value_lbl.Text = GetResource("253")
        br_lbl.Text = GetResource("254")
        Sync_lbl.Text = GetResource("255")
        Label70.Text = GetResource("256")
        Label67.Text = GetResource("257")
        Label65.Text = GetResource("258")
        Label66.Text = GetResource("259")
        Label48.Text = GetResource("260")
        Sync_btn.Text = GetResource("261")
        Scale_btn.Text = GetResource("262")
        Back_btn.Text = GetResource("263")

        'config remote output page
        Label89.Text = GetResource("264")
        Label87.Text = GetResource("265")
        Label85.Text = GetResource("266")
        SafeValueLabel.Text = GetResource("267")
        ' Key "275" falls outside the "264"–"274" run used by the rest of this page, so take care
        ' not to reuse it when adding keys.
        PowerUpValueLabel.Text = GetResource("275")
        SetAll_btn.Text = GetResource("268")
        DigitalInput_group.Text = GetResource("269")
        ' Reuses key "271" with " B" appended, so both digital output groups share one
        ' translation. If "271" gives "Outputs", this group shows "Outputs B".
        DigitalOutput_group_2.Text = GetResource("271") + " B"
        ClearLatch_btn.Text = GetResource("270")
        DigitalOutput_group.Text = GetResource("271")
        Status_lbl.Text = GetResource("272")
        PwrUp_lbl.Text = GetResource("273")
        Safe_lbl.Text = GetResource("274")

        'Table IP
        NodeRTU_lbl.Text = GetResource("278")
        IPaddress_lbl.Text = GetResource("279")
        AddressD_lbl.Text = GetResource("280")
        Port_lbl.Text = GetResource("281")
        SetIPtable_btn.Text = GetResource("282")

        'Date
        Lbl_fmt_data.Text = GetResource("871")
    End Sub
End Class
