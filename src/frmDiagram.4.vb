' Builds and maintains the form's diagram editor from XML files in the configured XML directory.
' The toolbar, register table and shape palette are loaded from firmware-specific files when they
' exist, with generic files as the fallback. Palette items are dragged onto the diagram: the item
' is remembered in the listViewItem field when the drag leaves the list and is read again on drop.
' Deleting a node also removes its comment nodes and its entry in Dati.xml. ClearData resets the
' data files to empty roots with the element names the loaders here expect.
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports MindFusion.Common
Imports MindFusion.Common.WinForms
Imports MindFusion.Diagramming
Imports MindFusion.Diagramming.WinForms
Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Partial Public Class frmDiagram
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs after a node is gone and removes every node whose Id, with "commentInfo" or
    ''' "commentIcone" removed, equals the deleted node's base id. For example, deleting node "12"
    ''' removes the nodes "commentInfo12" and "commentIcone12".
    ''' </summary>
    Public Sub NodeDeleted(ByVal sender As Object, ByVal e As MindFusion.Diagramming.NodeEventArgs)
        ' The handler is detached while removing the comment nodes, so that any NodeDeleted those
        ' removals raise is not handled here again; it is attached once more at the end.
        RemoveHandler CType(sender, Diagram).NodeDeleted, AddressOf NodeDeleted

        'elimina anche il commento associato ovvero il nodo con id uguale al nodo eliminato 
        Dim nodotag As String = CStr(e.Node.Id)
        ' Comment nodes carry their owner's id with a prefix, so stripping the prefix gives the
        ' owner's id. A plain node keeps its own id.
        If TypeOf e.Node Is NodeCommentoIcone Then
            nodotag = e.Node.Id.ToString.Replace("commentIcone", "")
        ElseIf TypeOf e.Node Is NodeCommentoInfo Then
            nodotag = e.Node.Id.ToString.Replace("commentInfo", "")
        Else
            nodotag = e.Node.Id.ToString
        End If

        ' Matches are gathered first and removed afterwards, because removing from Nodes while
        ' enumerating it would break the For Each.
        Dim AllCommentNodes As New List(Of Object)
        For Each node As DiagramNode In tabbeddiagramview_graph.Diagram.Nodes 'cicla tutti i nodi
            If (node.Id = nodotag _
                Or node.Id.ToString.Replace("commentInfo", "") = nodotag) _
                Or node.Id.ToString.Replace("commentIcone", "") = nodotag Then
                AllCommentNodes.Add(node)
            End If
        Next

        For Each commentNode As Object In AllCommentNodes
            tabbeddiagramview_graph.Diagram.Nodes.Remove(commentNode)
        Next

        AddHandler CType(sender, Diagram).NodeDeleted, AddressOf NodeDeleted
    End Sub

    ''' <summary>
    ''' Runs before a node is deleted: it either cancels the deletion or removes the matching nodo
    ''' entry from Dati.xml.
    ''' </summary>
    Public Sub NodeDeleting(ByVal sender As Object, ByVal e As MindFusion.Diagramming.NodeEventArgs)
        ' Id "-1", the "return" tag and any id containing "comment" make the node undeletable, so
        ' comment nodes can only leave through NodeDeleted of their owner.
        If e.Node.Id IsNot Nothing AndAlso (e.Node.Id.ToString = "-1" Or e.Node.Tag = "return" Or e.Node.Id.ToString.Contains("comment")) Then
            ' The args are cast to NodeValidationEventArgs, so this handler must be wired to an
            ' event that passes that type.
            CType(e, NodeValidationEventArgs).Cancel = True
            Exit Sub

        End If

        'elimina anche il commento associato ovvero il nodo con id uguale al nodo eliminato 
        Dim nodotag As String = e.Node.Id.ToString
        If TypeOf e.Node Is NodeCommentoIcone Then
            nodotag = e.Node.Id.ToString.Replace("commentIcone", "")
        ElseIf TypeOf e.Node Is NodeCommentoInfo Then
            nodotag = e.Node.Id.ToString.Replace("commentInfo", "")
        Else
            nodotag = e.Node.Id.ToString
        End If

        ' Dati.xml is only edited when the diagram's active item has an Id; the entry removed is
        ' still chosen by the deleted node's id.
        If CType(sender, Diagram).ActiveItem.Id IsNot Nothing Then
            'cancelliamo l'evento dal file Dati.xml

            Dim xmlDati As New XmlDocument
            xmlDati.XmlResolver = Nothing
            Dim fileNameDati As String = My.Settings.DirectoryXml & "Dati.xml"
            xmlDati.Load(fileNameDati)


            Dim root As XmlElement = xmlDati.SelectSingleNode("descendant::dati")
            Dim elemList As XmlNodeList = xmlDati.SelectNodes("dati/nodo")
            For Each node As XmlElement In elemList
                ' Every dati/nodo element whose id attribute equals the node id is removed, so
                ' duplicate entries all go.
                If node.GetAttribute("id") = nodotag Then
                    root.RemoveChild(node)
                End If
            Next

            xmlDati.Save(fileNameDati)
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds lineslist and the register grid. Defaults come from the firmware's RegisterLine
    ''' file, and names and types saved in RegisterLineSaveOpen.xml are laid over them.
    ''' </summary>
    Private Sub LoadRegister()

        Dim lineslistsalvate As New List(Of RegisterLine)
        ' The root name must match the one ClearData writes to RegisterLineSaveOpen.xml, or
        ' deserialization fails.
        Dim serializer As New XmlSerializer(GetType(List(Of RegisterLine)), New XmlRootAttribute With {.ElementName = "ArrayOfRegisterLineSaveOpen"})
        ' Declare an object variable of the type to be deserialized.
        Dim reader As New StreamReader(My.Settings.DirectoryXml & "RegisterLineSaveOpen.xml")
        ' Use the Deserialize method to restore the object's state.
        lineslistsalvate = DirectCast(serializer.Deserialize(reader), List(Of RegisterLine))
        reader.Close()

        lineslist.Clear()

        ''''''''''carica firmware e apre file XML attuale
        devFirmware = getFirmwareCode()
        Dim xmlTD As New XmlDocument
        xmlTD.XmlResolver = Nothing
        Dim nomefile As String = My.Settings.DirectoryXml & "RegisterLine-" & devFirmware & ".xml"
        If Not File.Exists(nomefile) Then
            nomefile = My.Settings.DirectoryXml & "RegisterLine.xml"
        End If
        xmlTD.Load(nomefile)

        ' The num attributes of indirizzi, programma and indirizzi_fissi give the register count,
        ' the program end and how many leading addresses are fixed.
        registerLenth = CInt(xmlTD.GetElementsByTagName("indirizzi").Item(0).Attributes("num").Value)
        Generic.NumeroRegistri = registerLenth

        Generic.num_fine_programma = CInt(xmlTD.GetElementsByTagName("programma").Item(0).Attributes("num").Value)

        ' VetRAM gets exactly num_fine_programma elements, indexed 0 to num_fine_programma - 1.
        ReDim VetRAM(0 To Generic.num_fine_programma - 1)

        Dim numindirizzifissi As Integer = CInt(xmlTD.GetElementsByTagName("indirizzi_fissi").Item(0).Attributes("num").Value)

        'popola linelist e se gli indirizzi sono fissi li legge
        For i As Integer = 0 To registerLenth - 1
            ' Each register starts as "%R" plus its index, type Int, editable, value "0" and no
            ' name.
            Dim line As New RegisterLine
            line.Address = "%R" + i.ToString
            line.RegisterType = RegisterLine.RegisterAddressType.Int
            line.Editable = RegisterLine.RegisterEditable.enabled
            Dim elem As XmlNodeList = xmlTD.SelectNodes("/registro/indirizzi_fissi/indirizzo[@id='" + i.ToString + "']")
            line.ActualVal = "0"
            line.ShowVal = "0"
            line.Name = ""
            ' Overrides apply only when exactly one indirizzo has this id; zero or several matches
            ' leave the defaults.
            If elem.Count = 1 Then
                line.Name = elem(0).Attributes("name").Value
                line.ActualVal = elem(0).Attributes("value").Value
                line.ShowVal = elem(0).Attributes("value").Value
                ' Type and edit are matched by enum member name; if nothing matches, the default
                ' set above remains.
                For Each tip As RegisterLine.RegisterAddressType In System.Enum.GetValues(GetType(RegisterLine.RegisterAddressType))
                    If tip.ToString = elem(0).Attributes("type").Value Then
                        line.RegisterType = tip
                    End If
                Next
                For Each ed As RegisterLine.RegisterEditable In System.Enum.GetValues(GetType(RegisterLine.RegisterEditable))
                    If ed.ToString = elem(0).Attributes("edit").Value Then
                        line.Editable = ed
                    End If
                Next
                If DirectCast(elem(0), Xml.XmlElement).HasAttribute("backcolor") Then

                    ' Color.FromName is reached through the form's BackColor property. An
                    ' unrecognised name yields a color that is not a known color.
                    line.BackColor = BackColor.FromName(elem(0).Attributes("backcolor").Value)

                Else

                    line.BackColor = New Color

                End If
            End If
            ' Saved names and types apply only to non-fixed addresses that the saved list covers.
            ' With 10 fixed addresses, 50 saved lines and 100 registers, indices 10 to 49 take
            ' saved values, while 0 to 9 and 50 to 99 keep the XML values.
            If lineslistsalvate.Count <> 0 And i >= numindirizzifissi And i < lineslistsalvate.Count Then
                line.Name = lineslistsalvate(i).Name
                line.RegisterType = lineslistsalvate(i).RegisterType
            End If
            lineslist.Add(line)
        Next
        ' Setting DataSource to Nothing first forces the grid to rebind to the refilled list and
        ' regenerate its columns.
        datagridview_register.DataSource = Nothing
        datagridview_register.DataSource = lineslist

        ' Columns are hidden by position, so the order of RegisterLine's bound properties decides
        ' what disappears; column 7 still feeds the row colors below.
        datagridview_register.Columns(2).Visible = False
        datagridview_register.Columns(4).Visible = False
        datagridview_register.Columns(6).Visible = False
        datagridview_register.Columns(7).Visible = False

        ColoraBackgroundRegistro()

        datagridview_register.Refresh()
    End Sub


    ''' <summary>
    ''' Paints each grid row with the color held in its hidden column 7. It must run after binding,
    ''' because the rows exist only then.
    ''' </summary>
    Private Sub ColoraBackgroundRegistro()

        For Each row As DataGridViewRow In datagridview_register.Rows
            If Not row.Cells(7).Value Is Nothing Then
                ' Assigns the cell's boxed value directly as a Color, so column 7 must hold Color
                ' values.
                row.DefaultCellStyle.BackColor = row.Cells(7).Value
            End If
        Next


    End Sub


    ''' <summary>
    ''' Rebuilds the ribbon from the toolbar XML, with tabs, groups and buttons nested as in the
    ''' file. Every Text attribute is a resource key resolved through Generic.GetResource.
    ''' </summary>
    Private Sub LoadToolbar()

        ribbonbar_toolbar.CommandTabs.Clear()


        ''''''''''carica firmware e apre file XML attuale
        devFirmware = getFirmwareCode()
        Dim xml As New XmlDocument
        xml.XmlResolver = Nothing
        Dim nomefile As String = My.Settings.DirectoryXml & "Toolbar-" & devFirmware & ".xml"
        If Not File.Exists(nomefile) Then
            nomefile = My.Settings.DirectoryXml & "Toolbar.xml"
        End If
        xml.Load(nomefile)


        Dim root As XmlNodeList = xml.SelectNodes("/RibbonBar/ApplicationMenu")
        Dim tablist As XmlNodeList = xml.SelectNodes("/RibbonBar/Tab")
        For Each tabnode As XmlElement In tablist 'cicla le varie TAB
            Dim tab As RibbonTab = New RibbonTab()
            tab.Text = Generic.GetResource(tabnode.GetAttribute("Text"))
            tab.Padding = New System.Windows.Forms.Padding(40, 3, 40, 3)

            For Each groupnode As XmlElement In tabnode.ChildNodes 'cicla i vari gruppi nella tab
                Dim group As RadRibbonBarGroup = New RadRibbonBarGroup()
                group.Text = Generic.GetResource(groupnode.GetAttribute("Text"))

                ' Each group is fixed at a height of 70, since its min and max sizes are equal.
                Dim grsize As Size
                grsize.Height = 70
                group.MinSize = grsize
                group.MaxSize = grsize


                For Each buttonnode As XmlElement In groupnode.ChildNodes  'cicla i bottoni
                    Dim button As RadButtonElement = New RadButtonElement()
                    button.Text = Generic.GetResource(buttonnode.GetAttribute("Text"))
                    button.ToolTipText = Generic.GetResource(buttonnode.GetAttribute("Text"))
                    ' The Event attribute is stored in Tag; every button shares the ClickMenu
                    ' click handler, which can tell buttons apart by this tag.
                    button.Tag = buttonnode.GetAttribute("Event") 'per capire quando deve chiamare sub
                    Select Case button.Tag
                        Case "Copy"
                            button.Shortcuts.Add(New RadShortcut(Keys.Control, Keys.C)) 'ctrl+c
                        Case "Paste"
                            button.Shortcuts.Add(New RadShortcut(Keys.Control, Keys.V)) 'ctrl+v
                    End Select

                    ' The image from ImageUrl, taken relative to My.Settings.Directory, is
                    ' rescaled into a new 24x24 bitmap.
                    Dim icon As Bitmap = New Bitmap(LoadImage(My.Settings.Directory & buttonnode.GetAttribute("ImageUrl")), New Size(24, 24))

                    CType(button, RadButtonItem).Image = icon
                    CType(button, RadButtonItem).ImageAlignment = ContentAlignment.TopCenter
                    CType(button, RadButtonItem).TextAlignment = ContentAlignment.BottomCenter
                    AddHandler button.Click, AddressOf Me.ClickMenu

                    Dim size As Size
                    size.Width = 100
                    size.Height = 40
                    ' Equal min and max sizes lock every button at 100x40.
                    CType(button, RadButtonElement).MinSize = size
                    CType(button, RadButtonElement).MaxSize = size


                    group.Items.Add(button)

                Next

                tab.Items.Add(group)
                ' The comparison uses the raw resource key, not the translated text. Groups "22"
                ' and "24" are enabled only while RadLabelElement3 shows "Debug" and are kept in
                ' fields so other code can reach them.
                If groupnode.GetAttribute("Text") = "22" Then
                    group.Name = "DebugGroup"
                    If RadLabelElement3.Text = "Debug" Then
                        group.Enabled = True
                    Else
                        group.Enabled = False
                    End If


                    debugGroup = group
                End If

                If groupnode.GetAttribute("Text") = "24" Then
                    group.Name = "DownloadGroup"
                    If RadLabelElement3.Text = "Debug" Then
                        group.Enabled = True
                    Else
                        group.Enabled = False
                    End If
                    downloadGroup = group
                End If

            Next

            ribbonbar_toolbar.CommandTabs.Add(tab)
        Next


    End Sub

    ''' <summary>
    ''' Builds one palette page per shapelistbox and keeps only the functions listed in the device's
    ''' DefaultDati file. Pages left empty are dropped, and the device name is then recorded in
    ''' controller.xml.
    ''' </summary>
    Private Sub LoadShapesFromXml()
        Dim nomeDeviceSuFileXML As String = "Nessun Device Connesso"

        radpageview_shapelist.Pages.Clear()
        Dim xml As New XmlDocument
        xml.XmlResolver = Nothing
        Dim nomefile As String = My.Settings.DirectoryXml & My.Settings.FileXml
        xml.Load(nomefile)

        Dim sh As New ScriptHelper(New Diagram)

        Dim pieces As XmlNodeList = xml.SelectNodes("shapelistboxes/shapelistbox")
        For Each ribbon_tab As XmlElement In pieces
            'carica i gruppi come element di palette
            Dim groupname As String = Generic.GetResource(ribbon_tab.GetAttribute("displayName"))
            Dim groupcolor As String = ribbon_tab.GetAttribute("color")

            Dim page As New RadPageViewPage
            page.Text = groupname

            radpageview_shapelist.Pages.Add(page)

            Dim list As New ListView()
            page.Controls.Add(list)

            Dim List15 As ImageList = New ImageList()
            List15.ColorDepth = ColorDepth.Depth32Bit
            list.LargeImageList = List15

            ' Icon size follows the zoom; at a ZoomFactor of 150, images are 76 * 1.5 = 114 pixels
            ' square.
            list.LargeImageList.ImageSize = New Size(76 * (ZoomControl1.ZoomFactor / 100), 76 * (ZoomControl1.ZoomFactor / 100))

            AddHandler list.DragLeave, AddressOf listView1_DragLeave
            AddHandler list.ItemDrag, AddressOf listView1_ItemDrag

            For Each ribbon_group As XmlElement In ribbon_tab.ChildNodes
                'carica gli elementi come pulsanti
                Dim imageName As String = ribbon_group.GetAttribute("image")
                Dim funct As String = ribbon_group.GetAttribute("function")
                Dim displayname As String = Generic.GetResource(ribbon_group.GetAttribute("displayName"))


                ' Item images are loaded from the immagini\funzioni folder and keyed by the
                ' function name.
                Dim fileImage As Image = LoadImage(My.Settings.Directory & "immagini\funzioni\" & imageName)         'estrae immagine da file passato


                '''''''''''DETERMINA NOME DISPOSITIVO
                devFirmware = getFirmwareCode()


                '''''''''''carica default da file xml
                Dim xmlDef As New XmlDocument
                xmlDef.XmlResolver = Nothing
                ' The defaults file is reloaded for every palette item. If it cannot be loaded, a
                ' message is shown and the whole method returns, so later pages and the
                ' controller.xml update are skipped.
                Try
                    Dim nomefiledef As String = My.Settings.DirectoryXml & "DefaultDati-" & devFirmware & ".xml"
                    If Not File.Exists(nomefiledef) Then
                        nomefiledef = My.Settings.DirectoryXml & "DefaultDati.xml"
                    End If
                    xmlDef.Load(nomefiledef)
                Catch ex As Exception
                    MessageBox.Show(Generic.GetResource("807") & devFirmware)
                    Exit Sub
                End Try


                ' The device name is taken from each defaults file read, so after the loop it
                ' comes from the last one loaded.
                nomeDeviceSuFileXML = CType(xmlDef.SelectSingleNode("dati/azioni"), XmlElement).GetAttribute("name")


                Dim ncount As XmlNodeList = xmlDef.SelectNodes("dati/azioni/azione")
                ' An item is added once for each azione whose function attribute matches, so
                ' functions the device lacks never reach the palette.
                For Each e As XmlElement In ncount
                    If e.GetAttribute("function") = funct Then
                        List15.Images.Add(funct, fileImage)

                        Dim Item As New ListViewItem
                        Item.Text = displayname
                        Item.Tag = imageName
                        Item.ImageKey = funct 'index
                        list.Items.Add(Item)
                    End If
                Next

            Next

            list.AllowDrop = True
            list.Dock = DockStyle.Fill
            list.AutoSize = True
            list.Width = 200
        Next

        ' The loop walks backwards so that removing a page does not shift the indices still to be
        ' visited.
        For index As Integer = radpageview_shapelist.Pages.Count - 1 To 0 Step -1
            Dim page As RadPageViewPage = radpageview_shapelist.Pages(index)
            ' Relies on the ListView being the page's first control, as added when the page was
            ' built.
            Dim cc As ListView = CType(page.Controls(0), ListView)
            If cc.Items.Count = 0 Then
                radpageview_shapelist.Pages.Remove(page)
            End If
        Next

        'inserisce NAME in file controller.xml
        Dim xmlCtr As New XmlDocument
        xmlCtr.XmlResolver = Nothing
        Dim fileNameCtr As String = My.Settings.DirectoryXml & "controller.xml"
        xmlCtr.Load(fileNameCtr)

        Dim root As XmlElement = xmlCtr.SelectSingleNode("descendant::device")
        ' A new Name element is appended under device on each call; existing Name elements are not
        ' replaced.
        Dim newElem As XmlElement = xmlCtr.CreateNode(XmlNodeType.Element, "Name", "")
        newElem.SetAttribute("value", nomeDeviceSuFileXML)
        root.AppendChild(newElem)

        xmlCtr.Save(fileNameCtr)
    End Sub


    ''' <summary>
    ''' Starts a copy drag that carries the ListViewItem itself as its data.
    ''' </summary>
    Private Sub listView1_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs)
        CType(sender, ListView).DoDragDrop(e.Item, DragDropEffects.Copy)
    End Sub


    ''' <summary>
    ''' The selected item is remembered when the drag leaves the list, because the drop handler
    ''' reads this field instead of the drag data. This needs a selection, since SelectedItems(0) is
    ''' indexed.
    ''' </summary>
    Private Sub listView1_DragLeave(ByVal sender As Object, ByVal e As EventArgs)

        listViewItem = CType(sender, ListView).SelectedItems(0)

    End Sub

    ''' <summary>
    ''' Accepts the drag only when an item has been remembered and the data carries a ListViewItem.
    ''' </summary>
    Private Sub tabbeddiagramview_graph_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tabbeddiagramview_graph.DragEnter
        If listViewItem IsNot Nothing And e.Data.GetDataPresent(GetType(ListViewItem)) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub TabbedDiagramView_GraphDragDrop(sender As Object, e As DragEventArgs) Handles tabbeddiagramview_graph.DragDrop
        ' Converts the drop point from screen to view client coordinates, then scales it by the
        ' zoom and adds the scroll offset.
        Dim pt As Point = tabbeddiagramview_graph.PointToClient(New Point(e.X, e.Y))
        Dim scrollX As Single = tabbeddiagramview_graph.ScrollX
        Dim scrollY As Single = tabbeddiagramview_graph.ScrollY
        ' At zoom 100 fso is 3.8, so a drop at client (380, 190) with no scroll places a 20x20
        ' node at (100, 50).
        Dim fso As Single = CSng(3.8 * (ZoomControl1.ZoomFactor / 100))

        Dim node As ShapeNode = tabbeddiagramview_graph.Diagram.Factory.CreateShapeNode(pt.X / fso + scrollX, pt.Y / fso + scrollY, 20, 20)
        node.Shape = Shape.FromId("rectangle")
        ' Tag holds the function key and the image comes from the item's file name, both set when
        ' the palette was built.
        node.Tag = listViewItem.ImageKey
        node.Text = ""
        node.Image = LoadImage(My.Settings.Directory + "immagini\funzioni\" + listViewItem.Tag)
        node.ImageAlign = MindFusion.Drawing.ImageAlign.Stretch

        ' Clearing the handles and then setting Move leaves only moving enabled.
        node.EnabledHandles = MindFusion.Diagramming.AdjustmentHandles.None

        node.EnabledHandles = AdjustmentHandles.Move

        node.HandlesStyle = HandlesStyle.HatchHandles2

        ' A new node has no Id yet; it becomes the active item and is passed to NodeDoubleClicked
        ' as if it had been double-clicked.
        If node.Id Is Nothing Then
            tabbeddiagramview_graph.Diagram.ActiveItem = node

            NodeDoubleClicked(tabbeddiagramview_graph.Diagram, New MindFusion.Diagramming.NodeEventArgs(node))
        End If

    End Sub

    ''' <summary>
    ''' Overwrites each data file with a document holding only an empty root. The root names match
    ''' what the loaders query, such as "dati" for Dati.xml and "device" for controller.xml.
    ''' </summary>
    Private Sub ClearData(Optional ByVal dontClearControllerXml As Boolean = False)
        Try
            'Pulizia su file xml ''''''''''''

            Dim xmlDati As New XmlDocument
            Dim fileNameDati As String = My.Settings.DirectoryXml + "Dati.xml"
            Dim root As XmlElement = xmlDati.CreateNode(XmlNodeType.Element, "dati", "")
            xmlDati.AppendChild(root)
            xmlDati.Save(fileNameDati)

            Dim xmlvar As New XmlDocument
            fileNameDati = My.Settings.DirectoryXml + "Variabili.xml"
            root = xmlvar.CreateNode(XmlNodeType.Element, "ArrayOfVariabile", "")
            xmlvar.AppendChild(root)
            xmlvar.Save(fileNameDati)


            Dim xmlvarstring As New XmlDocument
            fileNameDati = My.Settings.DirectoryXml + "VariabiliString.xml"
            root = xmlvarstring.CreateNode(XmlNodeType.Element, "ArrayOfVariabileString", "")
            xmlvarstring.AppendChild(root)
            xmlvarstring.Save(fileNameDati)

            Dim xmlvartext As New XmlDocument
            fileNameDati = My.Settings.DirectoryXml + "VariabiliText.xml"
            root = xmlvartext.CreateNode(XmlNodeType.Element, "ArrayOfVariabileText", "")
            xmlvartext.AppendChild(root)
            xmlvartext.Save(fileNameDati)

            Dim xmlSchedule As New XmlDocument
            fileNameDati = My.Settings.DirectoryXml & "Scheduler.xml"
            root = xmlSchedule.CreateNode(XmlNodeType.Element, "ArrayOfScheduler", "")
            xmlSchedule.AppendChild(root)
            xmlSchedule.Save(fileNameDati)

            ' Passing True keeps controller.xml, including any device Name elements appended by
            ' LoadShapesFromXml.
            If dontClearControllerXml = False Then
                Dim xml As New XmlDocument
                fileNameDati = My.Settings.DirectoryXml & "controller.xml"
                root = xml.CreateNode(XmlNodeType.Element, "device", "")
                xml.AppendChild(root)
                xml.Save(fileNameDati)
            End If

            Dim xmlDisplayPage As New XmlDocument
            fileNameDati = My.Settings.DirectoryXml & "DisplayComponents.xml"
            root = xmlDisplayPage.CreateNode(XmlNodeType.Element, "ArrayOfDisplayPage", "")
            xmlDisplayPage.AppendChild(root)
            xmlDisplayPage.Save(fileNameDati)

            Dim xmlTables As New XmlDocument
            fileNameDati = My.Settings.DirectoryXml & "Tables.xml"
            root = xmlTables.CreateNode(XmlNodeType.Element, "ArrayOfTables", "")
            xmlTables.AppendChild(root)
            xmlTables.Save(fileNameDati)

            Dim xmlWatch As New XmlDocument
            fileNameDati = My.Settings.DirectoryXml & "Watch.xml"
            root = xmlWatch.CreateNode(XmlNodeType.Element, "ArrayOfRegisterLineWatch", "")
            xmlWatch.AppendChild(root)
            xmlWatch.Save(fileNameDati)

            Dim xmlRegSaveOpen As New XmlDocument
            fileNameDati = My.Settings.DirectoryXml & "RegisterLineSaveOpen.xml"
            ' An empty ArrayOfRegisterLineSaveOpen deserializes to an empty list, so LoadRegister
            ' then applies no saved names or types.
            root = xmlRegSaveOpen.CreateNode(XmlNodeType.Element, "ArrayOfRegisterLineSaveOpen", "")
            xmlRegSaveOpen.AppendChild(root)
            xmlRegSaveOpen.Save(fileNameDati)
        Catch ex As Exception

        End Try
    End Sub

End Class
