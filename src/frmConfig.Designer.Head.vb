Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The constructor sets Cliente after InitializeComponent, so it is ready before the Load event
    ''' reads it.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' frmConfig_Load fills the model list for this customer only.
        Cliente = "Lanroza"
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are disposed only on an explicit Dispose call, not from the finalizer,
            ' when disposing is False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Running in Finally, the base dispose still happens if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RadPageView1 = New Telerik.WinControls.UI.RadPageView()
        Me.System_page = New Telerik.WinControls.UI.RadPageViewPage()
        Me.Ethernet_page = New Telerik.WinControls.UI.RadPageViewPage()
        Me.Comm_page = New Telerik.WinControls.UI.RadPageViewPage()
        Me.AnalogIn_page = New Telerik.WinControls.UI.RadPageViewPage()
        Me.AnalogOut_page = New Telerik.WinControls.UI.RadPageViewPage()
        Me.DigitalIn_page = New Telerik.WinControls.UI.RadPageViewPage()
        Me.DigitalOut_page = New Telerik.WinControls.UI.RadPageViewPage()
        Me.Type_txt = New Telerik.WinControls.UI.RadDropDownList()
        Me.update_btn = New Telerik.WinControls.UI.RadButton()
        Me.start_btn = New Telerik.WinControls.UI.RadButton()
        Me.stop_btn = New Telerik.WinControls.UI.RadButton()
        Me.Prog_group = New Telerik.WinControls.UI.RadGroupBox()
        Me.Nomemod_txt = New System.Windows.Forms.TextBox()
        Me.IDmod_txt = New System.Windows.Forms.TextBox()
        Me.AddressProg_txt = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Address_btn = New Telerik.WinControls.UI.RadButton()
        Me.Modulo_btn = New Telerik.WinControls.UI.RadButton()
        Me.RTCC_group = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadButton2 = New Telerik.WinControls.UI.RadButton()
        Me.RadButton3 = New Telerik.WinControls.UI.RadButton()
        Me.Ora = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.Data = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RTCC_btn = New Telerik.WinControls.UI.RadButton()
        Me.Events_group = New Telerik.WinControls.UI.RadGroupBox()
        Me.PowerUp_check = New System.Windows.Forms.CheckBox()
        Me.WatchDog_check = New System.Windows.Forms.CheckBox()
        Me.Timeout_btn = New Telerik.WinControls.UI.RadButton()
        Me.Timeout_txt = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Watchdog_group = New Telerik.WinControls.UI.RadGroupBox()
        Me.EnWatchDog_check = New System.Windows.Forms.CheckBox()
        Me.Display_group = New Telerik.WinControls.UI.RadGroupBox()
        Me.BarContrasto = New Telerik.WinControls.UI.RadHScrollBar()
        Me.BarLuminosita = New Telerik.WinControls.UI.RadHScrollBar()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Display_btn = New Telerik.WinControls.UI.RadButton()
        Me.Ethernet_group = New Telerik.WinControls.UI.RadGroupBox()
        Me.NetBiosName_txt = New System.Windows.Forms.TextBox()
        Me.DNS2_txt4 = New System.Windows.Forms.TextBox()
        Me.DNS2_txt3 = New System.Windows.Forms.TextBox()
        Me.DNS2_txt2 = New System.Windows.Forms.TextBox()
        Me.DNS2_txt1 = New System.Windows.Forms.TextBox()
        Me.DNS1_txt4 = New System.Windows.Forms.TextBox()
        Me.DNS1_txt3 = New System.Windows.Forms.TextBox()
        Me.DNS1_txt2 = New System.Windows.Forms.TextBox()
        Me.DNS1_txt1 = New System.Windows.Forms.TextBox()
        Me.SubnetMask_txt4 = New System.Windows.Forms.TextBox()
        Me.SubnetMask_txt3 = New System.Windows.Forms.TextBox()
        Me.SubnetMask_txt2 = New System.Windows.Forms.TextBox()
        Me.SubnetMask_txt1 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.IPAddress_txt1 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.SocketTimeout_txt = New System.Windows.Forms.TextBox()
        Me.RadButton4 = New Telerik.WinControls.UI.RadButton()
        Me.DHCP_check = New System.Windows.Forms.CheckBox()
        Me.IPAddress_txt4 = New System.Windows.Forms.TextBox()
        Me.IPAddress_txt3 = New System.Windows.Forms.TextBox()
        Me.IPAddress_txt2 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Gateway_txt4 = New System.Windows.Forms.TextBox()
        Me.Gateway_txt3 = New System.Windows.Forms.TextBox()
        Me.Gateway_txt2 = New System.Windows.Forms.TextBox()
        Me.Gateway_txt1 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Port1_group = New Telerik.WinControls.UI.RadGroupBox()
        Me.Timeout1_txt = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Stopbit1_combo = New Telerik.WinControls.UI.RadDropDownList()
        Me.Par1_combo = New Telerik.WinControls.UI.RadDropDownList()
        Me.BaudRate1_combo = New Telerik.WinControls.UI.RadDropDownList()
        Me.Port1_btn = New Telerik.WinControls.UI.RadButton()
        Me.Port0_group = New Telerik.WinControls.UI.RadGroupBox()
        Me.Delay0_txt = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Stopbit0_combo = New Telerik.WinControls.UI.RadDropDownList()
        Me.Par0_combo = New Telerik.WinControls.UI.RadDropDownList()
        Me.BaudRate0_combo = New Telerik.WinControls.UI.RadDropDownList()
        Me.Port0_btn = New Telerik.WinControls.UI.RadButton()
        Me.DigitalInput_group = New Telerik.WinControls.UI.RadGroupBox()
        Me.AnalogIn_group = New Telerik.WinControls.UI.RadGroupBox()
        Me.In_lbl1 = New System.Windows.Forms.Label()
        Me.In_lbl6 = New System.Windows.Forms.Label()
        Me.In_lbl7 = New System.Windows.Forms.Label()
        Me.In_lbl5 = New System.Windows.Forms.Label()
        Me.In_lbl4 = New System.Windows.Forms.Label()
        Me.In_lbl3 = New System.Windows.Forms.Label()
        Me.In_lbl2 = New System.Windows.Forms.Label()
        Me.In_lbl0 = New System.Windows.Forms.Label()
        Me.Value_lbl = New System.Windows.Forms.Label()
        Me.br_lbl = New System.Windows.Forms.Label()
        Me.Value_txt0 = New System.Windows.Forms.TextBox()
        Me.Type_lbl = New System.Windows.Forms.Label()
        Me.Sync_lbl = New System.Windows.Forms.Label()
        Me.Ch_lbl = New System.Windows.Forms.Label()
        Me.AnalogIn_btn = New Telerik.WinControls.UI.RadButton()
        Me.Scale_group = New Telerik.WinControls.UI.RadGroupBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.ZeroIn_txt1 = New System.Windows.Forms.TextBox()
        Me.ZeroIn_txt2 = New System.Windows.Forms.TextBox()
        Me.ZeroIn_txt3 = New System.Windows.Forms.TextBox()
        Me.ZeroIn_txt4 = New System.Windows.Forms.TextBox()
        Me.ZeroIn_txt5 = New System.Windows.Forms.TextBox()
        Me.ZeroIn_txt6 = New System.Windows.Forms.TextBox()
        Me.ZeroIn_txt7 = New System.Windows.Forms.TextBox()
        Me.ZeroIn_txt0 = New System.Windows.Forms.TextBox()
        Me.SpanOut_txt1 = New System.Windows.Forms.TextBox()
        Me.SpanOut_txt2 = New System.Windows.Forms.TextBox()
        Me.SpanOut_txt3 = New System.Windows.Forms.TextBox()
        Me.SpanOut_txt4 = New System.Windows.Forms.TextBox()
        Me.SpanOut_txt5 = New System.Windows.Forms.TextBox()
        Me.SpanOut_txt6 = New System.Windows.Forms.TextBox()
        Me.SpanOut_txt7 = New System.Windows.Forms.TextBox()
        Me.SpanOut_txt0 = New System.Windows.Forms.TextBox()
        Me.Back_btn = New Telerik.WinControls.UI.RadButton()
        Me.ZeroOut_txt1 = New System.Windows.Forms.TextBox()
        Me.ZeroOut_txt2 = New System.Windows.Forms.TextBox()
        Me.ZeroOut_txt3 = New System.Windows.Forms.TextBox()
        Me.ZeroOut_txt4 = New System.Windows.Forms.TextBox()
        Me.ZeroOut_txt5 = New System.Windows.Forms.TextBox()
        Me.ZeroOut_txt6 = New System.Windows.Forms.TextBox()
        Me.ZeroOut_txt7 = New System.Windows.Forms.TextBox()
        Me.ZeroOut_txt0 = New System.Windows.Forms.TextBox()
        Me.SpanIn_txt1 = New System.Windows.Forms.TextBox()
        Me.SpanIn_txt2 = New System.Windows.Forms.TextBox()
        Me.SpanIn_txt3 = New System.Windows.Forms.TextBox()
        Me.SpanIn_txt4 = New System.Windows.Forms.TextBox()
        Me.SpanIn_txt5 = New System.Windows.Forms.TextBox()
        Me.SpanIn_txt6 = New System.Windows.Forms.TextBox()
        Me.SpanIn_txt7 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.SpanIn_txt0 = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.ScaleEdit_btn = New Telerik.WinControls.UI.RadButton()
        Me.Scale_btn = New Telerik.WinControls.UI.RadButton()
        Me.Sync_btn = New Telerik.WinControls.UI.RadButton()
        Me.Sync_txt1 = New System.Windows.Forms.TextBox()
        Me.Sync_txt2 = New System.Windows.Forms.TextBox()
        Me.Sync_txt3 = New System.Windows.Forms.TextBox()
        Me.Sync_txt4 = New System.Windows.Forms.TextBox()
        Me.Sync_txt5 = New System.Windows.Forms.TextBox()
        Me.Sync_txt6 = New System.Windows.Forms.TextBox()
        Me.Sync_txt7 = New System.Windows.Forms.TextBox()
        Me.Sync_txt0 = New System.Windows.Forms.TextBox()
        Me.Br_check1 = New System.Windows.Forms.CheckBox()
        Me.Br_check2 = New System.Windows.Forms.CheckBox()
        Me.Br_check4 = New System.Windows.Forms.CheckBox()
        Me.Br_check3 = New System.Windows.Forms.CheckBox()
        Me.Br_check5 = New System.Windows.Forms.CheckBox()
        Me.Br_check6 = New System.Windows.Forms.CheckBox()
        Me.Br_check7 = New System.Windows.Forms.CheckBox()
        Me.Br_check0 = New System.Windows.Forms.CheckBox()
        Me.En_check1 = New System.Windows.Forms.CheckBox()
        Me.En_check2 = New System.Windows.Forms.CheckBox()
        Me.En_check4 = New System.Windows.Forms.CheckBox()
        Me.En_check3 = New System.Windows.Forms.CheckBox()
        Me.En_check5 = New System.Windows.Forms.CheckBox()
        Me.En_check6 = New System.Windows.Forms.CheckBox()
        Me.En_check7 = New System.Windows.Forms.CheckBox()
        Me.En_check0 = New System.Windows.Forms.CheckBox()
        Me.En_lbl = New System.Windows.Forms.Label()
        Me.Value_txt1 = New System.Windows.Forms.TextBox()
        Me.Value_txt2 = New System.Windows.Forms.TextBox()
        Me.Value_txt3 = New System.Windows.Forms.TextBox()
        Me.Value_txt4 = New System.Windows.Forms.TextBox()
        Me.Value_txt5 = New System.Windows.Forms.TextBox()
        Me.Value_txt6 = New System.Windows.Forms.TextBox()
        Me.Value_txt7 = New System.Windows.Forms.TextBox()
        Me.TypeIn_combo7 = New Telerik.WinControls.UI.RadDropDownList()
        Me.TypeIn_combo6 = New Telerik.WinControls.UI.RadDropDownList()
        Me.TypeIn_combo5 = New Telerik.WinControls.UI.RadDropDownList()
        Me.TypeIn_combo4 = New Telerik.WinControls.UI.RadDropDownList()
        Me.TypeIn_combo3 = New Telerik.WinControls.UI.RadDropDownList()
        Me.TypeIn_combo1 = New Telerik.WinControls.UI.RadDropDownList()
        Me.TypeIn_combo2 = New Telerik.WinControls.UI.RadDropDownList()
        Me.TypeIn_combo0 = New Telerik.WinControls.UI.RadDropDownList()
        Me.AnalogOut_group = New Telerik.WinControls.UI.RadGroupBox()
        Me.SafeValue_txt1 = New System.Windows.Forms.TextBox()
        Me.SafeValue_txt2 = New System.Windows.Forms.TextBox()
        Me.SafeValue_txt3 = New System.Windows.Forms.TextBox()
        Me.SafeValue_txt4 = New System.Windows.Forms.TextBox()
        Me.SafeValue_txt5 = New System.Windows.Forms.TextBox()
        Me.SafeValue_txt6 = New System.Windows.Forms.TextBox()
        Me.SafeValue_txt7 = New System.Windows.Forms.TextBox()
        Me.SafeValue_txt0 = New System.Windows.Forms.TextBox()
        Me.Output_txt1 = New System.Windows.Forms.TextBox()
        Me.Output_txt2 = New System.Windows.Forms.TextBox()
        Me.Output_txt3 = New System.Windows.Forms.TextBox()
        Me.Output_txt4 = New System.Windows.Forms.TextBox()
        Me.Output_txt5 = New System.Windows.Forms.TextBox()
        Me.Output_txt6 = New System.Windows.Forms.TextBox()
        Me.Output_txt7 = New System.Windows.Forms.TextBox()
        Me.TypeOut_combo7 = New Telerik.WinControls.UI.RadDropDownList()
        Me.TypeOut_combo6 = New Telerik.WinControls.UI.RadDropDownList()
        Me.TypeOut_combo5 = New Telerik.WinControls.UI.RadDropDownList()
        Me.TypeOut_combo4 = New Telerik.WinControls.UI.RadDropDownList()
        Me.TypeOut_combo3 = New Telerik.WinControls.UI.RadDropDownList()
        Me.TypeOut_combo1 = New Telerik.WinControls.UI.RadDropDownList()
        Me.TypeOut_combo2 = New Telerik.WinControls.UI.RadDropDownList()
        Me.TypeOut_combo0 = New Telerik.WinControls.UI.RadDropDownList()
        Me.Out_lbl1 = New System.Windows.Forms.Label()
        Me.Out_lbl6 = New System.Windows.Forms.Label()
        Me.Out_lbl7 = New System.Windows.Forms.Label()
        Me.Out_lbl5 = New System.Windows.Forms.Label()
        Me.Out_lbl4 = New System.Windows.Forms.Label()
        Me.Out_lbl3 = New System.Windows.Forms.Label()
        Me.Out_lbl2 = New System.Windows.Forms.Label()
        Me.Out_lbl0 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Output_txt0 = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.SafeValueLabel = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.SetAll_btn = New Telerik.WinControls.UI.RadButton()
        Me.Output_btn7 = New Telerik.WinControls.UI.RadButton()
        Me.Output_btn6 = New Telerik.WinControls.UI.RadButton()
        Me.Output_btn5 = New Telerik.WinControls.UI.RadButton()
        Me.Output_btn4 = New Telerik.WinControls.UI.RadButton()
        Me.Output_btn3 = New Telerik.WinControls.UI.RadButton()
        Me.Output_btn2 = New Telerik.WinControls.UI.RadButton()
        Me.Output_btn1 = New Telerik.WinControls.UI.RadButton()
        Me.Output_btn0 = New Telerik.WinControls.UI.RadButton()
        Me.TypeOut_btn = New Telerik.WinControls.UI.RadButton()
        Me.DigitalOutput_group = New Telerik.WinControls.UI.RadGroupBox()
        Me.Safe_btn0 = New System.Windows.Forms.Button()
        Me.PwrUp_btn0 = New System.Windows.Forms.Button()
        Me.Status_btn0 = New System.Windows.Forms.Button()
        Me.Safe_lbl = New System.Windows.Forms.Label()
        Me.PwrUp_lbl = New System.Windows.Forms.Label()
        Me.Status_lbl = New System.Windows.Forms.Label()
        Me.DigOut_group6 = New Telerik.WinControls.UI.RadGroupBox()
        Me.PwrUp_btn6 = New System.Windows.Forms.Button()
        Me.Status_btn6 = New System.Windows.Forms.Button()
        Me.Safe_btn6 = New System.Windows.Forms.Button()
        Me.DigOut_group7 = New Telerik.WinControls.UI.RadGroupBox()
        Me.PwrUp_btn7 = New System.Windows.Forms.Button()
        Me.Status_btn7 = New System.Windows.Forms.Button()
        Me.Safe_btn7 = New System.Windows.Forms.Button()
        Me.DigOut_group5 = New Telerik.WinControls.UI.RadGroupBox()
        Me.PwrUp_btn5 = New System.Windows.Forms.Button()
        Me.Status_btn5 = New System.Windows.Forms.Button()
        Me.Safe_btn5 = New System.Windows.Forms.Button()
        Me.DigOut_group1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.PwrUp_btn1 = New System.Windows.Forms.Button()
        Me.Status_btn1 = New System.Windows.Forms.Button()
        Me.Safe_btn1 = New System.Windows.Forms.Button()
        Me.DigOut_group3 = New Telerik.WinControls.UI.RadGroupBox()
        Me.PwrUp_btn3 = New System.Windows.Forms.Button()
        Me.Status_btn3 = New System.Windows.Forms.Button()
        Me.Safe_btn3 = New System.Windows.Forms.Button()
        Me.DigOut_group4 = New Telerik.WinControls.UI.RadGroupBox()
        Me.PwrUp_btn4 = New System.Windows.Forms.Button()
        Me.Status_btn4 = New System.Windows.Forms.Button()
        Me.Safe_btn4 = New System.Windows.Forms.Button()
        Me.DigOut_group2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.PwrUp_btn2 = New System.Windows.Forms.Button()
        Me.Status_btn2 = New System.Windows.Forms.Button()
        Me.Safe_btn2 = New System.Windows.Forms.Button()
        Me.DigOut_group0 = New Telerik.WinControls.UI.RadGroupBox()
        Me.ClearLatch_btn = New Telerik.WinControls.UI.RadButton()
        Me.DigIn_group14 = New Telerik.WinControls.UI.RadGroupBox()
        Me.DigIn14 = New Telerik.WinControls.UI.RadRadioButton()
        Me.DigIn_group15 = New Telerik.WinControls.UI.RadGroupBox()
        Me.DigIn15 = New Telerik.WinControls.UI.RadRadioButton()
        Me.DigIn_group13 = New Telerik.WinControls.UI.RadGroupBox()
        Me.DigIn13 = New Telerik.WinControls.UI.RadRadioButton()
        Me.DigIn_group9 = New Telerik.WinControls.UI.RadGroupBox()
        Me.DigIn9 = New Telerik.WinControls.UI.RadRadioButton()
        Me.DigIn_group11 = New Telerik.WinControls.UI.RadGroupBox()
        Me.DigIn11 = New Telerik.WinControls.UI.RadRadioButton()
        Me.DigIn_group12 = New Telerik.WinControls.UI.RadGroupBox()
        Me.DigIn12 = New Telerik.WinControls.UI.RadRadioButton()
        Me.DigIn_group10 = New Telerik.WinControls.UI.RadGroupBox()
        Me.DigIn10 = New Telerik.WinControls.UI.RadRadioButton()
        Me.DigIn_group8 = New Telerik.WinControls.UI.RadGroupBox()
        Me.DigIn8 = New Telerik.WinControls.UI.RadRadioButton()
        Me.DigIn_group6 = New Telerik.WinControls.UI.RadGroupBox()
        Me.DigIn6 = New Telerik.WinControls.UI.RadRadioButton()
        Me.DigIn_group7 = New Telerik.WinControls.UI.RadGroupBox()
        Me.DigIn7 = New Telerik.WinControls.UI.RadRadioButton()
        Me.DigIn_group5 = New Telerik.WinControls.UI.RadGroupBox()
        Me.DigIn5 = New Telerik.WinControls.UI.RadRadioButton()
        Me.DigIn_group1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.DigIn1 = New Telerik.WinControls.UI.RadRadioButton()
        Me.DigIn_group3 = New Telerik.WinControls.UI.RadGroupBox()
        Me.DigIn3 = New Telerik.WinControls.UI.RadRadioButton()
        Me.DigIn_group4 = New Telerik.WinControls.UI.RadGroupBox()
        Me.DigIn4 = New Telerik.WinControls.UI.RadRadioButton()
        Me.DigIn_group2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.DigIn2 = New Telerik.WinControls.UI.RadRadioButton()
        Me.DigIn_group0 = New Telerik.WinControls.UI.RadGroupBox()
        Me.DigIn0 = New Telerik.WinControls.UI.RadRadioButton()
        Me.Out_panel6 = New System.Windows.Forms.Panel()
        Me.Out_panel0 = New System.Windows.Forms.Panel()
        Me.Out_panel7 = New System.Windows.Forms.Panel()
        Me.Out_panel5 = New System.Windows.Forms.Panel()
        Me.Out_panel4 = New System.Windows.Forms.Panel()
        Me.Out_panel3 = New System.Windows.Forms.Panel()
        Me.Out_panel2 = New System.Windows.Forms.Panel()
        Me.Out_panel1 = New System.Windows.Forms.Panel()
        Me.CustomShape1 = New Telerik.WinControls.OldShapeEditor.CustomShape()
        Me.LoopSpeed_txt = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.PowerUpValueLabel = New System.Windows.Forms.Label()
        Me.PowerUp_txt6 = New System.Windows.Forms.TextBox()
        Me.PowerUp_txt0 = New System.Windows.Forms.TextBox()
        Me.PowerUp_txt7 = New System.Windows.Forms.TextBox()
        Me.PowerUp_txt5 = New System.Windows.Forms.TextBox()
        Me.PowerUp_txt4 = New System.Windows.Forms.TextBox()
        Me.PowerUp_txt3 = New System.Windows.Forms.TextBox()
        Me.PowerUp_txt2 = New System.Windows.Forms.TextBox()
        Me.PowerUp_txt1 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.NEG_btn = New Telerik.WinControls.UI.RadRadioButton()
        Me.POS_btn = New Telerik.WinControls.UI.RadRadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TableIP_page = New Telerik.WinControls.UI.RadPageViewPage()
        Me.TableIP_group = New Telerik.WinControls.UI.RadGroupBox()
        Me.AddressDevicetab1 = New System.Windows.Forms.TextBox()
        Me.AddressDevicetab7 = New System.Windows.Forms.TextBox()
        Me.AddressDevicetab6 = New System.Windows.Forms.TextBox()
        Me.AddressDevicetab5 = New System.Windows.Forms.TextBox()
        Me.AddressDevicetab4 = New System.Windows.Forms.TextBox()
        Me.AddressDevicetab3 = New System.Windows.Forms.TextBox()
        Me.AddressDevicetab2 = New System.Windows.Forms.TextBox()
        Me.AddressDevicetab0 = New System.Windows.Forms.TextBox()
        Me.AddressD_lbl = New System.Windows.Forms.Label()
        Me.NodeIDtab1 = New System.Windows.Forms.TextBox()
        Me.NodeIDtab7 = New System.Windows.Forms.TextBox()
        Me.NodeIDtab6 = New System.Windows.Forms.TextBox()
        Me.NodeIDtab5 = New System.Windows.Forms.TextBox()
        Me.NodeIDtab4 = New System.Windows.Forms.TextBox()
        Me.NodeIDtab3 = New System.Windows.Forms.TextBox()
        Me.NodeIDtab2 = New System.Windows.Forms.TextBox()
        Me.NodeIDtab0 = New System.Windows.Forms.TextBox()
        Me.NodeRTU_lbl = New System.Windows.Forms.Label()
        Me.Porttab1 = New System.Windows.Forms.TextBox()
        Me.IPaddresstab1 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Porttab7 = New System.Windows.Forms.TextBox()
        Me.IPaddresstab7 = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Porttab6 = New System.Windows.Forms.TextBox()
        Me.IPaddresstab6 = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Porttab5 = New System.Windows.Forms.TextBox()
        Me.IPaddresstab5 = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Porttab4 = New System.Windows.Forms.TextBox()
        Me.IPaddresstab4 = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Porttab3 = New System.Windows.Forms.TextBox()
        Me.IPaddresstab3 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Porttab2 = New System.Windows.Forms.TextBox()
        Me.IPaddresstab2 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Porttab0 = New System.Windows.Forms.TextBox()
        Me.IPaddresstab0 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Port_lbl = New System.Windows.Forms.Label()
        Me.IPaddress_lbl = New System.Windows.Forms.Label()
        Me.N_lbl = New System.Windows.Forms.Label()
        Me.SetIPtable_btn = New Telerik.WinControls.UI.RadButton()
        Me.DigitalOutput_group_2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.PwrUp_btn14 = New System.Windows.Forms.Button()
        Me.Status_btn14 = New System.Windows.Forms.Button()
        Me.Safe_btn14 = New System.Windows.Forms.Button()
        Me.RadGroupBox3 = New Telerik.WinControls.UI.RadGroupBox()
        Me.PwrUp_btn15 = New System.Windows.Forms.Button()
        Me.Status_btn15 = New System.Windows.Forms.Button()
        Me.Safe_btn15 = New System.Windows.Forms.Button()
        Me.RadGroupBox4 = New Telerik.WinControls.UI.RadGroupBox()
        Me.PwrUp_btn13 = New System.Windows.Forms.Button()
        Me.Status_btn13 = New System.Windows.Forms.Button()
        Me.Safe_btn13 = New System.Windows.Forms.Button()
        Me.RadGroupBox5 = New Telerik.WinControls.UI.RadGroupBox()
        Me.PwrUp_btn9 = New System.Windows.Forms.Button()
        Me.Status_btn9 = New System.Windows.Forms.Button()
        Me.Safe_btn9 = New System.Windows.Forms.Button()
        Me.RadGroupBox6 = New Telerik.WinControls.UI.RadGroupBox()
        Me.PwrUp_btn11 = New System.Windows.Forms.Button()
        Me.Status_btn11 = New System.Windows.Forms.Button()
        Me.Safe_btn11 = New System.Windows.Forms.Button()
        Me.RadGroupBox7 = New Telerik.WinControls.UI.RadGroupBox()
        Me.PwrUp_btn12 = New System.Windows.Forms.Button()
        Me.Status_btn12 = New System.Windows.Forms.Button()
        Me.Safe_btn12 = New System.Windows.Forms.Button()
        Me.RadGroupBox8 = New Telerik.WinControls.UI.RadGroupBox()
        Me.PwrUp_btn10 = New System.Windows.Forms.Button()
        Me.Status_btn10 = New System.Windows.Forms.Button()
        Me.Safe_btn10 = New System.Windows.Forms.Button()
        Me.RadGroupBox9 = New Telerik.WinControls.UI.RadGroupBox()
        Me.PwrUp_btn8 = New System.Windows.Forms.Button()
        Me.Status_btn8 = New System.Windows.Forms.Button()
        Me.Safe_btn8 = New System.Windows.Forms.Button()
        Me.Alarm1_check = New System.Windows.Forms.CheckBox()
        Me.Alarm_check = New System.Windows.Forms.CheckBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.LatchIn_group14 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Latch14 = New Telerik.WinControls.UI.RadRadioButton()
        Me.LatchIn_group15 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Latch15 = New Telerik.WinControls.UI.RadRadioButton()
        Me.LatchIn_group13 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Latch13 = New Telerik.WinControls.UI.RadRadioButton()
        Me.LatchIn_group9 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Latch9 = New Telerik.WinControls.UI.RadRadioButton()
        Me.LatchIn_group11 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Latch11 = New Telerik.WinControls.UI.RadRadioButton()
        Me.LatchIn_group12 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Latch12 = New Telerik.WinControls.UI.RadRadioButton()
        Me.LatchIn_group10 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Latch10 = New Telerik.WinControls.UI.RadRadioButton()
        Me.LatchIn_group8 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Latch8 = New Telerik.WinControls.UI.RadRadioButton()
        Me.LatchIn_group6 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Latch6 = New Telerik.WinControls.UI.RadRadioButton()
        Me.LatchIn_group7 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Latch7 = New Telerik.WinControls.UI.RadRadioButton()
        Me.LatchIn_group5 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Latch5 = New Telerik.WinControls.UI.RadRadioButton()
        Me.LatchIn_group1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Latch1 = New Telerik.WinControls.UI.RadRadioButton()
        Me.LatchIn_group3 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Latch3 = New Telerik.WinControls.UI.RadRadioButton()
        Me.LatchIn_group4 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Latch4 = New Telerik.WinControls.UI.RadRadioButton()
        Me.LatchIn_group2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Latch2 = New Telerik.WinControls.UI.RadRadioButton()
        Me.LatchIn_group0 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Latch0 = New Telerik.WinControls.UI.RadRadioButton()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Fall_LatchIn_group14 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Fall_Latch14 = New Telerik.WinControls.UI.RadRadioButton()
        Me.Fall_LatchIn_group15 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Fall_Latch15 = New Telerik.WinControls.UI.RadRadioButton()
        Me.Fall_LatchIn_group13 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Fall_Latch13 = New Telerik.WinControls.UI.RadRadioButton()
        Me.Fall_LatchIn_group9 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Fall_Latch9 = New Telerik.WinControls.UI.RadRadioButton()
        Me.Fall_LatchIn_group11 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Fall_Latch11 = New Telerik.WinControls.UI.RadRadioButton()
        Me.Fall_LatchIn_group12 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Fall_Latch12 = New Telerik.WinControls.UI.RadRadioButton()
        Me.Fall_LatchIn_group10 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Fall_Latch10 = New Telerik.WinControls.UI.RadRadioButton()
        Me.Fall_LatchIn_group8 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Fall_Latch8 = New Telerik.WinControls.UI.RadRadioButton()
        Me.Fall_LatchIn_group6 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Fall_Latch6 = New Telerik.WinControls.UI.RadRadioButton()
        Me.Fall_LatchIn_group7 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Fall_Latch7 = New Telerik.WinControls.UI.RadRadioButton()
        Me.Fall_LatchIn_group5 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Fall_Latch5 = New Telerik.WinControls.UI.RadRadioButton()
        Me.Fall_LatchIn_group1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Fall_Latch1 = New Telerik.WinControls.UI.RadRadioButton()
        Me.Fall_LatchIn_group3 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Fall_Latch3 = New Telerik.WinControls.UI.RadRadioButton()
        Me.Fall_LatchIn_group4 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Fall_Latch4 = New Telerik.WinControls.UI.RadRadioButton()
        Me.Fall_LatchIn_group2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Fall_Latch2 = New Telerik.WinControls.UI.RadRadioButton()
        Me.Fall_LatchIn_group0 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Fall_Latch0 = New Telerik.WinControls.UI.RadRadioButton()
        Me.Dateformat_group = New Telerik.WinControls.UI.RadGroupBox()
        Me.Fmtdata_txt = New Telerik.WinControls.UI.RadDropDownList()
        Me.Date_fmt_btn = New Telerik.WinControls.UI.RadButton()
        Me.Lbl_fmt_data = New System.Windows.Forms.Label()
        Me.btn_led = New System.Windows.Forms.Button()
        Me.btn_scan = New Telerik.WinControls.UI.RadButton()
        Me.Address_txt = New System.Windows.Forms.TextBox()
        Me.RadPageView1.SuspendLayout()
        Me.System_page.SuspendLayout()
        Me.Ethernet_page.SuspendLayout()
        Me.Comm_page.SuspendLayout()
        Me.AnalogIn_page.SuspendLayout()
        Me.AnalogOut_page.SuspendLayout()
        Me.DigitalIn_page.SuspendLayout()
        Me.DigitalOut_page.SuspendLayout()
        Me.TableIP_page.SuspendLayout()
        Me.Prog_group.SuspendLayout()
        Me.Events_group.SuspendLayout()
        Me.Watchdog_group.SuspendLayout()
        Me.RTCC_group.SuspendLayout()
        Me.Display_group.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Dateformat_group.SuspendLayout()
        Me.Ethernet_group.SuspendLayout()
        Me.Port0_group.SuspendLayout()
        Me.Port1_group.SuspendLayout()
        Me.AnalogIn_group.SuspendLayout()
        Me.Scale_group.SuspendLayout()
        Me.AnalogOut_group.SuspendLayout()
        Me.Out_panel0.SuspendLayout()
        Me.Out_panel1.SuspendLayout()
        Me.Out_panel2.SuspendLayout()
        Me.Out_panel3.SuspendLayout()
        Me.Out_panel4.SuspendLayout()
        Me.Out_panel5.SuspendLayout()
        Me.Out_panel6.SuspendLayout()
        Me.Out_panel7.SuspendLayout()
        Me.DigitalInput_group.SuspendLayout()
        Me.DigitalOutput_group.SuspendLayout()
        Me.DigitalOutput_group_2.SuspendLayout()
        Me.TableIP_group.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Address"
        '
        'Address_txt
        '
        Me.Address_txt.Location = New System.Drawing.Point(66, 12)
        Me.Address_txt.Name = "Address_txt"
        Me.Address_txt.Size = New System.Drawing.Size(48, 20)
        Me.Address_txt.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(132, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Type"
        '
        'Type_txt
        '
        Me.Type_txt.AllowShowFocusCues = False
        Me.Type_txt.Location = New System.Drawing.Point(170, 12)
        Me.Type_txt.Name = "Type_txt"
        Me.Type_txt.Size = New System.Drawing.Size(220, 20)
        Me.Type_txt.TabIndex = 3
        '
        'update_btn
        '
        Me.update_btn.Location = New System.Drawing.Point(410, 10)
        Me.update_btn.Name = "update_btn"
        Me.update_btn.Size = New System.Drawing.Size(70, 24)
        Me.update_btn.TabIndex = 4
        Me.update_btn.Text = "Update"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(500, 15)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(56, 13)
        Me.Label41.TabIndex = 5
        Me.Label41.Text = "Loop (ms)"
        '
        'LoopSpeed_txt
        '
        Me.LoopSpeed_txt.Location = New System.Drawing.Point(562, 12)
        Me.LoopSpeed_txt.Name = "LoopSpeed_txt"
        Me.LoopSpeed_txt.Size = New System.Drawing.Size(50, 20)
        Me.LoopSpeed_txt.TabIndex = 6
        Me.LoopSpeed_txt.Text = "500"
        '
        'start_btn
        '
        Me.start_btn.Location = New System.Drawing.Point(626, 10)
        Me.start_btn.Name = "start_btn"
        Me.start_btn.Size = New System.Drawing.Size(60, 24)
        Me.start_btn.TabIndex = 7
        Me.start_btn.Text = "Start"
        '
        'stop_btn
        '
        Me.stop_btn.Location = New System.Drawing.Point(692, 10)
        Me.stop_btn.Name = "stop_btn"
        Me.stop_btn.Size = New System.Drawing.Size(60, 24)
        Me.stop_btn.TabIndex = 8
        Me.stop_btn.Text = "Stop"
        '
        'btn_led
        '
        Me.btn_led.BackColor = System.Drawing.Color.Red
        Me.btn_led.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_led.Location = New System.Drawing.Point(762, 12)
        Me.btn_led.Name = "btn_led"
        Me.btn_led.Size = New System.Drawing.Size(20, 20)
        Me.btn_led.TabIndex = 9
        Me.btn_led.TabStop = False
        Me.btn_led.UseVisualStyleBackColor = False
        '
        'RadPageView1
        '
        Me.RadPageView1.Controls.Add(Me.System_page)
        Me.RadPageView1.Controls.Add(Me.Ethernet_page)
        Me.RadPageView1.Controls.Add(Me.Comm_page)
        Me.RadPageView1.Controls.Add(Me.AnalogIn_page)
        Me.RadPageView1.Controls.Add(Me.AnalogOut_page)
        Me.RadPageView1.Controls.Add(Me.DigitalIn_page)
        Me.RadPageView1.Controls.Add(Me.DigitalOut_page)
        Me.RadPageView1.Controls.Add(Me.TableIP_page)
        Me.RadPageView1.Location = New System.Drawing.Point(12, 44)
        Me.RadPageView1.Name = "RadPageView1"
        Me.RadPageView1.SelectedPage = Me.System_page
        Me.RadPageView1.Size = New System.Drawing.Size(876, 507)
        Me.RadPageView1.TabIndex = 10
        '
        'System_page
        '
        Me.System_page.Controls.Add(Me.Dateformat_group)
        Me.System_page.Controls.Add(Me.Display_group)
        Me.System_page.Controls.Add(Me.RTCC_group)
        Me.System_page.Controls.Add(Me.Events_group)
        Me.System_page.Controls.Add(Me.Prog_group)
        Me.System_page.ItemSize = New System.Drawing.SizeF(54.0!, 28.0!)
        Me.System_page.Location = New System.Drawing.Point(10, 37)
        Me.System_page.Name = "System_page"
        Me.System_page.Size = New System.Drawing.Size(856, 460)
        Me.System_page.Text = "System"
        '
        'Dateformat_group
        '
        Me.Dateformat_group.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.Dateformat_group.Controls.Add(Me.Fmtdata_txt)
        Me.Dateformat_group.Controls.Add(Me.Date_fmt_btn)
        Me.Dateformat_group.Controls.Add(Me.Lbl_fmt_data)
        Me.Dateformat_group.HeaderText = "Date"
        Me.Dateformat_group.Location = New System.Drawing.Point(31, 335)
        Me.Dateformat_group.Name = "Dateformat_group"
        Me.Dateformat_group.Size = New System.Drawing.Size(275, 85)
        Me.Dateformat_group.TabIndex = 4
        Me.Dateformat_group.Text = "Date"
        '
        'Fmtdata_txt
        '
        Me.Fmtdata_txt.AllowShowFocusCues = False
        Me.Fmtdata_txt.Location = New System.Drawing.Point(16, 48)
        Me.Fmtdata_txt.Name = "Fmtdata_txt"
        Me.Fmtdata_txt.Size = New System.Drawing.Size(150, 20)
        Me.Fmtdata_txt.TabIndex = 1
        '
        'Date_fmt_btn
        '
        Me.Date_fmt_btn.Image = My.Resources.Resources.pencil
        Me.Date_fmt_btn.Location = New System.Drawing.Point(224, 46)
        Me.Date_fmt_btn.Name = "Date_fmt_btn"
        Me.Date_fmt_btn.Size = New System.Drawing.Size(20, 24)
        Me.Date_fmt_btn.TabIndex = 2
        '
        'Lbl_fmt_data
        '
        Me.Lbl_fmt_data.AutoSize = True
        Me.Lbl_fmt_data.Location = New System.Drawing.Point(13, 28)
        Me.Lbl_fmt_data.Name = "Lbl_fmt_data"
        Me.Lbl_fmt_data.Size = New System.Drawing.Size(126, 13)
        Me.Lbl_fmt_data.TabIndex = 0
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.Porttab4.Name = "Porttab4"
        Me.Porttab4.Size = New System.Drawing.Size(92, 20)
        Me.Porttab4.TabIndex = 106
        Me.IPaddresstab4.Location = New System.Drawing.Point(189, 230)
        Me.IPaddresstab4.Name = "IPaddresstab4"
        Me.IPaddresstab4.Size = New System.Drawing.Size(149, 20)
        Me.IPaddresstab4.TabIndex = 103
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label52.Location = New System.Drawing.Point(45, 232)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(13, 13)
        Me.Label52.TabIndex = 104
        Me.Label52.Text = "4"
        Me.Porttab3.Location = New System.Drawing.Point(500, 190)
        Me.Porttab3.Name = "Porttab3"
        Me.Porttab3.Size = New System.Drawing.Size(92, 20)
        Me.Porttab3.TabIndex = 102
        Me.IPaddresstab3.Location = New System.Drawing.Point(189, 190)
        Me.IPaddresstab3.Name = "IPaddresstab3"
        Me.IPaddresstab3.Size = New System.Drawing.Size(149, 20)
        Me.IPaddresstab3.TabIndex = 99
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label47.Location = New System.Drawing.Point(45, 192)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(13, 13)
        Me.Label47.TabIndex = 100
        Me.Label47.Text = "3"
        Me.Porttab2.Location = New System.Drawing.Point(500, 150)
        Me.Porttab2.Name = "Porttab2"
        Me.Porttab2.Size = New System.Drawing.Size(92, 20)
        Me.Porttab2.TabIndex = 98
        Me.IPaddresstab2.Location = New System.Drawing.Point(189, 150)
        Me.IPaddresstab2.Name = "IPaddresstab2"
        Me.IPaddresstab2.Size = New System.Drawing.Size(149, 20)
        Me.IPaddresstab2.TabIndex = 95
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label46.Location = New System.Drawing.Point(45, 152)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(13, 13)
        Me.Label46.TabIndex = 96
        Me.Label46.Text = "2"
        Me.Porttab0.Location = New System.Drawing.Point(500, 70)
        Me.Porttab0.Name = "Porttab0"
        Me.Porttab0.Size = New System.Drawing.Size(92, 20)
        Me.Porttab0.TabIndex = 94
        Me.IPaddresstab0.Location = New System.Drawing.Point(189, 70)
        Me.IPaddresstab0.Name = "IPaddresstab0"
        Me.IPaddresstab0.Size = New System.Drawing.Size(149, 20)
        Me.IPaddresstab0.TabIndex = 91
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label45.Location = New System.Drawing.Point(45, 72)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(13, 13)
        Me.Label45.TabIndex = 92
        Me.Label45.Text = "0"
        Me.Port_lbl.AutoSize = True
        Me.Port_lbl.Location = New System.Drawing.Point(497, 40)
        Me.Port_lbl.Name = "Port_lbl"
        Me.Port_lbl.Size = New System.Drawing.Size(26, 13)
        Me.Port_lbl.TabIndex = 89
        Me.Port_lbl.Text = "Port"
        Me.IPaddress_lbl.AutoSize = True
        Me.IPaddress_lbl.Location = New System.Drawing.Point(186, 40)
        Me.IPaddress_lbl.Name = "IPaddress_lbl"
        Me.IPaddress_lbl.Size = New System.Drawing.Size(58, 13)
        Me.IPaddress_lbl.TabIndex = 88
        Me.IPaddress_lbl.Text = "IP Address"
        Me.N_lbl.AutoSize = True
        Me.N_lbl.Location = New System.Drawing.Point(40, 40)
        Me.N_lbl.Name = "N_lbl"
        Me.N_lbl.Size = New System.Drawing.Size(15, 13)
        Me.N_lbl.TabIndex = 87
        Me.N_lbl.Text = "N"
        Me.Scale_group.Visible = False
        '
        'frmConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 563)
        Me.Controls.Add(Me.RadPageView1)
        Me.Controls.Add(Me.btn_led)
        Me.Controls.Add(Me.stop_btn)
        Me.Controls.Add(Me.start_btn)
        Me.Controls.Add(Me.LoopSpeed_txt)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.update_btn)
        Me.Controls.Add(Me.Type_txt)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Address_txt)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Config"
        Me.TableIP_group.ResumeLayout(False)
        Me.DigitalOutput_group_2.ResumeLayout(False)
        Me.DigitalOutput_group.ResumeLayout(False)
        Me.DigitalInput_group.ResumeLayout(False)
        Me.Out_panel7.ResumeLayout(False)
        Me.Out_panel6.ResumeLayout(False)
        Me.Out_panel5.ResumeLayout(False)
        Me.Out_panel4.ResumeLayout(False)
        Me.Out_panel3.ResumeLayout(False)
        Me.Out_panel2.ResumeLayout(False)
        Me.Out_panel1.ResumeLayout(False)
        Me.Out_panel0.ResumeLayout(False)
        Me.AnalogOut_group.ResumeLayout(False)
        Me.Scale_group.ResumeLayout(False)
        Me.AnalogIn_group.ResumeLayout(False)
        Me.Port1_group.ResumeLayout(False)
        Me.Port0_group.ResumeLayout(False)
        Me.Ethernet_group.ResumeLayout(False)
        Me.Dateformat_group.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Display_group.ResumeLayout(False)
        Me.RTCC_group.ResumeLayout(False)
        Me.Watchdog_group.ResumeLayout(False)
        Me.Events_group.ResumeLayout(False)
        Me.Prog_group.ResumeLayout(False)
        Me.TableIP_page.ResumeLayout(False)
        Me.DigitalOut_page.ResumeLayout(False)
        Me.DigitalIn_page.ResumeLayout(False)
        Me.AnalogOut_page.ResumeLayout(False)
        Me.AnalogIn_page.ResumeLayout(False)
        Me.Comm_page.ResumeLayout(False)
        Me.Ethernet_page.ResumeLayout(False)
        Me.System_page.ResumeLayout(False)
        Me.RadPageView1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
