' Stand-in for the MindFusion diagramming library: the diagram items (nodes, links), their
' collections, selection and event arguments. Units are millimetres.
Imports System.Collections.ObjectModel
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Xml

Namespace MindFusion.Diagramming

    ''' <summary>
    ''' This stub has only None and Move, while the library's AdjustmentHandles also has resize
    ''' handles and an All value.
    ''' </summary>
    <Flags>
    Public Enum AdjustmentHandles
        None = 0
        Move = 1
    End Enum

    ''' <summary>
    ''' This stub has only three styles, while the library's HandlesStyle has more, such as
    ''' SquareHandles.
    ''' </summary>
    Public Enum HandlesStyle
        EasyMove
        HatchHandles2
        InvisibleMove
    End Enum

    ''' <summary>
    ''' This stub has only two positions, while the library's AttachToNode also has others, such as
    ''' TopLeft and BottomLeft.
    ''' </summary>
    Public Enum AttachToNode
        TopRight
        BottomRight
    End Enum

    ''' <summary>
    ''' This stub has only Points, while the library's GridStyle has other styles too, such as
    ''' Lines.
    ''' </summary>
    Public Enum GridStyle
        Points
    End Enum

    ''' <summary>Passed to SaveToXml/LoadFromXml: the nodes of the diagram being written or read.</summary>
    Public Class XmlPersistContext
        Friend ReadOnly NodeIndex As New Dictionary(Of DiagramNode, Integer)
        Friend ReadOnly Nodes As New List(Of DiagramNode)
    End Class

    Public MustInherit Class DiagramItem
        Friend Parent As Diagram
        Private _selected As Boolean

        Public Property Id As Object
        Public Property Tag As Object
        Public Property Pen As MindFusion.Drawing.Pen = New MindFusion.Drawing.Pen(Color.Black, 0)

        Public Property Selected As Boolean
            Get
                Return _selected
            End Get
            Set(ByVal value As Boolean)
                If _selected = value Then Return
                _selected = value
                If Parent IsNot Nothing Then Parent.Selection.Sync(Me)
            End Set
        End Property

        Protected Overridable Sub SaveToXml(ByVal xmlElement As XmlElement, ByVal context As XmlPersistContext)
            If Id IsNot Nothing Then xmlElement.SetAttribute("Id", Id.ToString())
            If Tag IsNot Nothing Then xmlElement.SetAttribute("Tag", Tag.ToString())
            If _selected Then xmlElement.SetAttribute("Selected", "true")
            If Pen IsNot Nothing Then
                xmlElement.SetAttribute("PenColor", XmlText.FromColor(Pen.Color))
                xmlElement.SetAttribute("PenWidth", XmlText.FromSingle(Pen.Width))
            End If
        End Sub

        Protected Overridable Sub LoadFromXml(ByVal xmlElement As XmlElement, ByVal context As XmlPersistContext)
            Id = XmlText.Attr(xmlElement, "Id")
            Tag = XmlText.Attr(xmlElement, "Tag")
            _selected = XmlText.Attr(xmlElement, "Selected") = "true"
            If xmlElement.HasAttribute("PenColor") Then
                Pen = New MindFusion.Drawing.Pen(XmlText.ToColor(xmlElement.GetAttribute("PenColor")), XmlText.ToSingle(xmlElement.GetAttribute("PenWidth")))
            Else
                Pen = Nothing
            End If
        End Sub

        ''' <summary>What the item showed when the document was last marked clean; Nothing if added since.</summary>
        Friend CleanState As String

        ''' <summary>What the item shows that the program may change after adding it: its texts and images.</summary>
        Friend Overridable Function State() As String
            Return ""
        End Function

        Friend Sub Save(ByVal xmlElement As XmlElement, ByVal context As XmlPersistContext)
            SaveToXml(xmlElement, context)
        End Sub

        Friend Sub Load(ByVal xmlElement As XmlElement, ByVal context As XmlPersistContext)
            LoadFromXml(xmlElement, context)
        End Sub
    End Class

    ''' <summary>The items attached to a node: they follow it when it is dragged.</summary>
    Public Class Group
        Public Property AutoDeleteItems As Boolean
        Friend ReadOnly AttachedNodes As New List(Of DiagramNode)
    End Class

    Public MustInherit Class DiagramNode
        Inherits DiagramItem

        Private _group As Group
        Friend MasterNode As DiagramNode
        Friend AttachPosition As AttachToNode

        Public Property Bounds As RectangleF
        Public Property EnabledHandles As AdjustmentHandles = AdjustmentHandles.Move
        Public Property HandlesStyle As HandlesStyle
        Public Property AllowIncomingLinks As Boolean = True
        Public Property AllowOutgoingLinks As Boolean = True
        Public ReadOnly Property IncomingLinks As New DiagramLinkCollection
        Public ReadOnly Property OutgoingLinks As New DiagramLinkCollection

        Public ReadOnly Property SubordinateGroup As Group
            Get
                If _group Is Nothing Then _group = New Group
                Return _group
            End Get
        End Property

        ''' <summary>Makes this node follow <paramref name="node"/> when that node is dragged.</summary>
        Public Sub AttachTo(ByVal node As DiagramNode, ByVal position As AttachToNode)
            Detach()
            MasterNode = node
            AttachPosition = position
            If node IsNot Nothing Then node.SubordinateGroup.AttachedNodes.Add(Me)
        End Sub

        Friend Sub Detach()
            If MasterNode IsNot Nothing Then MasterNode.SubordinateGroup.AttachedNodes.Remove(Me)
            MasterNode = Nothing
        End Sub

        Friend Overridable Sub Draw(ByVal g As Graphics)
        End Sub

        Protected Overrides Sub SaveToXml(ByVal xmlElement As XmlElement, ByVal context As XmlPersistContext)
            MyBase.SaveToXml(xmlElement, context)
            xmlElement.SetAttribute("X", XmlText.FromSingle(Bounds.X))
            xmlElement.SetAttribute("Y", XmlText.FromSingle(Bounds.Y))
            xmlElement.SetAttribute("Width", XmlText.FromSingle(Bounds.Width))
            xmlElement.SetAttribute("Height", XmlText.FromSingle(Bounds.Height))
            xmlElement.SetAttribute("EnabledHandles", EnabledHandles.ToString())
            xmlElement.SetAttribute("HandlesStyle", HandlesStyle.ToString())
            xmlElement.SetAttribute("AllowIncomingLinks", AllowIncomingLinks.ToString().ToLower())
            xmlElement.SetAttribute("AllowOutgoingLinks", AllowOutgoingLinks.ToString().ToLower())
            If _group IsNot Nothing AndAlso _group.AutoDeleteItems Then xmlElement.SetAttribute("AutoDeleteItems", "true")
        End Sub

        Protected Overrides Sub LoadFromXml(ByVal xmlElement As XmlElement, ByVal context As XmlPersistContext)
            MyBase.LoadFromXml(xmlElement, context)
            Bounds = New RectangleF(XmlText.ToSingle(xmlElement.GetAttribute("X")), XmlText.ToSingle(xmlElement.GetAttribute("Y")),
                                    XmlText.ToSingle(xmlElement.GetAttribute("Width")), XmlText.ToSingle(xmlElement.GetAttribute("Height")))
            If xmlElement.HasAttribute("EnabledHandles") Then EnabledHandles = [Enum].Parse(GetType(AdjustmentHandles), xmlElement.GetAttribute("EnabledHandles"))
            If xmlElement.HasAttribute("HandlesStyle") Then HandlesStyle = [Enum].Parse(GetType(HandlesStyle), xmlElement.GetAttribute("HandlesStyle"))
            AllowIncomingLinks = xmlElement.GetAttribute("AllowIncomingLinks") <> "false"
            AllowOutgoingLinks = xmlElement.GetAttribute("AllowOutgoingLinks") <> "false"
            If xmlElement.GetAttribute("AutoDeleteItems") = "true" Then SubordinateGroup.AutoDeleteItems = True
        End Sub
    End Class

    Public Class Shape
        Private Shared ReadOnly known As New Dictionary(Of String, Shape)

        Private Sub New(ByVal id As String)
            Me.Id = id
        End Sub

        Public ReadOnly Property Id As String

        Public Shared Function FromId(ByVal id As String) As Shape
            If Not known.ContainsKey(id) Then known(id) = New Shape(id)
            Return known(id)
        End Function

        ''' <summary>The outline: a diamond for the decision shapes, a rectangle otherwise.</summary>
        Friend Function Outline(ByVal r As RectangleF) As Drawing2D.GraphicsPath
            Dim path As New Drawing2D.GraphicsPath
            ' This stub recognises just one outline besides the rectangle, chosen by a substring
            ' of the id, while the library draws each of its predefined shapes from that shape's
            ' own outline.
            If Id.IndexOf("Xor", StringComparison.OrdinalIgnoreCase) >= 0 Then
                Dim cx = r.X + r.Width / 2, cy = r.Y + r.Height / 2
                path.AddPolygon({New PointF(cx, r.Top), New PointF(r.Right, cy), New PointF(cx, r.Bottom), New PointF(r.Left, cy)})
            Else
                path.AddRectangle(r)
            End If
            Return path
        End Function
    End Class

    Public Class ShapeNode
        Inherits DiagramNode

        Friend Shared ReadOnly TextFont As New Font(FontFamily.GenericSansSerif, 3.5F, FontStyle.Regular, GraphicsUnit.World)

        Public Sub New()
            Brush = New MindFusion.Drawing.SolidBrush(Color.White)
            Shape = Shape.FromId("rectangle")
        End Sub

        Public Property Text As String = ""
        Public Property Shape As Shape
        Public Property Image As Image
        Public Property ImageAlign As MindFusion.Drawing.ImageAlign
        Public Property Brush As MindFusion.Drawing.Brush

        Friend Overrides Sub Draw(ByVal g As Graphics)
            Dim r = Bounds
            Using path = Shape.Outline(r)
                If Brush IsNot Nothing Then
                    Using b = Brush.ToGdi()
                        g.FillPath(b, path)
                    End Using
                End If
                If Image IsNot Nothing Then g.DrawImage(Image, ImageRect(r))
                If Pen IsNot Nothing Then
                    Using p = Pen.ToGdi()
                        g.DrawPath(p, path)
                    End Using
                End If
            End Using
            If Not String.IsNullOrEmpty(Text) Then
                Using sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                    g.DrawString(Text, TextFont, Brushes.Black, r, sf)
                End Using
            End If
        End Sub

        Friend Overrides Function State() As String
            Return Text & "|" & (Image IsNot Nothing)
        End Function

        Private Function ImageRect(ByVal r As RectangleF) As RectangleF
            If ImageAlign = MindFusion.Drawing.ImageAlign.Stretch Then Return r
            ' Fit: the largest centred rectangle with the image's proportions.
            Dim k = Math.Min(r.Width / Image.Width, r.Height / Image.Height)
            Dim w = Image.Width * k, h = Image.Height * k
            Return New RectangleF(r.X + (r.Width - w) / 2, r.Y + (r.Height - h) / 2, w, h)
        End Function

        Protected Overrides Sub SaveToXml(ByVal xmlElement As XmlElement, ByVal context As XmlPersistContext)
            MyBase.SaveToXml(xmlElement, context)
            If Text IsNot Nothing Then xmlElement.SetAttribute("Text", Text)
            If Shape IsNot Nothing Then xmlElement.SetAttribute("Shape", Shape.Id)
            xmlElement.SetAttribute("ImageAlign", ImageAlign.ToString())
            Dim solid = TryCast(Brush, MindFusion.Drawing.SolidBrush)
            If solid IsNot Nothing Then xmlElement.SetAttribute("Brush", XmlText.FromColor(solid.Color))
            If Image IsNot Nothing Then
                Using ms As New IO.MemoryStream
                    Image.Save(ms, Imaging.ImageFormat.Png)
                    xmlElement.AppendChild(xmlElement.OwnerDocument.CreateElement("Image")).InnerText = Convert.ToBase64String(ms.ToArray())
                End Using
            End If
        End Sub

        Protected Overrides Sub LoadFromXml(ByVal xmlElement As XmlElement, ByVal context As XmlPersistContext)
            MyBase.LoadFromXml(xmlElement, context)
            Text = XmlText.Attr(xmlElement, "Text")
            Shape = Shape.FromId(If(XmlText.Attr(xmlElement, "Shape"), "rectangle"))
            If xmlElement.HasAttribute("ImageAlign") Then ImageAlign = [Enum].Parse(GetType(MindFusion.Drawing.ImageAlign), xmlElement.GetAttribute("ImageAlign"))
            Brush = If(xmlElement.HasAttribute("Brush"), New MindFusion.Drawing.SolidBrush(XmlText.ToColor(xmlElement.GetAttribute("Brush"))), Nothing)
            Dim img = xmlElement.SelectSingleNode("Image")
            If img IsNot Nothing Then Image = Image.FromStream(New IO.MemoryStream(Convert.FromBase64String(img.InnerText)))
        End Sub
    End Class

    Public Class DiagramLink
        Inherits DiagramItem

        Friend Sub New(ByVal origin As DiagramNode, ByVal destination As DiagramNode)
            Me.Origin = origin
            Me.Destination = destination
        End Sub

        Public ReadOnly Property Origin As DiagramNode
        Public ReadOnly Property Destination As DiagramNode
        Public Property Text As String = ""
        Public Property HeadBrush As MindFusion.Drawing.Brush

        Friend Overrides Function State() As String
            Return Text
        End Function

        ''' <summary>The stand-in has no anchor points: every link leaves from "no anchor" (-1).</summary>
        Public ReadOnly Property OriginAnchor As Integer = -1

        Protected Overrides Sub SaveToXml(ByVal xmlElement As XmlElement, ByVal context As XmlPersistContext)
            MyBase.SaveToXml(xmlElement, context)
            xmlElement.SetAttribute("Origin", context.NodeIndex(Origin).ToString())
            xmlElement.SetAttribute("Destination", context.NodeIndex(Destination).ToString())
            If Text IsNot Nothing Then xmlElement.SetAttribute("Text", Text)
            Dim solid = TryCast(HeadBrush, MindFusion.Drawing.SolidBrush)
            If solid IsNot Nothing Then xmlElement.SetAttribute("HeadBrush", XmlText.FromColor(solid.Color))
        End Sub

        Protected Overrides Sub LoadFromXml(ByVal xmlElement As XmlElement, ByVal context As XmlPersistContext)
            MyBase.LoadFromXml(xmlElement, context)
            Text = XmlText.Attr(xmlElement, "Text")
            If xmlElement.HasAttribute("HeadBrush") Then HeadBrush = New MindFusion.Drawing.SolidBrush(XmlText.ToColor(xmlElement.GetAttribute("HeadBrush")))
        End Sub
    End Class

    Public Class DiagramNodeCollection
        Inherits Collection(Of DiagramNode)

        Friend Owner As Diagram

        ''' <summary>A plain copy: a list of the same nodes, not tied to any diagram.</summary>
        Public Function Clone() As DiagramNodeCollection
            Dim copy As New DiagramNodeCollection
            For Each n In Me
                copy.Add(n)
            Next
            Return copy
        End Function

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As DiagramNode)
            If item Is Nothing OrElse Contains(item) Then Return
            MyBase.InsertItem(index, item)
            If Owner IsNot Nothing Then Owner.NodeAdded(item)
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            Dim item = Me(index)
            MyBase.RemoveItem(index)
            If Owner IsNot Nothing Then Owner.NodeRemoved(item)
        End Sub

        Protected Overrides Sub ClearItems()
            While Count > 0
                RemoveItem(Count - 1)
            End While
        End Sub
    End Class

    Public Class DiagramLinkCollection
        Inherits Collection(Of DiagramLink)

        Friend Owner As Diagram

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As DiagramLink)
            If item Is Nothing OrElse Contains(item) Then Return
            MyBase.InsertItem(index, item)
            If Owner IsNot Nothing Then Owner.LinkAdded(item)
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            Dim item = Me(index)
            MyBase.RemoveItem(index)
            If Owner IsNot Nothing Then Owner.LinkRemoved(item)
        End Sub

        Protected Overrides Sub ClearItems()
            While Count > 0
                RemoveItem(Count - 1)
            End While
        End Sub
    End Class

    ''' <summary>The selected nodes and links, in the order they were selected.</summary>
    Public Class Selection
        Public ReadOnly Property Nodes As New DiagramNodeCollection
        Public ReadOnly Property Links As New DiagramLinkCollection

        ''' <summary>Makes <paramref name="item"/> the only selected item.</summary>
        Public Sub Change(ByVal item As DiagramItem)
            Clear()
            If item IsNot Nothing Then item.Selected = True
        End Sub

        Friend Sub Clear()
            For Each n In Nodes.ToList()
                n.Selected = False
            Next
            For Each l In Links.ToList()
                l.Selected = False
            Next
        End Sub

        Friend Sub Sync(ByVal item As DiagramItem)
            If TypeOf item Is DiagramNode Then
                If item.Selected Then Nodes.Add(item) Else Nodes.Remove(item)
            Else
                If item.Selected Then Links.Add(item) Else Links.Remove(item)
            End If
        End Sub
    End Class

    Public Class Factory
        Private ReadOnly diagram As Diagram

        Friend Sub New(ByVal diagram As Diagram)
            Me.diagram = diagram
        End Sub

        Public Function CreateShapeNode(ByVal x As Single, ByVal y As Single, ByVal width As Single, ByVal height As Single) As ShapeNode
            Dim node As New ShapeNode With {.Bounds = New RectangleF(x, y, width, height)}
            diagram.Nodes.Add(node)
            Return node
        End Function
    End Class

    ''' <summary>Kept for the program's palette code; it only holds the diagram it was made for.</summary>
    Public Class ScriptHelper
        Private ReadOnly diagram As Diagram

        Public Sub New(ByVal diagram As Diagram)
            Me.diagram = diagram
        End Sub
    End Class

    Public Class NodeEventArgs
        Inherits EventArgs

        Public Sub New(ByVal node As DiagramNode)
            Me.New(node, MouseButtons.None)
        End Sub

        Public Sub New(ByVal node As DiagramNode, ByVal mouseButton As MouseButtons)
            Me.Node = node
            Me.MouseButton = mouseButton
        End Sub

        Public ReadOnly Property Node As DiagramNode
        Public ReadOnly Property MouseButton As MouseButtons
    End Class

    Public Class NodeValidationEventArgs
        Inherits NodeEventArgs

        Public Sub New(ByVal node As DiagramNode)
            MyBase.New(node)
        End Sub

        Public Property Cancel As Boolean
    End Class

    Public Class LinkValidationEventArgs
        Inherits EventArgs

        Public Sub New(ByVal link As DiagramLink)
            Me.Link = link
        End Sub

        Public ReadOnly Property Link As DiagramLink
        Public ReadOnly Property Origin As DiagramNode
            Get
                Return Link.Origin
            End Get
        End Property
        Public ReadOnly Property Destination As DiagramNode
            Get
                Return Link.Destination
            End Get
        End Property
        Public Property Cancel As Boolean
    End Class

    Public Class DiagramEventArgs
        Inherits EventArgs

        Public Sub New(ByVal mouseButton As MouseButtons)
            Me.MouseButton = mouseButton
        End Sub

        Public ReadOnly Property MouseButton As MouseButtons
    End Class

    Public Class DiagramPageEventArgs
        Inherits EventArgs

        Public Sub New(ByVal page As DiagramPage)
            DiagramPage = page
        End Sub

        Public ReadOnly Property DiagramPage As DiagramPage
    End Class

    Public Class DiagramPageValidationEventArgs
        Inherits DiagramPageEventArgs

        Public Sub New(ByVal page As DiagramPage)
            MyBase.New(page)
        End Sub

        Public Property Cancel As Boolean
    End Class

    ''' <summary>Text forms of the values written into the diagram XML (invariant culture).</summary>
    Friend Module XmlText
        Function Attr(ByVal el As XmlElement, ByVal name As String) As String
            Return If(el.HasAttribute(name), el.GetAttribute(name), Nothing)
        End Function

        Function FromSingle(ByVal value As Single) As String
            Return value.ToString(Globalization.CultureInfo.InvariantCulture)
        End Function

        Function ToSingle(ByVal text As String) As Single
            If String.IsNullOrEmpty(text) Then Return 0
            Return Single.Parse(text, Globalization.CultureInfo.InvariantCulture)
        End Function

        Function FromColor(ByVal c As Color) As String
            Return "#" & c.ToArgb().ToString("X8")
        End Function

        Function ToColor(ByVal text As String) As Color
            Return Color.FromArgb(Integer.Parse(text.TrimStart("#"c), Globalization.NumberStyles.HexNumber))
        End Function
    End Module

End Namespace
