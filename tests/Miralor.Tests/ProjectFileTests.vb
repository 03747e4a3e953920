Imports System.Reflection
Imports System.Windows.Forms
Imports MindFusion.Diagramming
Imports MindFusion.Diagramming.WinForms

''' <summary>The project file: Save, Open, New and the closing prompt.</summary>
Public Class ProjectFileTests

    ''' <summary>
    ''' Reflection flags for private and protected instance members; the helpers below use them to
    ''' reach OnDragLeave, OnDragDrop, CreateLink, AddPageByUser, OpenDiagram, NodeDoubleClicked and
    ''' the pathFile property.
    ''' </summary>
    Private Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    Private Function Xml() As String
        ' Returns the Xml folder that TestEnv.FreshData points at a fresh copy of the data files.
        ' It ends with a slash, so a file name such as "Dati.xml" is appended directly.
        Return Global.Miralor.My.MySettings.Default.DirectoryXml
    End Function

    Private Sub Ribbon(main As frmDiagram, command As String)
        ' The command name rides in the Tag of a plain Button passed to ClickMenu as the sender,
        ' with empty event arguments.
        main.ClickMenu(New Button With {.Tag = command}, EventArgs.Empty)
    End Sub

    ''' <summary>Drops the palette's Delay block on the current page and fills its field in frmData.</summary>
    Private Function DropDelay(main As frmDiagram, value As String) As ShapeNode
        ' Searches every ListView on every palette page for the one holding an item with image key
        ' "Delay". First throws if no page has one.
        Dim list = main.radpageview_shapelist.Pages.SelectMany(Function(p) p.Controls.OfType(Of ListView)()).
            First(Function(l) l.Items.Cast(Of ListViewItem)().Any(Function(i) i.ImageKey = "Delay"))
        list.Items.Cast(Of ListViewItem)().First(Function(i) i.ImageKey = "Delay").Selected = True
        ' Selecting the item and then raising the list's protected OnDragLeave through reflection
        ' replays the start of a drag out of the palette.
        GetType(Control).GetMethod("OnDragLeave", Flags).Invoke(list, {EventArgs.Empty})
        ' The answer is registered before the drop that opens frmData, so its timer is already
        ' polling when the dialog shows. It fills the dialog's direct child "Delay_value" (Find
        ' with False does not search nested controls) and presses OK.
        Ui.WhenShown(Of frmData)(Sub(d)
                                     d.Controls.Find("Delay_value", False).First().Text = value
                                     d.Button_Ok.PerformClick()
                                 End Sub)
        Dim view = main.tabbeddiagramview_graph
        ' DragEventArgs takes screen coordinates, so the point (100, 200) inside the view is
        ' converted to screen coordinates first.
        Dim pt = view.PointToScreen(New Drawing.Point(100, 200))
        ' The data format is the full type name of ListViewItem, and an empty item is the payload.
        Dim data As New DataObject(GetType(ListViewItem).FullName, New ListViewItem())
        ' OnDragDrop is protected, so it is invoked through reflection. Key state is 0, and both
        ' the allowed effect and the effect are Copy.
        GetType(Control).GetMethod("OnDragDrop", Flags).Invoke(view, {New DragEventArgs(data, 0, pt.X, pt.Y, DragDropEffects.Copy, DragDropEffects.Copy)})
        ' With more than one Delay block on the page, Last returns the one that comes last in
        ' Nodes.
        Return view.Diagram.Nodes.OfType(Of ShapeNode)().Last(Function(n) CStr(n.Tag) = "Delay")
    End Function

    ''' <summary>Draws a link as the view does when the mouse drags from one node to another.</summary>
    Private Sub Link(main As frmDiagram, a As DiagramNode, b As DiagramNode)
        ' Calls the view's private CreateLink with a as the origin and b as the destination, so
        ' the link runs from a to b.
        GetType(TabbedDiagramView).GetMethod("CreateLink", Flags).Invoke(main.tabbeddiagramview_graph, {a, b})
    End Sub

    ''' <summary>main with START -> Delay 5, and a page added with the tab's "+" holding Delay 7; saved to a file.</summary>
    Private Function SaveProject(main As frmDiagram) As String
        Dim view = main.tabbeddiagramview_graph
        Dim blocco = DropDelay(main, "5")
        ' START is found by its text on the main page and linked to the new block, so the saved
        ' project holds one link.
        Link(main, view.Diagram.Nodes.OfType(Of ShapeNode)().First(Function(n) n.Text = "START"), blocco)
        ' Adds a page as the tab's "+" does. The next DropDelay works on view.Diagram, so the
        ' Delay 7 block lands on the added page.
        GetType(TabbedDiagramView).GetMethod("AddPageByUser", Flags).Invoke(view, Nothing)
        DropDelay(main, "7")
        ' A GUID in "N" format is 32 hex digits with no hyphens, so each call gets its own .mlr
        ' file. The miralor-tests folder already exists because TestEnv.FreshData creates a folder
        ' under it.
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "miralor-tests", Guid.NewGuid().ToString("N") & ".mlr")
        ' Setting the private pathFile gives the Save command its target file.
        GetType(frmDiagram).GetProperty("pathFile", Flags).SetValue(main, file)
        Ribbon(main, "Save")
        Return file
    End Function

    Private Sub Open(main As frmDiagram, file As String)
        GetType(frmDiagram).GetMethod("OpenDiagram", Flags).Invoke(main, {file})
    End Sub

    ''' <summary>Pages, their blocks (id, function, text) and links, as text to compare.</summary>
    Private Function Snapshot(main As frmDiagram) As String
        ' Builds one entry per page, "title: id/tag/text,... ; originId>destinationId,...", and
        ' joins the entries with " | ". Ids are included, so a reopened project matches only if it
        ' keeps its block ids and its links.
        Return String.Join(" | ", main.tabbeddiagramview_graph.Document.Pages.Select(
            Function(p) p.Title & ": " &
                String.Join(",", p.Nodes.OfType(Of ShapeNode)().Select(Function(n) n.Id & "/" & CStr(n.Tag) & "/" & n.Text)) & " ; " &
                String.Join(",", p.Links.Select(Function(l) l.Origin.Id & ">" & l.Destination.Id))))
    End Function

    <Fact>
    Public Sub ASavedProjectOpensAgainAsItWas()
        Ui.Run(Sub()
                   TestEnv.FreshData()
                   Dim main = Ui.StartOffline()
                   Dim file = SaveProject(main)
                   ' After Save the document is no longer dirty, and the window caption is the
                   ' saved file's path.
                   Assert.False(main.tabbeddiagramview_graph.Document.Dirty)
                   Assert.Equal(file, main.Text)
                   Dim pagine = Snapshot(main)
                   ' Dati.xml holds one "nodo" element per block, with a function attribute and
                   ' "label" children. The Delay values must appear as 5 then 7, in the order the
                   ' blocks were dropped.
                   Dim dati = XDocument.Load(Xml() & "Dati.xml").Root
                   Assert.Equal({"5", "7"}, dati.Elements("nodo").Where(Function(n) n.@function = "Delay").
                                Select(Function(n) n.Elements("label").First(Function(l) l.@name = "Delay").@value))

                   Ribbon(main, "New")
                   ' New must change the diagram, otherwise the equal snapshot after Open would
                   ' prove nothing.
                   Assert.NotEqual(pagine, Snapshot(main))
                   Open(main, file)
                   Assert.Equal(pagine, Snapshot(main))
                   ' Open must restore Dati.xml exactly, compared as text.
                   Assert.Equal(dati.ToString(), XDocument.Load(Xml() & "Dati.xml").Root.ToString())
                   ' The last edit was on the added page, yet after Open the current page is
                   ' "main".
                   Assert.Equal("main", main.tabbeddiagramview_graph.CurrentPage.Title)
               End Sub)
    End Sub

    <Fact>
    Public Sub NewAfterOpenStartsAnEmptyProject()
        Ui.Run(Sub()
                   TestEnv.FreshData()
                   Dim main = Ui.StartOffline()
                   Dim file = SaveProject(main)
                   Open(main, file)
                   Ribbon(main, "New")
                   Dim pages = main.tabbeddiagramview_graph.Document.Pages
                   ' After an Open, New still leaves a single "main" page with only START and END,
                   ' an empty Dati.xml root and an empty pathFile.
                   Assert.Equal({"main"}, pages.Select(Function(p) p.Title))
                   Assert.Equal({"START", "END"}, pages(0).Nodes.OfType(Of ShapeNode)().Select(Function(n) n.Text))
                   Assert.Empty(XDocument.Load(Xml() & "Dati.xml").Root.Elements())
                   Assert.Equal("", GetType(frmDiagram).GetProperty("pathFile", Flags).GetValue(main))
               End Sub)
    End Sub

    <Fact>
    Public Sub ABlockAddedAfterOpenGetsANewId()
        Ui.Run(Sub()
                   TestEnv.FreshData()
                   Dim main = Ui.StartOffline()
                   Dim file = SaveProject(main)
                   ' Collects the numeric ids of all nodes on all pages. CStr then Val turns each
                   ' id into a Double, and Val gives 0 for an id that does not start with a
                   ' number.
                   Dim ids = main.tabbeddiagramview_graph.Document.Pages.SelectMany(Function(p) p.Nodes).Select(Function(n) Val(CStr(n.Id))).ToList()
                   Ribbon(main, "New")
                   Open(main, file)
                   Dim blocco = DropDelay(main, "9")
                   ' The block dropped after reopening must get an id above every saved id, so ids
                   ' are not reused after a load. CInt throws if the new id is not numeric.
                   Assert.True(CInt(blocco.Id) > ids.Max())
               End Sub)
    End Sub

    <Fact>
    Public Sub TheSavePromptComesOnlyAfterAChangeToTheOpenedProject()
        Ui.Run(Sub()
                   TestEnv.FreshData()
                   Dim main = Ui.StartOffline()
                   Dim file = SaveProject(main)
                   ' The prompt text is looked up from resource "822" so the check works whatever
                   ' the current language.
                   Dim prompt = Generic.GetResource("822")
                   Open(main, file)
                   Ribbon(main, "New")
                   ' An Open followed by New, with nothing changed in between, must not bring up
                   ' the prompt.
                   Assert.DoesNotContain(Ui.Messages, Function(m) m.Contains(prompt))
                   ' A field changed in a block's dialog is a change of the project.
                   Open(main, file)
                   Dim view = main.tabbeddiagramview_graph
                   Dim blocco = view.Diagram.Nodes.OfType(Of ShapeNode)().First(Function(n) CStr(n.Tag) = "Delay")
                   ' Makes the Delay block the active item before the double-click handler runs on
                   ' it.
                   view.Diagram.ActiveItem = blocco
                   ' Registered before the double-click, because the handler opens frmData. The
                   ' value changes from the saved 7 to 15.
                   Ui.WhenShown(Of frmData)(Sub(d)
                                                d.Controls.Find("Delay_value", False).First().Text = "15"
                                                d.Button_Ok.PerformClick()
                                            End Sub)
                   ' Calls the private NodeDoubleClicked handler directly with the diagram and the
                   ' block, as a double-click on the node would.
                   GetType(frmDiagram).GetMethod("NodeDoubleClicked", Flags).Invoke(main, {view.Diagram, New NodeEventArgs(blocco)})
                   ' Cancel is the answer to the save prompt, so Close neither saves nor goes
                   ' ahead.
                   Ui.MessageAnswer = DialogResult.Cancel
                   ' Without the prompt, Close would go back to the start dialog.
                   Ui.WhenShown(Of frmMain)(Sub(m) m.Close())
                   Ribbon(main, "Close")
                   Assert.Contains(Ui.Messages, Function(m) m.Contains(prompt))
               End Sub)
    End Sub

    <Fact>
    Public Sub CancelInTheSavePromptKeepsTheWindowOpen()
        Ui.Run(Sub()
                   TestEnv.FreshData()
                   Dim main = Ui.StartOffline()
                   DropDelay(main, "5")
                   ' A single drop is enough to make the document dirty, so Exit has something to
                   ' prompt about.
                   Assert.True(main.tabbeddiagramview_graph.Document.Dirty)
                   Ui.MessageAnswer = DialogResult.Cancel
                   Ribbon(main, "Exit")
                   ' Lets any queued closing messages run before the window is checked. Cancel in
                   ' the prompt must leave it visible and not disposed.
                   Ui.Pump()
                   Assert.True(main.Visible)
                   Assert.False(main.IsDisposed)
               End Sub)
    End Sub

End Class
