Imports System.Drawing
Imports System.Reflection
Imports MindFusion.Diagramming
Imports MindFusion.Diagramming.WinForms

''' <summary>
''' Drawing and editing a program: palette drops, block fields in frmData and Dati.xml,
''' the link rules, protected nodes, copy and paste, and the checks frmData makes before saving.
''' </summary>
Public Class DrawingTests

    ''' <summary>Calls a protected handler of a control (OnMouseDown, OnDragDrop...) as the window system would.</summary>
    Private Shared Sub Raise(target As Control, handler As String, e As EventArgs)
        ' The handler is looked up on the control's runtime type with non-public instance binding,
        ' so protected members such as OnMouseDown are found. A name that does not exist gives
        ' Nothing, and Invoke then throws.
        target.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    ''' <summary>The centre of a node in the view's pixels.</summary>
    Private Shared Function Px(view As TabbedDiagramView, n As DiagramNode) As Point
        ' Diagram coordinates are millimetres: 96 / 25.4 turns them into pixels at 96 DPI, and the
        ' zoom percent scales the result. At zoom 50, k is about 1.89, so a node centred 100 mm
        ' right of ScrollX lands at x = 189.
        Dim k = 96 / 25.4 * view.ZoomFactor / 100
        Return New Point(CInt((n.Bounds.X + n.Bounds.Width / 2 - view.ScrollX) * k), CInt((n.Bounds.Y + n.Bounds.Height / 2 - view.ScrollY) * k))
    End Function

    Private Shared Sub Mouse(view As TabbedDiagramView, handler As String, clicks As Integer, at As Point)
        ' Always the left button; clicks is 2 for a double click and 0 for a plain move.
        Raise(view, handler, New MouseEventArgs(MouseButtons.Left, clicks, at.X, at.Y, 0))
    End Sub

    ''' <summary>A mouse drag from the middle of a node to just right of the middle of another (or the same), which draws a link.</summary>
    Private Shared Sub DragLink(view As TabbedDiagramView, a As DiagramNode, b As DiagramNode)
        ' The drag starts at the source's centre. A move is raised before the release, as in a
        ' real drag, and both end 6 pixels right of the target's centre.
        Mouse(view, "OnMouseDown", 1, Px(view, a))
        Mouse(view, "OnMouseMove", 0, Px(view, b) + New Size(6, 0))
        Mouse(view, "OnMouseUp", 1, Px(view, b) + New Size(6, 0))
    End Sub

    ''' <summary>The start of every test: the editor offline, zoomed out so that START and END are in sight.</summary>
    Private Shared Function Start() As frmDiagram
        TestEnv.FreshData()
        Dim main = Ui.StartOffline()
        ' Px divides this percent by 100, so every pixel position in these tests uses k of about
        ' 1.89.
        main.ZoomControl1.ZoomFactor = 50
        Return main
    End Function

    ''' <summary>
    ''' Drags a palette action onto the page at the given view pixel; the frmData that the drop opens
    ''' is filled by fill and confirmed.
    ''' </summary>
    Private Shared Function Drop(main As frmDiagram, action As String, at As Point, Optional fill As Action(Of frmData) = Nothing) As ShapeNode
        Dim view = main.tabbeddiagramview_graph
        ' Finds the palette page whose list holds an item keyed by the action; First throws if no
        ' page has one.
        Dim page = main.radpageview_shapelist.Pages.First(Function(p) CType(p.Controls(0), ListView).Items.Cast(Of ListViewItem)().Any(Function(i) i.ImageKey = action))
        main.radpageview_shapelist.SelectedPage = page
        Dim list = CType(page.Controls(0), ListView)
        Dim item = list.Items.Cast(Of ListViewItem)().First(Function(i) i.ImageKey = action)
        ' The item is selected and the list's OnDragLeave is raised, as when the pointer leaves
        ' the palette during a drag. The same item travels in the DataObject below.
        item.Selected = True
        Raise(list, "OnDragLeave", EventArgs.Empty)
        ' Queued before the drop, because frmData opens inside the drop call. The handler runs
        ' fill, when one is given, and then confirms with OK.
        Ui.WhenShown(Of frmData)(Sub(f)
                                     If fill IsNot Nothing Then fill(f)
                                     f.Button_Ok.PerformClick()
                                 End Sub)
        ' DragEventArgs carries screen coordinates, so the view pixel is converted first.
        Dim screen = view.PointToScreen(at)
        Raise(view, "OnDragDrop", New DragEventArgs(New DataObject(item), 0, screen.X, screen.Y, DragDropEffects.Copy, DragDropEffects.Copy))
        ' Taking the last node tagged with the action returns the newest block, so the second of
        ' two Delay drops returns the second node.
        Return view.Diagram.Nodes.OfType(Of ShapeNode)().Last(Function(n) CStr(n.Tag) = action)
    End Function

    Private Shared Function Dati() As IEnumerable(Of XElement)
        Return XDocument.Load(Global.Miralor.My.MySettings.Default.DirectoryXml & "Dati.xml").Root.Elements("nodo")
    End Function

    ''' <summary>The value saved in Dati.xml for a field of the block with that id (Nothing if none).</summary>
    Private Shared Function Saved(id As Object, field As String) As String
        ' SingleOrDefault throws if two records share the id, so every lookup also checks that ids
        ' are unique. The ?. operator turns a missing block into Nothing.
        Dim nodo = Dati().SingleOrDefault(Function(x) x.@id = id.ToString())
        Return nodo?.Elements("label").Where(Function(l) l.@name = field).Select(Function(l) l.@value).SingleOrDefault()
    End Function

    Private Shared Function Node(view As TabbedDiagramView, text As String) As ShapeNode
        ' Single requires exactly one node with that text, which START and END each satisfy on a
        ' fresh diagram.
        Return view.Diagram.Nodes.OfType(Of ShapeNode)().Single(Function(n) n.Text = text)
    End Function

    <Fact>
    Public Sub ADroppedBlockKeepsTheFieldsSetInItsDialog()
        Ui.Run(Sub()
                   Dim main = Start()
                   Dim view = main.tabbeddiagramview_graph
                   Dim block = Drop(main, "Delay", New Point(200, 150), Sub(f) f.Controls("Delay_value").Text = "42")
                   Assert.NotNull(block.Id)
                   Assert.Equal("Delay", Dati().Single(Function(x) x.@id = block.Id.ToString()).@function)
                   Assert.Equal("42", Saved(block.Id, "Delay"))
                   ' Each block has a companion node whose id is "commentInfo" plus the block id.
                   ' Its Text1 sums up the fields as name: value.
                   Dim info = CType(view.Diagram.FindNodeById("commentInfo" & block.Id.ToString()), NodeCommentoInfo)
                   Assert.Contains("Delay: 42", info.Text1)
                   ' A double click on the block opens its dialog again with the saved value.
                   Dim shown As String = Nothing
                   Ui.WhenShown(Of frmData)(Sub(f)
                                                shown = f.Controls("Delay_value").Text
                                                f.Close()
                                            End Sub)
                   Mouse(view, "OnMouseDoubleClick", 2, Px(view, block))
                   Assert.Equal("42", shown)
               End Sub)
    End Sub

    <Fact>
    Public Sub LinksBreakingTheFlowRulesAreRefused()
        Ui.Run(Sub()
                   Dim main = Start()
                   Dim view = main.tabbeddiagramview_graph
                   Dim startNode = Node(view, "START"), endNode = Node(view, "END")
                   Dim decision = Drop(main, "ifgoto", New Point(200, 150))
                   ' Three links that break the flow rules are attempted: START straight to END, a
                   ' link out of END, and a link into START. None of them is kept.
                   DragLink(view, startNode, endNode)
                   DragLink(view, endNode, decision)
                   DragLink(view, decision, startNode)
                   Assert.Empty(view.Diagram.Links)
                   DragLink(view, startNode, decision)
                   ' A second identical START-to-decision link is refused, so START keeps one
                   ' outgoing link.
                   DragLink(view, startNode, decision)
                   Assert.Single(startNode.OutgoingLinks)
                   ' A decision has a "true" and a "false" branch, and no third.
                   DragLink(view, decision, endNode)
                   ' The first link out of a decision is labelled true and the second false,
                   ' whatever their targets. Here the false branch loops back to the decision
                   ' itself, and the third link, to END again, is refused.
                   DragLink(view, decision, decision)
                   DragLink(view, decision, endNode)
                   Assert.Equal({"true", "false"}, decision.OutgoingLinks.Select(Function(l) l.Text).ToArray())
                   Assert.Same(decision, decision.OutgoingLinks(1).Destination)
               End Sub)
    End Sub

    <Fact>
    Public Sub StartAndEndAreKeptWhenTheSelectionIsDeleted()
        Ui.Run(Sub()
                   Dim main = Start()
                   Dim view = main.tabbeddiagramview_graph
                   Dim startNode = Node(view, "START"), endNode = Node(view, "END")
                   Dim block = Drop(main, "Delay", New Point(200, 150))
                   Dim other = Drop(main, "Delay", New Point(200, 250))
                   Dim id = block.Id.ToString()
                   ' Two blocks at once: deleting the active one leaves no active item for the next.
                   view.Diagram.Selection.Change(startNode)
                   block.Selected = True
                   other.Selected = True
                   view.Diagram.ActiveItem = block
                   ' Delete removes both blocks but not START. With each block go its comment node
                   ' and its Dati.xml record.
                   main.DeleteToolStripMenuItem.PerformClick()
                   Assert.DoesNotContain(block, view.Diagram.Nodes)
                   Assert.DoesNotContain(other, view.Diagram.Nodes)
                   Assert.Null(view.Diagram.FindNodeById("commentInfo" & id))
                   Assert.DoesNotContain(Dati(), Function(x) x.@id = id)
                   ' The Delete key on END.
                   view.Diagram.Selection.Change(endNode)
                   ' Raised on the view as a Delete key press would be; END, like START, stays.
                   Raise(view, "OnKeyDown", New KeyEventArgs(Keys.Delete))
                   Assert.Contains(startNode, view.Diagram.Nodes)
                   Assert.Contains(endNode, view.Diagram.Nodes)
               End Sub)
    End Sub

    <Fact>
    Public Sub APastedBlockGetsANewIdWithTheCopiedFields()
        Ui.Run(Sub()
                   Dim main = Start()
                   Dim view = main.tabbeddiagramview_graph
                   Dim block = Drop(main, "Delay", New Point(200, 150), Sub(f) f.Controls("Delay_value").Text = "42")
                   view.Diagram.Selection.Change(block)
                   ' Copy and Paste go through ClickMenu like the ribbon; after Paste, the
                   ' selection holds only the new node.
                   main.ClickMenu(New Button With {.Tag = "Copy"}, EventArgs.Empty)
                   main.ClickMenu(New Button With {.Tag = "Paste"}, EventArgs.Empty)
                   Dim copy = CType(view.Diagram.Selection.Nodes.Single(), ShapeNode)
                   Assert.NotSame(block, copy)
                   Assert.Equal("Delay", copy.Tag)
                   ' The copy gets a new id. Dati.xml then holds a record for each block with the
                   ' same field value, and the copy has its own comment node.
                   Assert.NotEqual(block.Id.ToString(), copy.Id.ToString())
                   Assert.Equal("42", Saved(copy.Id, "Delay"))
                   Assert.Equal("42", Saved(block.Id, "Delay"))
                   Assert.NotNull(view.Diagram.FindNodeById("commentInfo" & copy.Id.ToString()))
               End Sub)
    End Sub

    <Fact>
    Public Sub ASecondRegisterBlockListsTheRegistersTheFirstRecorded()
        Ui.Run(Sub()
                   Dim main = Start()
                   ' This "move" block writes to register 100, which is then recorded for later
                   ' blocks; its source type is picked by index.
                   Drop(main, "move", New Point(200, 150), Sub(f)
                                                               f.Controls("Source_value").Text = "1234"
                                                               CType(f.Controls("Source_type"), ComboBox).SelectedIndex = 6
                                                               f.Controls("Dest_value").Text = "100"
                                                           End Sub)
                   Dim listed As String() = Nothing
                   Drop(main, "Copy", New Point(200, 300), Sub(f)
                                                               Dim c = CType(f.Controls("Dest_value"), ComboBox)
                                                               listed = c.Items.Cast(Of Object)().Select(Function(i) c.GetItemText(i)).ToArray()
                                                           End Sub)
                   ' The Copy dialog's destination combo lists the registers recorded by earlier
                   ' blocks, here only 100.
                   Assert.Equal({"100"}, listed)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheMaskButtonSetsTheBitsOfAMaskField()
        Ui.Run(Sub()
                   Dim main = Start()
                   Dim panels As Boolean() = Nothing
                   Dim block = Drop(main, "move", New Point(200, 150), Sub(f)
                                                                           f.Controls("Source_value").Text = "1"
                                                                           f.Controls("Dest_value").Text = "100"
                                                                           f.Controls("Mask_value").Text = "5"
                                                                           ' Queued inside the frmData handler, because the
                                                                           ' Mask button opens frmSetMask while frmData is
                                                                           ' still open. The panel states are read before
                                                                           ' Button3 is clicked and the mask confirmed.
                                                                           Ui.WhenShown(Of frmSetMask)(Sub(m)
                                                                                                           panels = {m.Panel1.Enabled, m.Panel2.Enabled}
                                                                                                           m.Button3.PerformClick()
                                                                                                           m.cmdOk.PerformClick()
                                                                                                       End Sub)
                                                                           CType(f.Controls("Mask_btn"), Button).PerformClick()
                                                                       End Sub)
                   ' A UInt mask: bits 0-15 only.
                   Assert.Equal({True, False}, panels)
                   ' Button3 sets bit 3 of the mask 5: 0101 | 1000 = 1101, saved as 13.
                   Assert.Equal("13", Saved(block.Id, "Mask"))
               End Sub)
    End Sub

    ''' <summary>
    ''' Opens frmData for block 90 as NodeDoubleClicked does, sets the named controls (a number picks a
    ''' combo's item) and clicks OK; returns whether Dati.xml got the block.
    ''' </summary>
    Private Shared Function SaveFields(main As frmDiagram, action As String, ParamArray fields() As Object) As Boolean
        ' Clears the captured messages so AssertMessage sees only this dialog's, and resets
        ' Dati.xml to an empty root so the result reflects this save alone.
        Ui.Messages.Clear()
        IO.File.WriteAllText(Global.Miralor.My.MySettings.Default.DirectoryXml & "Dati.xml", "<dati />")
        Ui.WhenShown(Of frmData)(Sub(f)
                                     ' The fields come as name, value pairs. An Integer value
                                     ' picks a combo item by index; any other value becomes the
                                     ' control's Text.
                                     For i = 0 To fields.Length - 1 Step 2
                                         Dim c = f.Controls(CStr(fields(i)))
                                         If TypeOf fields(i + 1) Is Integer Then CType(c, ComboBox).SelectedIndex = fields(i + 1) Else c.Text = fields(i + 1)
                                     Next
                                     f.Button_Ok.PerformClick()
                                     ' A refused save leaves frmData open, so it is closed here to
                                     ' let ShowDialog return.
                                     If f.Visible Then f.Close()
                                 End Sub)
        ' The Using block disposes the dialog once ShowDialog returns, so each call starts with a
        ' new frmData.
        Using frm As New frmData(action, 90, {"main"})
            frm.ShowDialog(main)
        End Using
        Return Dati().Any(Function(x) x.@id = "90")
    End Function

    Private Shared Sub AssertMessage(id As String)
        ' Looks up the resource text by its id and looks for it inside any captured message.
        Assert.Contains(Ui.Messages, Function(m) m.Contains(Generic.GetResource(id)))
    End Sub

    <Fact>
    Public Sub TheDialogRefusesOutOfRangeFieldsAndMismatchedCopyTypes()
        Ui.Run(Sub()
                   Dim main = Start()
                   ' Each refused case is matched to its own message: Delay 256, a ReadHolding
                   ' count of 65, a Copy block of 33 between registers of the same type, and a
                   ' Copy of 32 between registers of different types.
                   Assert.False(SaveFields(main, "Delay", "Delay_value", "256"))
                   AssertMessage("862")
                   Assert.False(SaveFields(main, "ReadHolding", "Number_value", "65", "Dest_value", "10", "Dest_type", 0))
                   AssertMessage("861")
                   Assert.False(SaveFields(main, "Copy", "Source_value", "11", "Source_type", 0, "Dest_value", "12", "Dest_type", 0, "Block_value", "33"))
                   AssertMessage("869")
                   Assert.False(SaveFields(main, "Copy", "Source_value", "11", "Source_type", 0, "Dest_value", "12", "Dest_type", 1, "Block_value", "32"))
                   AssertMessage("870")
                   ' An empty field is only a warning: answered OK, the block is saved.
                   Assert.True(SaveFields(main, "Delay", "Delay_value", ""))
                   AssertMessage("829")
               End Sub)
    End Sub

End Class
