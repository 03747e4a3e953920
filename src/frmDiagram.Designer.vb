Partial Public Class frmDiagram

    'Richiesto da Progettazione Windows Form
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ribbonbar_toolbar = New Telerik.WinControls.UI.RadRibbonBar()
        Me.RadRibbonBarGroup1 = New Telerik.WinControls.UI.RadRibbonBarGroup()
        Me.RadMenuSeparatorItem1 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.statusbar_general = New Telerik.WinControls.UI.RadStatusStrip()
        Me.RadLabelElement1 = New Telerik.WinControls.UI.RadLabelElement()
        Me.RadLabelElement2 = New Telerik.WinControls.UI.RadLabelElement()
        Me.RadLabelElement3 = New Telerik.WinControls.UI.RadLabelElement()
        Me.RadLabelElement4 = New Telerik.WinControls.UI.RadLabelElement()
        Me.RadProgressBarElement1 = New Telerik.WinControls.UI.RadProgressBarElement()
        Me.RadSplitContainer1 = New Telerik.WinControls.UI.RadSplitContainer()
        Me.SplitPanel1 = New Telerik.WinControls.UI.SplitPanel()
        Me.RadSplitContainer2 = New Telerik.WinControls.UI.RadSplitContainer()
        Me.SplitPanel4 = New Telerik.WinControls.UI.SplitPanel()
        Me.radpageview_shapelist = New Telerik.WinControls.UI.RadPageView()
        Me.SplitPanel5 = New Telerik.WinControls.UI.SplitPanel()
        Me.radpropertygrid_nodes = New Telerik.WinControls.UI.RadPropertyGrid()
        Me.SplitPanel2 = New Telerik.WinControls.UI.SplitPanel()
        Me.tabbeddiagramview_graph = New MindFusion.Diagramming.WinForms.TabbedDiagramView()
        Me.ZoomControl1 = New MindFusion.Common.WinForms.ZoomControl()
        Me.SplitPanel6 = New Telerik.WinControls.UI.SplitPanel()
        Me.LogPanel = New Telerik.WinControls.UI.RadCollapsiblePanel()
        Me.radtreeview_log = New Telerik.WinControls.UI.RadTreeView()
        Me.SplitPanel3 = New Telerik.WinControls.UI.SplitPanel()
        Me.SplitPanel7 = New Telerik.WinControls.UI.SplitPanel()
        Me.RefreshButton = New Telerik.WinControls.UI.RadButton()
        Me.WatchButton = New Telerik.WinControls.UI.RadButton()
        Me.LogButton = New Telerik.WinControls.UI.RadButton()
        Me.web_page_btn = New Telerik.WinControls.UI.RadButton()
        Me.datagridview_register = New System.Windows.Forms.DataGridView()
        Me.RightclickNodes_Menu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelContainer = Me.LogPanel.PanelContainer
        Me.SuspendLayout()
        '
        'ribbonbar_toolbar
        '
        Me.ribbonbar_toolbar.Dock = System.Windows.Forms.DockStyle.Top
        Me.ribbonbar_toolbar.Name = "ribbonbar_toolbar"
        '
        'statusbar_general
        '
        Me.statusbar_general.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.statusbar_general.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadLabelElement1, Me.RadLabelElement2, Me.RadLabelElement3, Me.RadLabelElement4, Me.RadProgressBarElement1})
        Me.statusbar_general.Name = "statusbar_general"
        '
        'RadSplitContainer1: palette and properties, diagram, log, registers
        '
        Me.RadSplitContainer1.Controls.Add(Me.SplitPanel1)
        Me.RadSplitContainer1.Controls.Add(Me.SplitPanel2)
        Me.RadSplitContainer1.Controls.Add(Me.SplitPanel6)
        Me.RadSplitContainer1.Controls.Add(Me.SplitPanel3)
        Me.RadSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadSplitContainer1.Name = "RadSplitContainer1"
        Me.SplitPanel1.Name = "SplitPanel1"
        Me.SplitPanel1.SizeInfo.AbsoluteSize = New System.Drawing.Size(200, 0)
        Me.SplitPanel1.Controls.Add(Me.RadSplitContainer2)
        Me.RadSplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.RadSplitContainer2.Controls.Add(Me.SplitPanel4)
        Me.RadSplitContainer2.Controls.Add(Me.SplitPanel5)
        Me.RadSplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadSplitContainer2.Name = "RadSplitContainer2"
        Me.SplitPanel4.Name = "SplitPanel4"
        Me.SplitPanel4.Controls.Add(Me.radpageview_shapelist)
        Me.radpageview_shapelist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.radpageview_shapelist.Name = "radpageview_shapelist"
        Me.SplitPanel5.Name = "SplitPanel5"
        Me.SplitPanel5.Controls.Add(Me.radpropertygrid_nodes)
        Me.radpropertygrid_nodes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.radpropertygrid_nodes.Name = "radpropertygrid_nodes"
        '
        'SplitPanel2: the diagram and its zoom
        '
        Me.SplitPanel2.Name = "SplitPanel2"
        Me.SplitPanel2.Controls.Add(Me.tabbeddiagramview_graph)
        Me.SplitPanel2.Controls.Add(Me.ZoomControl1)
        Me.tabbeddiagramview_graph.AllowDrop = True
        Me.tabbeddiagramview_graph.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabbeddiagramview_graph.Name = "tabbeddiagramview_graph"
        Me.ZoomControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ZoomControl1.Name = "ZoomControl1"
        Me.ZoomControl1.Target = Me.tabbeddiagramview_graph
        '
        'SplitPanel6: the log panel
        '
        Me.SplitPanel6.Name = "SplitPanel6"
        Me.SplitPanel6.SizeInfo.AbsoluteSize = New System.Drawing.Size(253, 0)
        Me.SplitPanel6.Controls.Add(Me.LogPanel)
        Me.LogPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.LogPanel.Size = New System.Drawing.Size(250, 400)
        Me.LogPanel.HeaderText = "Log"
        Me.LogPanel.Name = "LogPanel"
        Me.LogPanel.PanelContainer.Controls.Add(Me.radtreeview_log)
        Me.radtreeview_log.Dock = System.Windows.Forms.DockStyle.Fill
        Me.radtreeview_log.Name = "radtreeview_log"
        '
        'SplitPanel3: the registers
        '
        Me.SplitPanel3.Name = "SplitPanel3"
        Me.SplitPanel3.SizeInfo.AbsoluteSize = New System.Drawing.Size(330, 0)
        Me.SplitPanel3.Controls.Add(Me.datagridview_register)
        Me.SplitPanel3.Controls.Add(Me.SplitPanel7)
        Me.SplitPanel7.Name = "SplitPanel7"
        Me.SplitPanel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.SplitPanel7.Size = New System.Drawing.Size(330, 30)
        Me.SplitPanel7.Controls.Add(Me.RefreshButton)
        Me.SplitPanel7.Controls.Add(Me.WatchButton)
        Me.SplitPanel7.Controls.Add(Me.LogButton)
        Me.SplitPanel7.Controls.Add(Me.web_page_btn)
        Me.RefreshButton.Location = New System.Drawing.Point(3, 3)
        Me.RefreshButton.Name = "RefreshButton"
        Me.RefreshButton.Size = New System.Drawing.Size(75, 24)
        Me.RefreshButton.Text = "Refresh"
        Me.WatchButton.Location = New System.Drawing.Point(81, 3)
        Me.WatchButton.Name = "WatchButton"
        Me.WatchButton.Size = New System.Drawing.Size(75, 24)
        Me.WatchButton.Text = "Watch"
        Me.LogButton.Location = New System.Drawing.Point(159, 3)
        Me.LogButton.Name = "LogButton"
        Me.LogButton.Size = New System.Drawing.Size(75, 24)
        Me.LogButton.Text = "Show Log"
        Me.web_page_btn.Location = New System.Drawing.Point(237, 3)
        Me.web_page_btn.Name = "web_page_btn"
        Me.web_page_btn.Size = New System.Drawing.Size(75, 24)
        Me.web_page_btn.Text = "Web"
        Me.datagridview_register.AllowUserToAddRows = False
        Me.datagridview_register.AllowUserToDeleteRows = False
        Me.datagridview_register.Dock = System.Windows.Forms.DockStyle.Fill
        Me.datagridview_register.Name = "datagridview_register"
        Me.datagridview_register.ReadOnly = True
        Me.datagridview_register.RowHeadersVisible = False
        Me.datagridview_register.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'RightclickNodes_Menu
        '
        Me.RightclickNodes_Menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.DeleteToolStripMenuItem})
        Me.RightclickNodes_Menu.Name = "RightclickNodes_Menu"
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Text = "Copy"
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.Text = "Paste"
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'frmDiagram
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1200, 760)
        Me.Controls.Add(Me.RadSplitContainer1)
        Me.Controls.Add(Me.statusbar_general)
        Me.Controls.Add(Me.ribbonbar_toolbar)
        Me.KeyPreview = True
        Me.Name = "frmDiagram"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
