' Runs a flowchart editor form on the MindFusion diagram control. On load it repairs the folder
' settings, shows frmMain as a gate and loads default.xml with "main" as the first page, then
' hooks the diagram events to the handlers below. CreateLink decides which links may exist: START
' and END nodes have fixed rules, and "ifgoto" nodes get at most two outgoing links labelled true
' and false. contLinkIf is shared by CreateLink and DeleteLink. Node clicks and deactivation keep
' the property grid and the info panel in step with the selection.
Imports MindFusion.Diagramming

Partial Public Class frmDiagram
    Inherits System.Windows.Forms.Form

    Private Property BPnode As ShapeNode
    Private Property pathFile As String
    Private Property listViewItem As System.Windows.Forms.ListViewItem
    Private Property contLinkIf As Integer
    Private Property defaultcolor As MindFusion.Drawing.Brush
    Private Property registerLenth As Integer
    Private Property selected As NodeProps
    Private Property OverlayLogPanel As Boolean?

    Private Sub FrmDiagramClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The prompt appears only for unsaved changes and only when closeMain is False, so an exit
        ' after the frmMain dialog is cancelled closes without asking.
        If tabbeddiagramview_graph.Document.Dirty And closeMain = False Then
            Dim txt As String = MsgBox(GetResource("822"), MsgBoxStyle.YesNoCancel)
            ' Yes saves, and a SaveDiagram result of 0 keeps the form open; Cancel keeps it open;
            ' No closes without saving.
            If txt = MsgBoxResult.Yes Then
                If SaveDiagram() = 0 Then e.Cancel = True
            ElseIf txt = MsgBoxResult.Cancel Then
                e.Cancel = True
            End If
        End If

    End Sub

    Private Sub LoadFrmDiagram(sender As Object, e As EventArgs) Handles MyBase.Load
        ' If the Xml folder is missing, every stored path is rebuilt under the executable's
        ' folder, then saved and reloaded.
        If Not IO.Directory.Exists(My.Settings.DirectoryXml) Then
            Dim mainPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
            My.Settings.DirectoryXml = mainPath + "\Xml\"
            My.Settings.DirectoryFiles = mainPath + "\Files\"
            My.Settings.Directory = mainPath + "\"
            My.Settings.DirectoryLogFiles = mainPath + "\logs\"
            My.Settings.DirectoryScheduler = mainPath + "\scheduler\"
            My.Settings.IconaBreakpoint = mainPath + "\Images\icons\stop.png"
            My.Settings.IconaCommento = mainPath + "\Images\icons\note.png"
            My.Settings.Save()
            My.Settings.Reload()
        End If
        MindFusion.Licensing.LicenseManager.AddLicense("YOUR-MINDFUSION-LICENSE-KEY")
        tabbeddiagramview_graph.LicenseKey = "YOUR-MINDFUSION-LICENSE-KEY"
        frm = Me
        ClearData(False)
        PulisciTabellaRegistriInUso()
        ' The form stays hidden while frmMain runs modally; cancelling that dialog sets closeMain
        ' so FormClosing skips its save prompt, then the application exits.
        Me.Visible = False
        Dim frmM As New frmMain()
        If frmM.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            closeMain = True
            System.Windows.Forms.Application.Exit()
            Exit Sub
        End If
        Me.Visible = True
        Me.Text = GetResource("42")
        Try
            ' The comment node classes must be registered before LoadFromXml so their saved items
            ' can be read back; any exception from registration is ignored and loading continues.
            Diagram.RegisterItemClass(GetType(NodeCommentoInfo), "NodeCommentoInfo", 1)
            Diagram.RegisterItemClass(GetType(NodeCommentoIcone), "NodeCommentoIcone", 1)
        Catch ex As Exception
        End Try

        ' Handlers are attached before the default diagram is loaded.
        Handler(tabbeddiagramview_graph.Diagram)
        Dim pathDefaultProj As String = My.Settings.DirectoryXml + "default.xml"
        ' The current page is titled "main" with a matching Tag, and the resulting state is
        ' written to temp.xml.
        tabbeddiagramview_graph.Diagram.LoadFromXml(pathDefaultProj)
        tabbeddiagramview_graph.CurrentPage.Title = "main"
        tabbeddiagramview_graph.CurrentPage.Tag = tabbeddiagramview_graph.CurrentPage.Title
        tabbeddiagramview_graph.SaveToXml(My.Settings.DirectoryXml + "temp.xml")
        tabbeddiagramview_graph.CurrentPage.ShowGrid = True
        tabbeddiagramview_graph.CurrentPage.GridStyle = GridStyle.Points
        LoadToolbar()
        LoadShapesFromXml()
        LoadRegister()
        LogPanel.Collapse()
        'rimettere main come primo diagramma tab:
        Dim diList As ObservableCollection(Of DiagramPage) = tabbeddiagramview_graph.Document.Pages
        ' The page titled "main" is moved to index 0 when another page comes first; the title
        ' check ignores case.
        If diList(0).Title.ToLower <> "main" Then
            Dim _page As DiagramPage = diList.Where(Function(page) page.Title.ToLower = "main").Select(Function(page) page).FirstOrDefault
            diList.Remove(_page)
            diList.Insert(0, _page)
        End If

        nodes = New DiagramNodeCollection
        Dim listaNodi As New DiagramNodeCollection
        For Each di In diList
            Dim ListaDinodi As DiagramNodeCollection = di.Nodes.Clone
            ' Each page is expected to hold START and END nodes with Id -1; setting None and then
            ' Move leaves only the move handle, and EasyMove lets them be dragged by their body.
            Dim nStart As ShapeNode = ListaDinodi.Where(Function(nodo) nodo.Id = -1 And DirectCast(nodo, ShapeNode).Text = "START").Select(Function(nodo) nodo).FirstOrDefault
            nStart.EnabledHandles = AdjustmentHandles.None
            nStart.EnabledHandles = AdjustmentHandles.Move
            nStart.HandlesStyle = HandlesStyle.EasyMove

            Dim nEnd As ShapeNode = ListaDinodi.Where(Function(nodo) nodo.Id = -1 And DirectCast(nodo, ShapeNode).Text = "END").Select(Function(nodo) nodo).FirstOrDefault
            nEnd.EnabledHandles = AdjustmentHandles.None
            nEnd.EnabledHandles = AdjustmentHandles.Move
            nEnd.HandlesStyle = HandlesStyle.EasyMove
        Next

        ' lineslist is serialized as a List(Of RegisterLine) with the root element
        ' ArrayOfRegisterLineSaveOpen, replacing RegisterLineSaveOpen.xml.
        Dim root As New System.Xml.Serialization.XmlRootAttribute
        root.ElementName = "ArrayOfRegisterLineSaveOpen"
        Dim xmlSerializer As New System.Xml.Serialization.XmlSerializer(GetType(List(Of RegisterLine)), root)
        Dim writer As New System.IO.StreamWriter((My.Settings.DirectoryXml) + "RegisterLineSaveOpen.xml")
        xmlSerializer.Serialize(writer, lineslist)
        writer.Close()

    End Sub

    Private Sub Handler(ByRef d As Diagram)
        AddHandler d.LinkCreating, AddressOf CreateLink
        AddHandler d.LinkDeleting, AddressOf DeleteLink
        AddHandler d.NodeDeactivated, AddressOf NodeDeactivated
        AddHandler d.NodeClicked, AddressOf NodeActivated
        AddHandler d.NodePointed, AddressOf NodePointed
        AddHandler d.NodeDoubleClicked, AddressOf NodeDoubleClicked
        AddHandler d.NodeDeleting, AddressOf NodeDeleting
        AddHandler d.NodeDeleted, AddressOf NodeDeleted
        AddHandler d.Clicked, AddressOf ClickMouse
        ' RouteLinks is set on the tabbed view's diagram, not on the d parameter.
        tabbeddiagramview_graph.Diagram.RouteLinks = True
    End Sub

    Private Sub ClickMouse(sender As Object, e As DiagramEventArgs)
        ' A right click on the diagram background opens the same context menu used for nodes, at
        ' the cursor.
        If e.MouseButton = System.Windows.Forms.MouseButtons.Right Then
            RightclickNodes_Menu.Show(System.Windows.Forms.Control.MousePosition)
        End If
    End Sub



    Private Sub CreateLink(sender As Object, e As LinkValidationEventArgs)
        ' Every new link starts with a thin black pen; comment icon nodes keep it and bypass all
        ' the rules below.
        e.Link.Pen = New MindFusion.Drawing.Pen(System.Drawing.Color.Black)
        e.Link.Pen.Width = 0.5
        If TypeOf e.Origin Is NodeCommentoIcone Then Exit Sub
        ' Rejected links are those leaving END, those entering START, a direct START to END link,
        ' and a link that loops back to its own node unless that node is "ifgoto".
        If DirectCast(e.Origin, ShapeNode).Id = -1 And DirectCast(e.Origin, ShapeNode).Text = "END" Then
            e.Cancel = True
            Exit Sub
        ElseIf DirectCast(e.Destination, ShapeNode).Id = -1 And DirectCast(e.Destination, ShapeNode).Text = "START" Then
            e.Cancel = True
            Exit Sub
        ElseIf (DirectCast(e.Origin, ShapeNode).Id = -1 And DirectCast(e.Origin, ShapeNode).Text = "START") And (DirectCast(e.Destination, ShapeNode).Id = -1 And DirectCast(e.Destination, ShapeNode).Text = "END") Then
            e.Cancel = True
            Exit Sub
        ElseIf e.Origin Is e.Destination And DirectCast(e.Origin, ShapeNode).Tag <> "ifgoto" Then
            e.Cancel = True
            Exit Sub
        End If
        ' A node that is not "ifgoto" allows only one outgoing link per origin anchor point, so a
        ' second link from the same anchor is cancelled.
        If DirectCast(e.Origin, ShapeNode).Tag <> "ifgoto" Then
            For Each _link In e.Link.Origin.OutgoingLinks
                If _link.OriginAnchor = e.Link.OriginAnchor Then
                    e.Cancel = True
                    Exit Sub
                End If
            Next
        ElseIf DirectCast(e.Origin, ShapeNode).Tag = "ifgoto" Then
            ' contLinkIf is recounted from zero here, and the link is cancelled once two outgoing
            ' links are found; last keeps the text of the final link seen.
            contLinkIf = 0
            Dim last As String = ""
            For Each _link In e.Link.Origin.OutgoingLinks
                last = _link.Text
                contLinkIf += 1
                If contLinkIf = 2 Then
                    e.Cancel = True
                    Exit Sub
                End If
            Next
            ' Example: with no outgoing links, last is "" and the new link becomes a green "true";
            ' with one existing "true" link, it becomes a red "false".
            If last = "" Or last = "false" Then
                e.Link.Text = "true"
                e.Link.Pen = New MindFusion.Drawing.Pen(System.Drawing.Color.Green)
                e.Link.Pen.Width = 0.8
                e.Link.HeadBrush = New MindFusion.Drawing.SolidBrush(System.Drawing.Color.Green)
            Else
                e.Link.Text = "false"
                e.Link.Pen = New MindFusion.Drawing.Pen(System.Drawing.Color.Red)
                e.Link.Pen.Width = 0.8
                e.Link.HeadBrush = New MindFusion.Drawing.SolidBrush(System.Drawing.Color.Red)
            End If
        End If
    End Sub

    Private Sub DeleteLink(sender As Object, e As LinkValidationEventArgs)
        ' CreateLink resets contLinkIf before every "ifgoto" count, so this decrement only lasts
        ' until the next link is created.
        contLinkIf -= 1
    End Sub

    Private Sub NodeDeactivated(ByVal sender As Object, ByVal e As MindFusion.Diagramming.NodeEventArgs)
        ' Clearing the grid and the selected backing field together keeps edits from reaching a
        ' node that is no longer active.
        radpropertygrid_nodes.SelectedObject = Nothing
        _selected = Nothing
    End Sub

    Private Sub NodeActivated(ByVal sender As Object, ByVal e As MindFusion.Diagramming.NodeEventArgs)
        If e.MouseButton = System.Windows.Forms.MouseButtons.Right Then
            RightclickNodes_Menu.Show(System.Windows.Forms.Control.MousePosition)
        End If
        ' An empty parent ID skips the panel update; otherwise plain shape and info nodes print
        ' node info, and icon comment nodes print their comment.
        Dim s As String = GetParentNodeID(e.Node)
        If s <> String.Empty Then
            If TypeOf e.Node Is MindFusion.Diagramming.ShapeNode Or TypeOf e.Node Is NodeCommentoInfo Then
                StampaInfoNodoSuPannello(s)
            ElseIf TypeOf e.Node Is NodeCommentoIcone Then
                StampaCommentoNodoSuPannello(s)
            End If
        End If
    End Sub


End Class
