<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmSearch
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.RadPageView1 = New Telerik.WinControls.UI.RadPageView()
        Me.RadPageViewPage2 = New Telerik.WinControls.UI.RadPageViewPage()
        Me.radgroupbox_controller = New Telerik.WinControls.UI.RadGroupBox()
        Me.radpageview_controller = New Telerik.WinControls.UI.RadPageView()
        Me.Ethernet = New Telerik.WinControls.UI.RadPageViewPage()
        Me.IP = New Telerik.WinControls.UI.RadLabel()
        Me.txt_IP = New Telerik.WinControls.UI.RadTextBox()
        Me.Port = New Telerik.WinControls.UI.RadLabel()
        Me.txt_port = New Telerik.WinControls.UI.RadTextBox()
        Me.Timeout = New Telerik.WinControls.UI.RadLabel()
        Me.txt_timeout = New Telerik.WinControls.UI.RadTextBox()
        Me.COM_port = New Telerik.WinControls.UI.RadPageViewPage()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.COMport_combo = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadButton_Refresh = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.BaudeRate_combo = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.DataBits_combo = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.Parity_combo = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.StopBits_combo = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.Handshake_combo = New Telerik.WinControls.UI.RadDropDownList()
        Me.radgroupbox_type = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.Type_combo = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.txt_nodeID = New Telerik.WinControls.UI.RadTextBox()
        Me.radbutton_ok = New Telerik.WinControls.UI.RadButton()
        Me.radbutton_cancel = New Telerik.WinControls.UI.RadButton()
        Me.RadPageViewPage1 = New Telerik.WinControls.UI.RadPageViewPage()
        Me.Bind_panel = New System.Windows.Forms.Panel()
        Me.Bind_list = New Telerik.WinControls.UI.RadTreeView()
        Me.Bind_btn = New Telerik.WinControls.UI.RadButton()
        Me.radgroupbox_search = New Telerik.WinControls.UI.RadGroupBox()
        Me.radlabel_port = New Telerik.WinControls.UI.RadLabel()
        Me.raddropdownlist_port = New Telerik.WinControls.UI.RadDropDownList()
        Me.radpanel_tcp = New Telerik.WinControls.UI.RadPanel()
        Me.GetLocalIp_btn = New Telerik.WinControls.UI.RadButton()
        Me.radtextbox_ipaddress = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.radtetxbox_searchmask = New Telerik.WinControls.UI.RadTextBox()
        Me.radbutton_search = New Telerik.WinControls.UI.RadButton()
        Me.radbutton_return = New Telerik.WinControls.UI.RadButton()
        Me.radtreeview_controller = New Telerik.WinControls.UI.RadTreeView()
        Me.rightclick_menu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.setascontroller_item = New System.Windows.Forms.ToolStripMenuItem()
        Me.viewhomepage_item = New System.Windows.Forms.ToolStripMenuItem()
        Me.setipaddress_item = New System.Windows.Forms.ToolStripMenuItem()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.SuspendLayout()
        '
        'RadPageView1: connection page and search page
        '
        Me.RadPageView1.Controls.Add(Me.RadPageViewPage2)
        Me.RadPageView1.Controls.Add(Me.RadPageViewPage1)
        Me.RadPageView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadPageView1.Name = "RadPageView1"
        Me.RadPageView1.SelectedPage = Me.RadPageViewPage2
        '
        'RadPageViewPage2: connection
        '
        Me.RadPageViewPage2.Controls.Add(Me.radgroupbox_controller)
        Me.RadPageViewPage2.Controls.Add(Me.radgroupbox_type)
        Me.RadPageViewPage2.Controls.Add(Me.radbutton_ok)
        Me.RadPageViewPage2.Controls.Add(Me.radbutton_cancel)
        Me.RadPageViewPage2.Name = "RadPageViewPage2"
        Me.RadPageViewPage2.Text = "Connection"
        Me.radgroupbox_controller.Controls.Add(Me.radpageview_controller)
        Me.radgroupbox_controller.Location = New System.Drawing.Point(10, 10)
        Me.radgroupbox_controller.Name = "radgroupbox_controller"
        Me.radgroupbox_controller.Size = New System.Drawing.Size(390, 270)
        Me.radgroupbox_controller.Text = "Controller"
        Me.radpageview_controller.Controls.Add(Me.Ethernet)
        Me.radpageview_controller.Controls.Add(Me.COM_port)
        Me.radpageview_controller.Location = New System.Drawing.Point(10, 20)
        Me.radpageview_controller.Name = "radpageview_controller"
        Me.radpageview_controller.SelectedPage = Me.Ethernet
        Me.radpageview_controller.Size = New System.Drawing.Size(370, 240)
        '
        'Ethernet
        '
        Me.Ethernet.Controls.Add(Me.IP)
        Me.Ethernet.Controls.Add(Me.txt_IP)
        Me.Ethernet.Controls.Add(Me.Port)
        Me.Ethernet.Controls.Add(Me.txt_port)
        Me.Ethernet.Controls.Add(Me.Timeout)
        Me.Ethernet.Controls.Add(Me.txt_timeout)
        Me.Ethernet.Name = "Ethernet"
        Me.Ethernet.Text = "Ethernet"
        Me.IP.Location = New System.Drawing.Point(10, 15)
        Me.IP.Name = "IP"
        Me.IP.Text = "IP address"
        Me.txt_IP.Location = New System.Drawing.Point(120, 13)
        Me.txt_IP.Name = "txt_IP"
        Me.txt_IP.Size = New System.Drawing.Size(150, 20)
        Me.Port.Location = New System.Drawing.Point(10, 45)
        Me.Port.Name = "Port"
        Me.Port.Text = "Port"
        Me.txt_port.Location = New System.Drawing.Point(120, 43)
        Me.txt_port.Name = "txt_port"
        Me.txt_port.Size = New System.Drawing.Size(60, 20)
        Me.txt_port.Text = "502"
        Me.Timeout.Location = New System.Drawing.Point(10, 75)
        Me.Timeout.Name = "Timeout"
        Me.Timeout.Text = "Timeout (ms)"
        Me.txt_timeout.Location = New System.Drawing.Point(120, 73)
        Me.txt_timeout.Name = "txt_timeout"
        Me.txt_timeout.Size = New System.Drawing.Size(60, 20)
        Me.txt_timeout.Text = "2000"
        '
        'COM_port
        '
        Me.COM_port.Controls.Add(Me.RadLabel5)
        Me.COM_port.Controls.Add(Me.COMport_combo)
        Me.COM_port.Controls.Add(Me.RadButton_Refresh)
        Me.COM_port.Controls.Add(Me.RadLabel4)
        Me.COM_port.Controls.Add(Me.BaudeRate_combo)
        Me.COM_port.Controls.Add(Me.RadLabel1)
        Me.COM_port.Controls.Add(Me.DataBits_combo)
        Me.COM_port.Controls.Add(Me.RadLabel2)
        Me.COM_port.Controls.Add(Me.Parity_combo)
        Me.COM_port.Controls.Add(Me.RadLabel6)
        Me.COM_port.Controls.Add(Me.StopBits_combo)
        Me.COM_port.Controls.Add(Me.RadLabel7)
        Me.COM_port.Controls.Add(Me.Handshake_combo)
        Me.COM_port.Name = "COM_port"
        Me.COM_port.Text = "COM port"
        Me.RadLabel5.Location = New System.Drawing.Point(10, 10)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Text = "COM port"
        ' The ports are listed when the COM_port page is selected; this blank entry lets the
        ' constructor select index 0 when no port is listed.
        Me.COMport_combo.Items.Add("")
        Me.COMport_combo.Location = New System.Drawing.Point(120, 8)
        Me.COMport_combo.Name = "COMport_combo"
        Me.COMport_combo.Size = New System.Drawing.Size(120, 20)
        Me.RadButton_Refresh.Location = New System.Drawing.Point(250, 6)
        Me.RadButton_Refresh.Name = "RadButton_Refresh"
        Me.RadButton_Refresh.Size = New System.Drawing.Size(80, 24)
        Me.RadButton_Refresh.Text = "Refresh"
        Me.RadLabel4.Location = New System.Drawing.Point(10, 38)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Text = "Baud rate"
        Me.BaudeRate_combo.Items.Add("2400")
        Me.BaudeRate_combo.Items.Add("4800")
        Me.BaudeRate_combo.Items.Add("9600")
        Me.BaudeRate_combo.Items.Add("19200")
        Me.BaudeRate_combo.Items.Add("38400")
        Me.BaudeRate_combo.Items.Add("57600")
        Me.BaudeRate_combo.Items.Add("115200")
        Me.BaudeRate_combo.Location = New System.Drawing.Point(120, 36)
        Me.BaudeRate_combo.Name = "BaudeRate_combo"
        Me.BaudeRate_combo.Size = New System.Drawing.Size(120, 20)
        Me.RadLabel1.Location = New System.Drawing.Point(10, 66)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Text = "Data bits"
        Me.DataBits_combo.Items.Add("6")
        Me.DataBits_combo.Items.Add("7")
        Me.DataBits_combo.Items.Add("8")
        Me.DataBits_combo.Location = New System.Drawing.Point(120, 64)
        Me.DataBits_combo.Name = "DataBits_combo"
        Me.DataBits_combo.Size = New System.Drawing.Size(120, 20)
        Me.RadLabel2.Location = New System.Drawing.Point(10, 94)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Text = "Parity"
        Me.Parity_combo.Location = New System.Drawing.Point(120, 92)
        Me.Parity_combo.Name = "Parity_combo"
        Me.Parity_combo.Size = New System.Drawing.Size(120, 20)
        Me.RadLabel6.Location = New System.Drawing.Point(10, 122)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Text = "Stop bits"
        Me.StopBits_combo.Location = New System.Drawing.Point(120, 120)
        Me.StopBits_combo.Name = "StopBits_combo"
        Me.StopBits_combo.Size = New System.Drawing.Size(120, 20)
        Me.RadLabel7.Location = New System.Drawing.Point(10, 150)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Text = "Handshake"
        Me.Handshake_combo.Location = New System.Drawing.Point(120, 148)
        Me.Handshake_combo.Name = "Handshake_combo"
        Me.Handshake_combo.Size = New System.Drawing.Size(120, 20)
        '
        'radgroupbox_type
        '
        Me.radgroupbox_type.Controls.Add(Me.RadLabel8)
        Me.radgroupbox_type.Controls.Add(Me.Type_combo)
        Me.radgroupbox_type.Controls.Add(Me.RadLabel9)
        Me.radgroupbox_type.Controls.Add(Me.txt_nodeID)
        Me.radgroupbox_type.Location = New System.Drawing.Point(10, 290)
        Me.radgroupbox_type.Name = "radgroupbox_type"
        Me.radgroupbox_type.Size = New System.Drawing.Size(390, 85)
        Me.radgroupbox_type.Text = "Device"
        Me.RadLabel8.Location = New System.Drawing.Point(10, 25)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Text = "Type"
        Me.Type_combo.Items.Add("Controller")
        Me.Type_combo.Location = New System.Drawing.Point(120, 23)
        Me.Type_combo.Name = "Type_combo"
        Me.Type_combo.Size = New System.Drawing.Size(150, 20)
        Me.RadLabel9.Location = New System.Drawing.Point(10, 53)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Text = "Node ID"
        Me.txt_nodeID.Location = New System.Drawing.Point(120, 51)
        Me.txt_nodeID.Name = "txt_nodeID"
        Me.txt_nodeID.Size = New System.Drawing.Size(60, 20)
        Me.txt_nodeID.Text = "1"
        Me.radbutton_ok.Location = New System.Drawing.Point(234, 385)
        Me.radbutton_ok.Name = "radbutton_ok"
        Me.radbutton_ok.Size = New System.Drawing.Size(80, 24)
        Me.radbutton_ok.Text = "OK"
        Me.radbutton_cancel.Location = New System.Drawing.Point(320, 385)
        Me.radbutton_cancel.Name = "radbutton_cancel"
        Me.radbutton_cancel.Size = New System.Drawing.Size(80, 24)
        Me.radbutton_cancel.Text = "Cancel"
        '
        'RadPageViewPage1: search; Bind_panel covers the search group until an address is bound
        '
        Me.RadPageViewPage1.Controls.Add(Me.Bind_panel)
        Me.RadPageViewPage1.Controls.Add(Me.radgroupbox_search)
        Me.RadPageViewPage1.Name = "RadPageViewPage1"
        Me.RadPageViewPage1.Text = "Search"
        Me.Bind_panel.Controls.Add(Me.Bind_list)
        Me.Bind_panel.Controls.Add(Me.Bind_btn)
        Me.Bind_panel.Location = New System.Drawing.Point(10, 10)
        Me.Bind_panel.Name = "Bind_panel"
        Me.Bind_panel.Size = New System.Drawing.Size(390, 400)
        Me.Bind_list.Location = New System.Drawing.Point(10, 10)
        Me.Bind_list.Name = "Bind_list"
        Me.Bind_list.Size = New System.Drawing.Size(370, 340)
        Me.Bind_btn.Location = New System.Drawing.Point(300, 360)
        Me.Bind_btn.Name = "Bind_btn"
        Me.Bind_btn.Size = New System.Drawing.Size(80, 24)
        Me.Bind_btn.Text = "Bind"
        '
        'radgroupbox_search
        '
        Me.radgroupbox_search.Controls.Add(Me.radlabel_port)
        Me.radgroupbox_search.Controls.Add(Me.raddropdownlist_port)
        Me.radgroupbox_search.Controls.Add(Me.radpanel_tcp)
        Me.radgroupbox_search.Controls.Add(Me.radbutton_search)
        Me.radgroupbox_search.Controls.Add(Me.radbutton_return)
        Me.radgroupbox_search.Controls.Add(Me.radtreeview_controller)
        Me.radgroupbox_search.Location = New System.Drawing.Point(10, 10)
        Me.radgroupbox_search.Name = "radgroupbox_search"
        Me.radgroupbox_search.Size = New System.Drawing.Size(390, 400)
        Me.radgroupbox_search.Text = "Device search"
        Me.radlabel_port.Location = New System.Drawing.Point(10, 25)
        Me.radlabel_port.Name = "radlabel_port"
        Me.radlabel_port.Text = "Port"
        Me.raddropdownlist_port.Items.Add("TCP/IP")
        Me.raddropdownlist_port.Location = New System.Drawing.Point(120, 23)
        Me.raddropdownlist_port.Name = "raddropdownlist_port"
        Me.raddropdownlist_port.SelectedIndex = 0
        Me.raddropdownlist_port.Size = New System.Drawing.Size(150, 20)
        Me.radpanel_tcp.Controls.Add(Me.GetLocalIp_btn)
        Me.radpanel_tcp.Controls.Add(Me.radtextbox_ipaddress)
        Me.radpanel_tcp.Controls.Add(Me.RadLabel3)
        Me.radpanel_tcp.Controls.Add(Me.radtetxbox_searchmask)
        Me.radpanel_tcp.Location = New System.Drawing.Point(10, 50)
        Me.radpanel_tcp.Name = "radpanel_tcp"
        Me.radpanel_tcp.Size = New System.Drawing.Size(370, 65)
        Me.GetLocalIp_btn.Location = New System.Drawing.Point(5, 5)
        Me.GetLocalIp_btn.Name = "GetLocalIp_btn"
        Me.GetLocalIp_btn.Size = New System.Drawing.Size(100, 24)
        Me.GetLocalIp_btn.Text = "Local IP"
        Me.radtextbox_ipaddress.Location = New System.Drawing.Point(110, 7)
        Me.radtextbox_ipaddress.Name = "radtextbox_ipaddress"
        Me.radtextbox_ipaddress.Size = New System.Drawing.Size(150, 20)
        Me.RadLabel3.Location = New System.Drawing.Point(5, 38)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Text = "Search address"
        Me.radtetxbox_searchmask.Location = New System.Drawing.Point(110, 36)
        Me.radtetxbox_searchmask.Name = "radtetxbox_searchmask"
        Me.radtetxbox_searchmask.Size = New System.Drawing.Size(150, 20)
        Me.radbutton_search.Location = New System.Drawing.Point(210, 125)
        Me.radbutton_search.Name = "radbutton_search"
        Me.radbutton_search.Size = New System.Drawing.Size(80, 24)
        Me.radbutton_search.Text = "Search"
        Me.radbutton_return.Location = New System.Drawing.Point(300, 125)
        Me.radbutton_return.Name = "radbutton_return"
        Me.radbutton_return.Size = New System.Drawing.Size(80, 24)
        Me.radbutton_return.Text = "Back"
        Me.radtreeview_controller.Location = New System.Drawing.Point(10, 160)
        Me.radtreeview_controller.Name = "radtreeview_controller"
        Me.radtreeview_controller.Size = New System.Drawing.Size(370, 230)
        '
        'rightclick_menu
        '
        Me.rightclick_menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.setascontroller_item, Me.viewhomepage_item, Me.setipaddress_item})
        Me.rightclick_menu.Name = "rightclick_menu"
        Me.setascontroller_item.Name = "setascontroller_item"
        Me.setascontroller_item.Text = "Set as controller"
        Me.viewhomepage_item.Name = "viewhomepage_item"
        Me.viewhomepage_item.Text = "View homepage"
        Me.setipaddress_item.Name = "setipaddress_item"
        Me.setipaddress_item.Text = "Set IP address"
        '
        'frmSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(414, 460)
        Me.Controls.Add(Me.RadPageView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSearch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Connect"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents radgroupbox_search As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents radbutton_return As Telerik.WinControls.UI.RadButton
    Friend WithEvents radbutton_search As Telerik.WinControls.UI.RadButton
    Friend WithEvents radtreeview_controller As Telerik.WinControls.UI.RadTreeView
    Friend WithEvents radlabel_port As Telerik.WinControls.UI.RadLabel
    Friend WithEvents raddropdownlist_port As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents radpanel_tcp As Telerik.WinControls.UI.RadPanel
    Friend WithEvents radtextbox_ipaddress As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents radtetxbox_searchmask As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents GetLocalIp_btn As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents rightclick_menu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents setascontroller_item As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents viewhomepage_item As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents setipaddress_item As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Bind_btn As Telerik.WinControls.UI.RadButton
    Friend WithEvents Bind_list As Telerik.WinControls.UI.RadTreeView
    Friend WithEvents Bind_panel As System.Windows.Forms.Panel
    Friend WithEvents RadPageView1 As Telerik.WinControls.UI.RadPageView
    Friend WithEvents RadPageViewPage2 As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents RadPageViewPage1 As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents radgroupbox_type As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents txt_nodeID As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents Type_combo As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents radgroupbox_controller As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents radpageview_controller As Telerik.WinControls.UI.RadPageView
    Friend WithEvents Ethernet As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents Timeout As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Port As Telerik.WinControls.UI.RadLabel
    Friend WithEvents IP As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txt_timeout As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txt_port As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txt_IP As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents COM_port As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents BaudeRate_combo As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents COMport_combo As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents radbutton_ok As Telerik.WinControls.UI.RadButton
    Friend WithEvents radbutton_cancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents DataBits_combo As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Parity_combo As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents StopBits_combo As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Handshake_combo As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadButton_Refresh As Telerik.WinControls.UI.RadButton


End Class
