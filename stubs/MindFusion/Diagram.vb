' Stand-in for the MindFusion diagramming library: the diagram (a page of nodes and links), its
' events, the document of pages, and the plain XML the diagram is saved to and loaded from.
Imports System.Collections.ObjectModel
Imports System.Drawing
Imports System.Xml

Namespace MindFusion.Diagramming

    Public Class Diagram
        Private Shared ReadOnly classNames As New Dictionary(Of String, Type)
        Private loading As Boolean

        Public Sub New()
            Nodes = New DiagramNodeCollection With {.Owner = Me}
            Links = New DiagramLinkCollection With {.Owner = Me}
            Factory = New Factory(Me)
        End Sub

        Public ReadOnly Property Nodes As DiagramNodeCollection
        Public ReadOnly Property Links As DiagramLinkCollection
        Public ReadOnly Property Selection As New Selection
        Public ReadOnly Property Factory As Factory
        Public Property ActiveItem As DiagramItem
        Public Property Tag As Object
        ''' <summary>Links are drawn as right-angled paths instead of straight lines.</summary>
        Public Property RouteLinks As Boolean
        Public Property ShowGrid As Boolean
        Public Property GridStyle As GridStyle
        Friend Property Document As DiagramDocument

        Public Event LinkCreating As EventHandler(Of LinkValidationEventArgs)
        Public Event LinkDeleting As EventHandler(Of LinkValidationEventArgs)
        Public Event NodeClicked As EventHandler(Of NodeEventArgs)
        Public Event NodeDoubleClicked As EventHandler(Of NodeEventArgs)
        Public Event NodeDeactivated As EventHandler(Of NodeEventArgs)
        ''' <summary>The mouse came over a node.</summary>
        Public Event NodePointed As EventHandler(Of NodeEventArgs)
        Public Event NodeDeleting As EventHandler(Of NodeValidationEventArgs)
        Public Event NodeDeleted As EventHandler(Of NodeEventArgs)
        Public Event Clicked As EventHandler(Of DiagramEventArgs)

        ''' <summary>Registers a node class under the element name used for it in the XML.</summary>
        Public Shared Sub RegisterItemClass(ByVal itemClass As Type, ByVal classId As String, ByVal classVersion As Integer)
            ' This stub ignores classVersion and writes no version into the XML. The library keeps
            ' the version with the registered class for the files it saves.
            classNames(classId) = itemClass
        End Sub

        ''' <summary>The first node whose Id has the same text as <paramref name="id"/>.</summary>
        Public Function FindNodeById(ByVal id As Object) As DiagramNode
            If id Is Nothing Then Return Nothing
            For Each n In Nodes
                If n.Id IsNot Nothing AndAlso n.Id.ToString() = id.ToString() Then Return n
            Next
            Return Nothing
        End Function

        ''' <summary>Replaces the content with the (first) page of the file.</summary>
        Public Sub LoadFromXml(ByVal fileName As String)
            Dim doc As New XmlDocument
            doc.Load(fileName)
            Dim el = doc.DocumentElement
            ' Only this stub's own Page layout is read. A file whose root has a different name,
            ' such as a file the library itself saves, is passed whole to ReadPage. Its children
            ' match neither ShapeNode nor a registered class name, so they are skipped and the
            ' diagram is left empty.
            If el.Name = "Document" Then el = el.SelectSingleNode("Page")
            ReadPage(el)
        End Sub

#Region "Events raised by the view"
        Friend Sub RaiseLinkCreating(ByVal e As LinkValidationEventArgs)
            RaiseEvent LinkCreating(Me, e)
        End Sub
        Friend Sub RaiseLinkDeleting(ByVal e As LinkValidationEventArgs)
            RaiseEvent LinkDeleting(Me, e)
        End Sub
        Friend Sub RaiseNodeClicked(ByVal e As NodeEventArgs)
            RaiseEvent NodeClicked(Me, e)
        End Sub
        Friend Sub RaiseNodeDoubleClicked(ByVal e As NodeEventArgs)
            RaiseEvent NodeDoubleClicked(Me, e)
        End Sub
        Friend Sub RaiseNodeDeactivated(ByVal e As NodeEventArgs)
            RaiseEvent NodeDeactivated(Me, e)
        End Sub
        Friend Sub RaiseNodePointed(ByVal e As NodeEventArgs)
            RaiseEvent NodePointed(Me, e)
        End Sub
        Friend Sub RaiseNodeDeleting(ByVal e As NodeValidationEventArgs)
            RaiseEvent NodeDeleting(Me, e)
        End Sub
        Friend Sub RaiseClicked(ByVal e As DiagramEventArgs)
            RaiseEvent Clicked(Me, e)
        End Sub
#End Region

#Region "Collection changes"
        Friend Sub Changed(ByVal edit As Boolean)
            If Document Is Nothing OrElse loading Then Return
            If edit Then Document.Dirty = True
            Document.RaiseChanged()
        End Sub

        Friend Sub NodeAdded(ByVal node As DiagramNode)
            node.Parent = Me
            If node.Selected Then Selection.Sync(node)
            Changed(True)
        End Sub

        Friend Sub NodeRemoved(ByVal node As DiagramNode)
            For Each l In node.IncomingLinks.Concat(node.OutgoingLinks).ToList()
                Links.Remove(l)
            Next
            Selection.Nodes.Remove(node)
            If ActiveItem Is node Then ActiveItem = Nothing
            node.Parent = Nothing
            node.Detach()
            Dim group = node.SubordinateGroup
            For Each follower In group.AttachedNodes.ToList()
                follower.Detach()
                If group.AutoDeleteItems Then Nodes.Remove(follower)
            Next
            If Not loading Then RaiseEvent NodeDeleted(Me, New NodeEventArgs(node))
            Changed(True)
        End Sub

        Friend Sub LinkAdded(ByVal link As DiagramLink)
            link.Parent = Me
            link.Origin.OutgoingLinks.Add(link)
            link.Destination.IncomingLinks.Add(link)
            If link.Selected Then Selection.Sync(link)
            Changed(True)
        End Sub

        Friend Sub LinkRemoved(ByVal link As DiagramLink)
            link.Origin.OutgoingLinks.Remove(link)
            link.Destination.IncomingLinks.Remove(link)
            Selection.Links.Remove(link)
            If ActiveItem Is link Then ActiveItem = Nothing
            link.Parent = Nothing
            Changed(True)
        End Sub
#End Region

#Region "XML"
        ''' <summary>
        ''' Writes the given nodes and the links between them into a Page element. A node whose
        ''' SaveToXml writes nothing is left out.
        ''' </summary>
        Friend Function WritePage(ByVal doc As XmlDocument, ByVal items As IEnumerable(Of DiagramNode)) As XmlElement
            Dim page = doc.CreateElement("Page")
            Dim dp = TryCast(Me, DiagramPage)
            If dp IsNot Nothing AndAlso dp.Title IsNot Nothing Then page.SetAttribute("Title", dp.Title)
            If Tag IsNot Nothing Then page.SetAttribute("Tag", Tag.ToString())
            page.SetAttribute("ShowGrid", ShowGrid.ToString().ToLower())
            page.SetAttribute("GridStyle", GridStyle.ToString())
            page.SetAttribute("RouteLinks", RouteLinks.ToString().ToLower())
            Dim context As New XmlPersistContext
            For Each n In items
                Dim el = doc.CreateElement(ClassName(n))
                n.Save(el, context)
                If el.HasAttributes OrElse el.HasChildNodes Then
                    context.NodeIndex(n) = context.Nodes.Count
                    context.Nodes.Add(n)
                    page.AppendChild(el)
                End If
            Next
            For i = 0 To context.Nodes.Count - 1
                Dim master = context.Nodes(i).MasterNode
                If master IsNot Nothing AndAlso context.NodeIndex.ContainsKey(master) Then
                    Dim el = DirectCast(page.ChildNodes(i), XmlElement)
                    el.SetAttribute("AttachTo", context.NodeIndex(master).ToString())
                    el.SetAttribute("AttachPosition", context.Nodes(i).AttachPosition.ToString())
                End If
            Next
            For Each l In Links
                If context.NodeIndex.ContainsKey(l.Origin) AndAlso context.NodeIndex.ContainsKey(l.Destination) Then
                    Dim el = doc.CreateElement("Link")
                    l.Save(el, context)
                    page.AppendChild(el)
                End If
            Next
            Return page
        End Function

        ''' <summary>Replaces the nodes and links with those of the page element; page attributes missing from it are kept.</summary>
        Friend Sub ReadPage(ByVal page As XmlElement)
            loading = True
            Links.Clear()
            Nodes.Clear()
            ActiveItem = Nothing
            Dim dp = TryCast(Me, DiagramPage)
            If dp IsNot Nothing AndAlso page.HasAttribute("Title") Then dp.Title = page.GetAttribute("Title")
            If page.HasAttribute("Tag") Then Tag = page.GetAttribute("Tag")
            If page.HasAttribute("ShowGrid") Then ShowGrid = page.GetAttribute("ShowGrid") = "true"
            If page.HasAttribute("GridStyle") Then GridStyle = [Enum].Parse(GetType(GridStyle), page.GetAttribute("GridStyle"))
            If page.HasAttribute("RouteLinks") Then RouteLinks = page.GetAttribute("RouteLinks") = "true"
            ReadItems(page, 0, 0)
            loading = False
            Changed(False)
        End Sub

        ''' <summary>Adds the nodes and links of the page element, moved by (dx, dy); returns them.</summary>
        Friend Function ReadItems(ByVal page As XmlElement, ByVal dx As Single, ByVal dy As Single) As List(Of DiagramItem)
            Dim context As New XmlPersistContext
            Dim added As New List(Of DiagramItem)
            Dim nodeElements As New List(Of XmlElement)
            For Each el In page.ChildNodes.OfType(Of XmlElement)().Where(Function(x) x.Name <> "Link")
                Dim node As DiagramNode = Nothing
                If el.Name = "ShapeNode" Then
                    node = New ShapeNode
                ElseIf classNames.ContainsKey(el.Name) Then
                    node = Activator.CreateInstance(classNames(el.Name), Me)
                End If
                If node Is Nothing Then Continue For
                node.Load(el, context)
                node.Bounds = New RectangleF(node.Bounds.X + dx, node.Bounds.Y + dy, node.Bounds.Width, node.Bounds.Height)
                context.Nodes.Add(node)
                nodeElements.Add(el)
                Nodes.Add(node)
                added.Add(node)
            Next
            For i = 0 To nodeElements.Count - 1
                If nodeElements(i).HasAttribute("AttachTo") Then
                    context.Nodes(i).AttachTo(context.Nodes(CInt(nodeElements(i).GetAttribute("AttachTo"))),
                                              [Enum].Parse(GetType(AttachToNode), nodeElements(i).GetAttribute("AttachPosition")))
                End If
            Next
            For Each el In page.ChildNodes.OfType(Of XmlElement)().Where(Function(x) x.Name = "Link")
                Dim link As New DiagramLink(context.Nodes(CInt(el.GetAttribute("Origin"))), context.Nodes(CInt(el.GetAttribute("Destination"))))
                link.Load(el, context)
                Links.Add(link)
                added.Add(link)
            Next
            Return added
        End Function

        Private Shared Function ClassName(ByVal node As DiagramNode) As String
            For Each pair In classNames
                If pair.Value Is node.GetType() Then Return pair.Key
            Next
            Return node.GetType().Name
        End Function
#End Region
    End Class

    Public Class DiagramPage
        Inherits Diagram

        Private _title As String

        Public Property Title As String
            Get
                Return _title
            End Get
            Set(ByVal value As String)
                _title = value
                Changed(False)
            End Set
        End Property
    End Class

    Public Class DiagramDocument
        Public Sub New()
            AddHandler Pages.CollectionChanged,
                Sub(sender, e)
                    If e.NewItems IsNot Nothing Then
                        For Each p As DiagramPage In e.NewItems
                            p.Document = Me
                        Next
                    End If
                    RaiseChanged()
                End Sub
        End Sub

        Public ReadOnly Property Pages As New ObservableCollection(Of DiagramPage)

        Private _dirty As Boolean

        ''' <summary>
        ''' Set by edits of the pages, and by a change to what one of their items shows since the flag
        ''' was last cleared; cleared by whoever saves the document.
        ''' </summary>
        Public Property Dirty As Boolean
            Get
                Return _dirty OrElse Items().Any(Function(i) i.CleanState IsNot Nothing AndAlso i.CleanState <> i.State())
            End Get
            Set(ByVal value As Boolean)
                _dirty = value
                If Not value Then
                    For Each i In Items()
                        i.CleanState = i.State()
                    Next
                End If
            End Set
        End Property

        Private Function Items() As IEnumerable(Of DiagramItem)
            Return Pages.SelectMany(Function(p) p.Nodes.Cast(Of DiagramItem)().Concat(p.Links))
        End Function

        Friend Event Changed As EventHandler

        Friend Sub RaiseChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace
