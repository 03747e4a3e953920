' Stand-in for the MindFusion diagramming library: the tabbed view that shows one page of the
' document at a time, takes the mouse and keyboard, keeps the clipboard and prints.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Xml

Namespace MindFusion.Diagramming.WinForms

    Public Class PageRenamedEventArgs
        Inherits EventArgs

        Public Sub New(ByVal page As DiagramPage, ByVal oldTitle As String, ByVal newTitle As String)
            Me.Page = page
            Me.OldTitle = oldTitle
            Me.NewTitle = newTitle
        End Sub

        Public ReadOnly Property Page As DiagramPage
        Public ReadOnly Property OldTitle As String
        Public ReadOnly Property NewTitle As String
    End Class

    Public Class PrintOptions
        ''' <summary>In hundredths of an inch.</summary>
        Public Property Margins As New Margins(50, 50, 50, 50)
        ''' <summary>Printed above the page; %T is replaced by the page title.</summary>
        Public Property HeaderFormat As String = "%T"
    End Class

    Public Class PreviewOptions
        ''' <summary>Printing from the preview first asks for the printer.</summary>
        Public Property DisplayPrintDialog As Boolean
    End Class

    ''' <summary>
    ''' Shows the current page with its tabs at the bottom. Mouse: a click selects a node or link
    ''' (Ctrl adds to the selection); a drag that starts near a node's edge moves it (with the
    ''' selected and attached nodes), one that starts in its middle draws a link to the node where
    ''' it ends; Delete removes the selection. Tabs: click selects, "+" adds a page, "x" removes
    ''' one, double click renames.
    ''' </summary>
    Public Class TabbedDiagramView
        Inherits Control

        Private Const PxPerMm As Single = 96.0F / 25.4F
        Private Const TabHeight As Integer = 22
        Private Const GridSize As Single = 5

        Private Shared clipboardXml As String

        Private ReadOnly _document As New DiagramDocument
        Private _current As DiagramPage
        Private lostCurrent As DiagramPage
        Private _zoom As Single = 100
        Private _scrollX, _scrollY As Single
        Private ReadOnly vScroll As New VScrollBar
        Private ReadOnly hScroll As New HScrollBar
        Private ReadOnly renameBox As New TextBox With {.Visible = False}
        Private renamedPage As DiagramPage
        Private updatingBars As Boolean

        Private Enum DragMode
            None
            Move
            Link
        End Enum
        Private mode As DragMode
        Private dragging As Boolean
        Private pressNode As DiagramNode
        Private pointedNode As DiagramNode
        Private pressOnEmpty As Boolean
        Private pressButton As MouseButtons
        Private downPx As Point
        Private lastPt, curPt As PointF

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or
                     ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            BackColor = Color.White
            Controls.Add(vScroll)
            Controls.Add(hScroll)
            Controls.Add(renameBox)
            AddHandler vScroll.ValueChanged, Sub() If Not updatingBars Then ScrollY = vScroll.Value
            AddHandler hScroll.ValueChanged, Sub() If Not updatingBars Then ScrollX = hScroll.Value
            AddHandler renameBox.KeyDown, AddressOf RenameKeyDown
            AddHandler renameBox.LostFocus, Sub() EndRename(True)
            AddHandler _document.Changed, Sub()
                                              UpdateScrollBars()
                                              Invalidate()
                                          End Sub
            AddHandler _document.Pages.CollectionChanged, AddressOf PagesChanged
            _document.Pages.Add(New DiagramPage With {.Title = "Page 1"})
        End Sub

        Public Event PageAdded As EventHandler(Of DiagramPageEventArgs)
        Public Event PageRemoving As EventHandler(Of DiagramPageValidationEventArgs)
        Public Event PageRenamed As EventHandler(Of PageRenamedEventArgs)

        ''' <summary>Kept as given; nothing is validated.</summary>
        Public Property LicenseKey As String
        Public ReadOnly Property PrintOptions As New PrintOptions
        Public ReadOnly Property PreviewOptions As New PreviewOptions

        Public ReadOnly Property Document As DiagramDocument
            Get
                Return _document
            End Get
        End Property

        ''' <summary>The current page.</summary>
        Public ReadOnly Property Diagram As MindFusion.Diagramming.Diagram
            Get
                Return _current
            End Get
        End Property

        Public Property CurrentPage As DiagramPage
            Get
                Return _current
            End Get
            Set(ByVal value As DiagramPage)
                If value IsNot Nothing AndAlso Not _document.Pages.Contains(value) Then Return
                _current = value
                lostCurrent = Nothing
                mode = DragMode.None
                UpdateScrollBars()
                Invalidate()
            End Set
        End Property

        ''' <summary>In percent.</summary>
        Public Property ZoomFactor As Single
            Get
                Return _zoom
            End Get
            Set(ByVal value As Single)
                _zoom = Math.Max(10, Math.Min(1000, value))
                UpdateScrollBars()
                Invalidate()
            End Set
        End Property

        ''' <summary>Left edge of the visible part, in millimetres.</summary>
        Public Property ScrollX As Single
            Get
                Return _scrollX
            End Get
            Set(ByVal value As Single)
                _scrollX = Math.Max(0, value)
                UpdateScrollBars()
                Invalidate()
            End Set
        End Property

        ''' <summary>Top edge of the visible part, in millimetres.</summary>
        Public Property ScrollY As Single
            Get
                Return _scrollY
            End Get
            Set(ByVal value As Single)
                _scrollY = Math.Max(0, value)
                UpdateScrollBars()
                Invalidate()
            End Set
        End Property

        Private ReadOnly Property ZoomScale As Single
            Get
                Return PxPerMm * _zoom / 100
            End Get
        End Property

#Region "Pages"
        Private Sub PagesChanged(ByVal sender As Object, ByVal e As Specialized.NotifyCollectionChangedEventArgs)
            If _current IsNot Nothing AndAlso Not _document.Pages.Contains(_current) Then
                ' A page taken out and put back (reordering) stays the current one.
                lostCurrent = _current
                _current = _document.Pages.FirstOrDefault()
            ElseIf lostCurrent IsNot Nothing AndAlso _document.Pages.Contains(lostCurrent) Then
                _current = lostCurrent
                lostCurrent = Nothing
            ElseIf _current Is Nothing Then
                _current = _document.Pages.FirstOrDefault()
            End If
            Invalidate()
        End Sub

        Private Sub AddPageByUser()
            Dim n = _document.Pages.Count + 1
            While _document.Pages.Any(Function(p) p.Title = "Page " & n)
                n += 1
            End While
            Dim page As New DiagramPage With {.Title = "Page " & n}
            _document.Pages.Add(page)
            CurrentPage = page
            _document.Dirty = True
            RaiseEvent PageAdded(Me, New DiagramPageEventArgs(page))
        End Sub

        Private Sub RemovePageByUser(ByVal page As DiagramPage)
            Dim e As New DiagramPageValidationEventArgs(page)
            RaiseEvent PageRemoving(Me, e)
            If e.Cancel Then Return
            _document.Pages.Remove(page)
            _document.Dirty = True
        End Sub

        Private Sub BeginRename(ByVal page As DiagramPage)
            Dim r = TabRects().Item(_document.Pages.IndexOf(page))
            renamedPage = page
            renameBox.Bounds = Rectangle.Round(r)
            renameBox.Text = page.Title
            renameBox.Visible = True
            renameBox.Focus()
            renameBox.SelectAll()
        End Sub

        Private Sub RenameKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If e.KeyCode = Keys.Enter Then EndRename(True)
            If e.KeyCode = Keys.Escape Then EndRename(False)
        End Sub

        ''' <summary>PageRenamed is raised before the title changes; its handler sets the title.</summary>
        Private Sub EndRename(ByVal commit As Boolean)
            Dim page = renamedPage
            If page Is Nothing Then Return
            renamedPage = Nothing
            renameBox.Visible = False
            Dim newTitle = renameBox.Text.Trim()
            If commit AndAlso newTitle <> "" AndAlso newTitle <> page.Title Then
                If PageRenamedEvent Is Nothing Then
                    page.Title = newTitle
                Else
                    RaiseEvent PageRenamed(Me, New PageRenamedEventArgs(page, page.Title, newTitle))
                End If
                _document.Dirty = True
            End If
            Focus()
            Invalidate()
        End Sub

        ''' <summary>The tab of each page, then the "+" button.</summary>
        Private Function TabRects() As List(Of RectangleF)
            Dim list As New List(Of RectangleF)
            Dim x As Single = 2
            Dim top = Height - TabHeight
            For Each p In _document.Pages
                Dim w = TextRenderer.MeasureText(If(p.Title, ""), Font).Width + 26
                list.Add(New RectangleF(x, top + 1, w, TabHeight - 3))
                x += w + 2
            Next
            list.Add(New RectangleF(x, top + 2, 18, TabHeight - 5))
            Return list
        End Function

        Private Sub DrawTabs(ByVal g As Graphics)
            g.FillRectangle(SystemBrushes.Control, 0, Height - TabHeight, Width, TabHeight)
            Dim rects = TabRects()
            For i = 0 To _document.Pages.Count - 1
                Dim r = rects(i)
                g.FillRectangle(If(_document.Pages(i) Is _current, Brushes.White, Brushes.Gainsboro), r)
                g.DrawRectangle(Pens.Gray, r.X, r.Y, r.Width, r.Height)
                TextRenderer.DrawText(g, _document.Pages(i).Title, Font, New Point(CInt(r.X) + 4, CInt(r.Y) + 3), Color.Black)
                TextRenderer.DrawText(g, "x", Font, New Point(CInt(r.Right) - 14, CInt(r.Y) + 2), Color.DimGray)
            Next
            Dim plus = rects.Last()
            g.DrawRectangle(Pens.Gray, plus.X, plus.Y, plus.Width, plus.Height)
            TextRenderer.DrawText(g, "+", Font, New Point(CInt(plus.X) + 4, CInt(plus.Y) + 1), Color.Black)
        End Sub

        Private Sub TabMouseDown(ByVal e As MouseEventArgs)
            Dim rects = TabRects()
            If rects.Last().Contains(e.Location) Then
                AddPageByUser()
                Return
            End If
            For i = 0 To _document.Pages.Count - 1
                If rects(i).Contains(e.Location) Then
                    Dim page = _document.Pages(i)
                    If e.X >= rects(i).Right - 16 Then
                        RemovePageByUser(page)
                    ElseIf e.Clicks > 1 Then
                        BeginRename(page)
                    Else
                        CurrentPage = page
                    End If
                    Return
                End If
            Next
        End Sub
#End Region

#Region "Save, load, clipboard"
        ''' <summary>Writes every page of the document.</summary>
        Public Sub SaveToXml(ByVal fileName As String)
            Dim doc As New XmlDocument
            Dim root = doc.AppendChild(doc.CreateElement("Document"))
            For Each p In _document.Pages
                root.AppendChild(p.WritePage(doc, p.Nodes))
            Next
            doc.Save(fileName)
        End Sub

        ''' <summary>Replaces the pages with those of the file; the first one becomes current.</summary>
        Public Sub LoadFromXml(ByVal fileName As String)
            Dim doc As New XmlDocument
            doc.Load(fileName)
            _document.Pages.Clear()
            For Each el In doc.DocumentElement.ChildNodes.OfType(Of XmlElement)().Where(Function(x) x.Name = "Page")
                Dim page As New DiagramPage
                _document.Pages.Add(page)
                page.ReadPage(el)
            Next
            CurrentPage = _document.Pages.FirstOrDefault()
            _document.Dirty = False
        End Sub

        ''' <summary>Copies the selected nodes (in selection order) and the links between them.</summary>
        Public Function CopyToClipboard(ByVal persist As Boolean) As Boolean
            ' The persist argument is ignored, and the copy goes only into a field shared by the
            ' views of this process, not onto the Windows clipboard as in MindFusion, so other
            ' programs cannot paste it and it is gone once this process exits.
            If Diagram Is Nothing OrElse Diagram.Selection.Nodes.Count = 0 Then Return False
            Dim doc As New XmlDocument
            doc.AppendChild(Diagram.WritePage(doc, Diagram.Selection.Nodes))
            clipboardXml = doc.OuterXml
            Return True
        End Function

        ''' <summary>Adds a copy of the clipboard moved by (dx, dy) mm; the copy becomes the selection.</summary>
        Public Function PasteFromClipboard(ByVal dx As Single, ByVal dy As Single) As Boolean
            If Diagram Is Nothing OrElse clipboardXml Is Nothing Then Return False
            Dim doc As New XmlDocument
            doc.LoadXml(clipboardXml)
            Diagram.Selection.Clear()
            Dim items = Diagram.ReadItems(doc.DocumentElement, dx, dy)
            For Each item In items
                item.Selected = True
            Next
            Diagram.ActiveItem = items.OfType(Of DiagramNode)().FirstOrDefault()
            Invalidate()
            Return items.Count > 0
        End Function
#End Region

#Region "Printing"
        ''' <summary>Print preview of the current page, fitted into the margins under the header.</summary>
        Public Sub PrintPreviewEx()
            Dim page = _current
            If page Is Nothing Then Return
            Using doc As New PrintDocument
                doc.DocumentName = page.Title
                doc.DefaultPageSettings.Margins = PrintOptions.Margins
                AddHandler doc.BeginPrint,
                    Sub(s, e)
                        If e.PrintAction = PrintAction.PrintToPrinter AndAlso PreviewOptions.DisplayPrintDialog Then
                            Using dlg As New PrintDialog With {.Document = doc, .UseEXDialog = True}
                                If dlg.ShowDialog() <> DialogResult.OK Then e.Cancel = True
                            End Using
                        End If
                    End Sub
                AddHandler doc.PrintPage, Sub(s, e) PrintPage(e, page)
                If doc.PrinterSettings.IsValid Then
                    Using dlg As New PrintPreviewDialog With {.Document = doc}
                        dlg.ShowDialog(FindForm())
                    End Using
                Else
                    PreviewWithoutPrinter(page)
                End If
            End Using
        End Sub

        ''' <summary>With no printer installed the preview cannot run: the page (A4, 100 dpi) is shown as a picture.</summary>
        Private Sub PreviewWithoutPrinter(ByVal page As DiagramPage)
            Dim m = PrintOptions.Margins
            Using bmp As New Bitmap(827, 1169)
                Using g = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                    PrintPage(New PrintPageEventArgs(g, New Rectangle(m.Left, m.Top, bmp.Width - m.Left - m.Right, bmp.Height - m.Top - m.Bottom),
                                                     New Rectangle(Point.Empty, bmp.Size), Nothing), page)
                End Using
                Using f As New Form With {.Text = "Print preview", .AutoScroll = True, .Size = New Size(880, 700)}
                    f.Controls.Add(New PictureBox With {.Image = bmp, .SizeMode = PictureBoxSizeMode.AutoSize})
                    f.ShowDialog(FindForm())
                End Using
            End Using
        End Sub

        Private Sub PrintPage(ByVal e As PrintPageEventArgs, ByVal page As DiagramPage)
            Dim area As RectangleF = e.MarginBounds
            Dim g = e.Graphics
            Dim header = If(PrintOptions.HeaderFormat, "").Replace("%T", page.Title)
            g.DrawString(header, Font, Brushes.Black, area.X, area.Y)
            Dim headerH = g.MeasureString(header, Font).Height + 10
            area = New RectangleF(area.X, area.Y + headerH, area.Width, area.Height - headerH)
            Dim content = ContentBounds(page)
            ' Page units are hundredths of an inch: 100 / 25.4 per millimetre.
            Dim k = Math.Min(1, Math.Min(area.Width / (content.Width * 3.937F), area.Height / (content.Height * 3.937F))) * 3.937F
            g.TranslateTransform(area.X, area.Y)
            g.ScaleTransform(k, k)
            g.TranslateTransform(-content.X, -content.Y)
            PaintItems(g, page)
            e.HasMorePages = False
        End Sub

        Private Shared Function ContentBounds(ByVal d As MindFusion.Diagramming.Diagram) As RectangleF
            If d.Nodes.Count = 0 Then Return New RectangleF(0, 0, 10, 10)
            Dim r = d.Nodes(0).Bounds
            For Each n In d.Nodes
                r = RectangleF.Union(r, n.Bounds)
            Next
            r.Inflate(10, 10)
            Return r
        End Function
#End Region

#Region "Drawing"
        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim bottom = Height - TabHeight
            hScroll.SetBounds(0, bottom - hScroll.Height, Width - vScroll.Width, hScroll.Height)
            vScroll.SetBounds(Width - vScroll.Width, 0, vScroll.Width, bottom - hScroll.Height)
            UpdateScrollBars()
        End Sub

        Private Function DiagramArea() As Rectangle
            Return New Rectangle(0, 0, Math.Max(0, Width - vScroll.Width), Math.Max(0, Height - TabHeight - hScroll.Height))
        End Function

        Private Sub UpdateScrollBars()
            If _current Is Nothing Then Return
            Dim content = ContentBounds(_current)
            Dim area = DiagramArea()
            updatingBars = True
            SetBar(vScroll, content.Bottom, area.Height / ZoomScale, _scrollY)
            SetBar(hScroll, content.Right, area.Width / ZoomScale, _scrollX)
            updatingBars = False
        End Sub

        Private Shared Sub SetBar(ByVal bar As ScrollBar, ByVal contentEnd As Single, ByVal visible As Single, ByVal value As Single)
            bar.LargeChange = Math.Max(1, CInt(visible))
            bar.Maximum = Math.Max(CInt(contentEnd), CInt(value + visible))
            bar.Value = Math.Min(CInt(value), bar.Maximum)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            If _current IsNot Nothing Then
                Dim state = g.Save()
                g.SetClip(DiagramArea())
                g.SmoothingMode = SmoothingMode.AntiAlias
                g.ScaleTransform(ZoomScale, ZoomScale)
                g.TranslateTransform(-_scrollX, -_scrollY)
                If _current.ShowGrid Then DrawGrid(g)
                PaintItems(g, _current)
                Using sel As New System.Drawing.Pen(Color.RoyalBlue, 0) With {.DashStyle = DashStyle.Dash}
                    For Each n In _current.Selection.Nodes
                        If n.HandlesStyle = HandlesStyle.InvisibleMove Then Continue For
                        Dim r = n.Bounds
                        r.Inflate(1, 1)
                        g.DrawRectangle(sel, r.X, r.Y, r.Width, r.Height)
                    Next
                    If mode = DragMode.Link AndAlso dragging Then
                        g.DrawLine(sel, Center(pressNode.Bounds), curPt)
                    End If
                End Using
                g.Restore(state)
            End If
            DrawTabs(g)
        End Sub

        Private Sub DrawGrid(ByVal g As Graphics)
            Dim area = DiagramArea()
            Dim dot = 1 / ZoomScale
            Dim x1 = _scrollX + area.Width / ZoomScale, y1 = _scrollY + area.Height / ZoomScale
            Dim x = CSng(Math.Floor(_scrollX / GridSize) * GridSize)
            While x <= x1
                Dim y = CSng(Math.Floor(_scrollY / GridSize) * GridSize)
                While y <= y1
                    g.FillRectangle(Brushes.Gray, x, y, dot, dot)
                    y += GridSize
                End While
                x += GridSize
            End While
        End Sub

        ''' <summary>Links under the nodes; units are millimetres.</summary>
        Private Shared Sub PaintItems(ByVal g As Graphics, ByVal d As MindFusion.Diagramming.Diagram)
            For Each l In d.Links
                Dim pts = LinkPoints(l)
                Dim penColor = If(l.Pen IsNot Nothing, l.Pen.Color, Color.Black)
                Using p As New System.Drawing.Pen(penColor, If(l.Pen IsNot Nothing, l.Pen.Width, 0))
                    If l.Selected Then p.Color = Color.RoyalBlue
                    g.DrawLines(p, pts)
                End Using
                ' Arrow head at the destination.
                Dim tip = pts(pts.Length - 1), from = pts(pts.Length - 2)
                Dim len = CSng(Math.Max(0.001, Math.Sqrt((tip.X - from.X) ^ 2 + (tip.Y - from.Y) ^ 2)))
                Dim ux = (tip.X - from.X) / len, uy = (tip.Y - from.Y) / len
                Dim head = {tip, New PointF(tip.X - ux * 2.5F - uy * 1.2F, tip.Y - uy * 2.5F + ux * 1.2F),
                            New PointF(tip.X - ux * 2.5F + uy * 1.2F, tip.Y - uy * 2.5F - ux * 1.2F)}
                Using b = If(l.HeadBrush IsNot Nothing, l.HeadBrush.ToGdi(), New System.Drawing.SolidBrush(penColor))
                    g.FillPolygon(b, head)
                End Using
                If Not String.IsNullOrEmpty(l.Text) Then
                    Dim a = pts((pts.Length - 1) \ 2), c = pts(pts.Length \ 2)
                    g.DrawString(l.Text, ShapeNode.TextFont, Brushes.Black, (a.X + c.X) / 2 + 1, (a.Y + c.Y) / 2 - 4)
                End If
            Next
            For Each n In d.Nodes
                n.Draw(g)
            Next
        End Sub

        Private Shared Function Center(ByVal r As RectangleF) As PointF
            Return New PointF(r.X + r.Width / 2, r.Y + r.Height / 2)
        End Function

        ''' <summary>
        ''' The path of a link: a loop for a link to its own node; with RouteLinks, right angles
        ''' (down and across, or round the right side when going back up); otherwise a straight line
        ''' between the node borders.
        ''' </summary>
        Private Shared Function LinkPoints(ByVal l As DiagramLink) As PointF()
            Dim o = l.Origin.Bounds, d = l.Destination.Bounds
            Dim oc = Center(o), dc = Center(d)
            If l.Origin Is l.Destination Then
                Return {New PointF(o.Right, oc.Y - 3), New PointF(o.Right + 6, oc.Y - 3), New PointF(o.Right + 6, oc.Y + 3), New PointF(o.Right, oc.Y + 3)}
            End If
            If l.Parent IsNot Nothing AndAlso l.Parent.RouteLinks Then
                If d.Top > o.Bottom Then
                    Dim midY = (o.Bottom + d.Top) / 2
                    Return {New PointF(oc.X, o.Bottom), New PointF(oc.X, midY), New PointF(dc.X, midY), New PointF(dc.X, d.Top)}
                ElseIf d.Bottom < o.Top Then
                    Dim x = Math.Max(o.Right, d.Right) + 8
                    Return {New PointF(o.Right, oc.Y), New PointF(x, oc.Y), New PointF(x, dc.Y), New PointF(d.Right, dc.Y)}
                End If
            End If
            Return {BorderPoint(o, dc), BorderPoint(d, oc)}
        End Function

        ''' <summary>Where the line from the centre of r towards p leaves r.</summary>
        Private Shared Function BorderPoint(ByVal r As RectangleF, ByVal p As PointF) As PointF
            Dim c = Center(r)
            Dim dx = p.X - c.X, dy = p.Y - c.Y
            If dx = 0 AndAlso dy = 0 Then Return c
            Dim k = Math.Min(If(dx = 0, Single.MaxValue, Math.Abs(r.Width / 2 / dx)), If(dy = 0, Single.MaxValue, Math.Abs(r.Height / 2 / dy)))
            Return New PointF(c.X + dx * k, c.Y + dy * k)
        End Function
#End Region

#Region "Mouse and keyboard"
        Private Function ToDiagram(ByVal p As Point) As PointF
            Return New PointF(p.X / ZoomScale + _scrollX, p.Y / ZoomScale + _scrollY)
        End Function

        Private Function NodeAt(ByVal p As PointF) As DiagramNode
            For i = _current.Nodes.Count - 1 To 0 Step -1
                If _current.Nodes(i).Bounds.Contains(p) Then Return _current.Nodes(i)
            Next
            Return Nothing
        End Function

        Private Function LinkAt(ByVal p As PointF) As DiagramLink
            Dim tolerance = 4 / ZoomScale
            For Each l In _current.Links
                Dim pts = LinkPoints(l)
                For i = 0 To pts.Length - 2
                    If DistanceToSegment(p, pts(i), pts(i + 1)) <= tolerance Then Return l
                Next
            Next
            Return Nothing
        End Function

        Private Shared Function DistanceToSegment(ByVal p As PointF, ByVal a As PointF, ByVal b As PointF) As Single
            Dim dx = b.X - a.X, dy = b.Y - a.Y
            Dim t = If(dx = 0 AndAlso dy = 0, 0, ((p.X - a.X) * dx + (p.Y - a.Y) * dy) / (dx * dx + dy * dy))
            t = Math.Max(0, Math.Min(1, t))
            Return CSng(Math.Sqrt((p.X - a.X - t * dx) ^ 2 + (p.Y - a.Y - t * dy) ^ 2))
        End Function

        ''' <summary>A drag from the middle half of a node that may have outgoing links draws a link.</summary>
        Private Shared Function StartsLink(ByVal n As DiagramNode, ByVal p As PointF) As Boolean
            If Not n.AllowOutgoingLinks Then Return False
            If (n.EnabledHandles And AdjustmentHandles.Move) = 0 Then Return True
            Dim inner = n.Bounds
            inner.Inflate(-inner.Width / 4, -inner.Height / 4)
            Return inner.Contains(p)
        End Function

        Private Sub Activate(ByVal item As DiagramItem)
            Dim old = TryCast(_current.ActiveItem, DiagramNode)
            _current.ActiveItem = item
            If old IsNot Nothing AndAlso old IsNot item Then _current.RaiseNodeDeactivated(New NodeEventArgs(old))
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            mode = DragMode.None
            pressNode = Nothing
            pressOnEmpty = False
            If e.Y >= Height - TabHeight Then
                TabMouseDown(e)
                Return
            End If
            If _current Is Nothing OrElse e.Clicks > 1 Then Return
            Dim p = ToDiagram(e.Location)
            Dim ctrl = (ModifierKeys And Keys.Control) <> 0
            Dim node = NodeAt(p)
            If node IsNot Nothing Then
                If ctrl AndAlso e.Button = MouseButtons.Left Then
                    node.Selected = Not node.Selected
                ElseIf Not node.Selected Then
                    _current.Selection.Change(node)
                End If
                Activate(node)
                pressNode = node
                If e.Button = MouseButtons.Left Then
                    If StartsLink(node, p) Then
                        mode = DragMode.Link
                    ElseIf (node.EnabledHandles And AdjustmentHandles.Move) <> 0 Then
                        mode = DragMode.Move
                    End If
                End If
            Else
                Dim link = LinkAt(p)
                If link IsNot Nothing Then
                    If ctrl Then link.Selected = Not link.Selected Else _current.Selection.Change(link)
                    Activate(link)
                Else
                    If Not ctrl Then _current.Selection.Clear()
                    Activate(Nothing)
                    pressOnEmpty = True
                End If
            End If
            pressButton = e.Button
            downPx = e.Location
            lastPt = p
            curPt = p
            dragging = False
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If _current Is Nothing Then Return
            Dim p = ToDiagram(e.Location)
            If mode = DragMode.None Then
                Dim n = If(e.Y < Height - TabHeight, NodeAt(p), Nothing)
                Cursor = If(n Is Nothing, Cursors.Default, If(StartsLink(n, p), Cursors.Cross, Cursors.SizeAll))
                If n IsNot pointedNode Then
                    pointedNode = n
                    If n IsNot Nothing Then _current.RaiseNodePointed(New NodeEventArgs(n))
                End If
                Return
            End If
            If Not dragging AndAlso Math.Abs(e.X - downPx.X) + Math.Abs(e.Y - downPx.Y) > 3 Then dragging = True
            If Not dragging Then Return
            If mode = DragMode.Move Then
                MoveNodes(p.X - lastPt.X, p.Y - lastPt.Y)
                lastPt = p
            End If
            curPt = p
            Invalidate()
        End Sub

        ''' <summary>Moves the pressed node (or all selected nodes if it is selected) and the nodes attached to them.</summary>
        Private Sub MoveNodes(ByVal dx As Single, ByVal dy As Single)
            Dim todo As New Stack(Of DiagramNode)(If(pressNode.Selected, _current.Selection.Nodes.ToList(), New List(Of DiagramNode) From {pressNode}))
            Dim moved As New HashSet(Of DiagramNode)
            While todo.Count > 0
                Dim n = todo.Pop()
                If Not moved.Add(n) Then Continue While
                n.Bounds = New RectangleF(n.Bounds.X + dx, n.Bounds.Y + dy, n.Bounds.Width, n.Bounds.Height)
                For Each f In n.SubordinateGroup.AttachedNodes
                    todo.Push(f)
                Next
            End While
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If _current Is Nothing Then Return
            Dim d = _current
            Dim p = ToDiagram(e.Location)
            Dim wasMode = mode, wasDragging = dragging
            mode = DragMode.None
            dragging = False
            If wasDragging Then
                If wasMode = DragMode.Link Then
                    Dim target = NodeAt(p)
                    If target IsNot Nothing Then CreateLink(pressNode, target)
                ElseIf wasMode = DragMode.Move Then
                    d.Changed(True)
                End If
            ElseIf pressNode IsNot Nothing Then
                d.RaiseNodeClicked(New NodeEventArgs(pressNode, pressButton))
            ElseIf pressOnEmpty Then
                d.RaiseClicked(New DiagramEventArgs(pressButton))
            End If
            pressNode = Nothing
            pressOnEmpty = False
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseDoubleClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseDoubleClick(e)
            If _current Is Nothing OrElse e.Y >= Height - TabHeight Then Return
            mode = DragMode.None
            Dim node = NodeAt(ToDiagram(e.Location))
            If node Is Nothing Then Return
            Activate(node)
            _current.RaiseNodeDoubleClicked(New NodeEventArgs(node, e.Button))
        End Sub

        ''' <summary>The link is offered to LinkCreating before it is added to the diagram.</summary>
        Private Sub CreateLink(ByVal origin As DiagramNode, ByVal destination As DiagramNode)
            If Not origin.AllowOutgoingLinks OrElse Not destination.AllowIncomingLinks Then Return
            Dim link As New DiagramLink(origin, destination)
            Dim e As New LinkValidationEventArgs(link)
            _current.RaiseLinkCreating(e)
            If Not e.Cancel Then _current.Links.Add(link)
        End Sub

        ''' <summary>Delete removes the selected nodes, then links, each through its cancellable event.</summary>
        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode <> Keys.Delete OrElse _current Is Nothing Then Return
            Dim d = _current
            For Each n In d.Selection.Nodes.ToList()
                If Not d.Nodes.Contains(n) Then Continue For
                d.ActiveItem = n
                Dim args As New NodeValidationEventArgs(n)
                d.RaiseNodeDeleting(args)
                If Not args.Cancel Then d.Nodes.Remove(n)
            Next
            For Each l In d.Selection.Links.ToList()
                If Not d.Links.Contains(l) Then Continue For
                Dim args As New LinkValidationEventArgs(l)
                d.RaiseLinkDeleting(args)
                If Not args.Cancel Then d.Links.Remove(l)
            Next
            Invalidate()
        End Sub
#End Region

    End Class

End Namespace
