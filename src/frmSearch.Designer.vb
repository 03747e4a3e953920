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
    Friend WithEvents searchsubnodes_item As System.Windows.Forms.ToolStripMenuItem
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
