' Stand-in for the MindFusion diagramming library: composite nodes, whose look is a tree of
' components (panels, shape, image, text) read from a small XML definition.
Imports System.Drawing
Imports System.Xml
Imports MindFusion.Diagramming.Components

Namespace MindFusion.Diagramming

    Public Class CompositeNode
        Inherits DiagramNode

        ''' <summary>
        ''' The diagram argument is ignored in this stub, so the node takes none of that diagram's
        ''' default styles, as the library's constructor does; the node still joins a diagram only
        ''' when it is added to that diagram's Nodes.
        ''' </summary>
        Public Sub New(ByVal parent As Diagram)
        End Sub

        Public ReadOnly Property Components As New List(Of ComponentBase)

        ''' <summary>The component with the given Name attribute, searched through the whole tree.</summary>
        Public Function FindComponent(ByVal name As String) As ComponentBase
            For Each c In Components
                Dim found = c.Find(name)
                If found IsNot Nothing Then Return found
            Next
            Return Nothing
        End Function

        Friend Overrides Function State() As String
            Return String.Join("|", Components.Select(Function(c) c.State()))
        End Function

        Friend Overrides Sub Draw(ByVal g As Graphics)
            Dim state = g.Save()
            Dim clip = Bounds
            clip.Inflate(0.5F, 0.5F)
            g.IntersectClip(clip)
            For Each c In Components
                c.Draw(g, Bounds)
            Next
            g.Restore(state)
        End Sub
    End Class

End Namespace

Namespace MindFusion.Diagramming.Components

    ''' <summary>
    ''' A component and its children. Panels lay their children out: SimplePanel gives each the
    ''' whole area, Border insets it by Padding, GridPanel splits it into its columns (widths
    ''' scaled to the node) by GridColumn, StackPanel stacks them vertically by Height.
    ''' </summary>
    Public Class ComponentBase
        Friend Kind As String
        Friend Name As String
        Friend Width As Single = Single.NaN
        Friend Height As Single = Single.NaN
        Friend GridColumn As Integer
        Friend Padding As Single
        Friend ReadOnly Columns As New List(Of Single)
        Friend ReadOnly Children As New List(Of ComponentBase)

        Friend Function Find(ByVal componentName As String) As ComponentBase
            If Name = componentName Then Return Me
            For Each c In Children
                Dim found = c.Find(componentName)
                If found IsNot Nothing Then Return found
            Next
            Return Nothing
        End Function

        Friend Sub Draw(ByVal g As Graphics, ByVal r As RectangleF)
            DrawSelf(g, r)
            Select Case Kind
                Case "Border"
                    r.Inflate(-Padding, -Padding)
                    For Each c In Children
                        c.Draw(g, r)
                    Next
                Case "GridPanel"
                    Dim total = Math.Max(Columns.Sum(), 0.001F)
                    For Each c In Children
                        Dim x = r.X, w = r.Width
                        If c.GridColumn < Columns.Count Then
                            x += Columns.Take(c.GridColumn).Sum() * r.Width / total
                            w = Columns(c.GridColumn) * r.Width / total
                        End If
                        c.Draw(g, New RectangleF(x, r.Y, w, r.Height))
                    Next
                Case "StackPanel"
                    Dim y = r.Y
                    For Each c In Children
                        Dim h = If(Single.IsNaN(c.Height), r.Bottom - y, c.Height)
                        c.Draw(g, New RectangleF(r.X, y, r.Width, h))
                        y += h
                    Next
                Case Else
                    For Each c In Children
                        c.Draw(g, r)
                    Next
            End Select
        End Sub

        Friend Overridable Sub DrawSelf(ByVal g As Graphics, ByVal r As RectangleF)
        End Sub

        ''' <summary>The texts and images of the component and its children.</summary>
        Friend Overridable Function State() As String
            Return String.Join("|", Children.Select(Function(c) c.State()))
        End Function
    End Class

    Public Class ShapeComponent
        Inherits ComponentBase

        Public Property Pen As MindFusion.Drawing.Pen
        Public Property Brush As MindFusion.Drawing.Brush

        Friend Overrides Sub DrawSelf(ByVal g As Graphics, ByVal r As RectangleF)
            If Brush IsNot Nothing Then
                Using b = Brush.ToGdi()
                    g.FillRectangle(b, r)
                End Using
            End If
            If Pen IsNot Nothing Then
                Using p = Pen.ToGdi()
                    g.DrawRectangle(p, r.X, r.Y, r.Width, r.Height)
                End Using
            End If
        End Sub
    End Class

    Public Class ImageComponent
        Inherits ComponentBase

        Public Property Image As Image

        Friend Overrides Function State() As String
            Return (Image IsNot Nothing).ToString()
        End Function

        Friend Overrides Sub DrawSelf(ByVal g As Graphics, ByVal r As RectangleF)
            If Image Is Nothing Then Return
            g.DrawImage(Image, r.X, r.Y, If(Single.IsNaN(Width), r.Width, Width), If(Single.IsNaN(Height), r.Height, Height))
        End Sub
    End Class

    Public Class TextComponent
        Inherits ComponentBase

        Friend Font As Font
        Friend Near As Boolean

        Public Property Text As String = ""

        Friend Overrides Function State() As String
            Return Text
        End Function

        Friend Overrides Sub DrawSelf(ByVal g As Graphics, ByVal r As RectangleF)
            If String.IsNullOrEmpty(Text) Then Return
            Dim align = If(Near, StringAlignment.Near, StringAlignment.Center)
            Using sf As New StringFormat With {.Alignment = align, .LineAlignment = StringAlignment.Near}
                g.DrawString(Text, If(Font, ShapeNode.TextFont), Brushes.Black, r, sf)
            End Using
        End Sub
    End Class

    Public NotInheritable Class XmlLoader
        ''' <summary>Builds the component tree of the definition (sizes in millimetres).</summary>
        Public Shared Function Load(ByVal xml As String, ByVal node As CompositeNode, ByVal context As Object) As ComponentBase
            Dim doc As New XmlDocument
            doc.LoadXml(xml)
            Return Build(doc.DocumentElement)
        End Function

        Private Shared Function Build(ByVal el As XmlElement) As ComponentBase
            Dim c As ComponentBase
            Select Case el.Name
                Case "Shape" : c = New ShapeComponent
                Case "Image" : c = New ImageComponent
                Case "Text"
                    Dim t As New TextComponent With {.Near = el.GetAttribute("TextAlignment") = "Near"}
                    ' "Segoe UI, 7pt": only the size is used, converted to millimetres.
                    Dim parts = el.GetAttribute("Font").Split(","c)
                    If parts.Length = 2 Then
                        ' The face here is always the generic sans-serif family, whereas the
                        ' library uses the family named in the attribute. The size is converted to
                        ' millimetres, so "7pt" becomes 7 × 25.4 / 72 ≈ 2.47 world units.
                        t.Font = New Font(FontFamily.GenericSansSerif, ParseNumber(parts(1).Replace("pt", "")) * 25.4F / 72, FontStyle.Regular, GraphicsUnit.World)
                    End If
                    c = t
                Case Else : c = New ComponentBase
            End Select
            c.Kind = el.Name
            If el.HasAttribute("Name") Then c.Name = el.GetAttribute("Name")
            If el.HasAttribute("Width") Then c.Width = ParseNumber(el.GetAttribute("Width"))
            If el.HasAttribute("Height") Then c.Height = ParseNumber(el.GetAttribute("Height"))
            If el.HasAttribute("GridColumn") Then c.GridColumn = CInt(el.GetAttribute("GridColumn"))
            If el.HasAttribute("Padding") Then c.Padding = ParseNumber(el.GetAttribute("Padding"))
            For Each child In el.ChildNodes.OfType(Of XmlElement)()
                If child.Name = "GridPanel.Columns" Then
                    For Each col In child.ChildNodes.OfType(Of XmlElement)()
                        c.Columns.Add(ParseNumber(col.GetAttribute("Width")))
                    Next
                ElseIf Not child.Name.Contains(".") Then
                    c.Children.Add(Build(child))
                End If
            Next
            Return c
        End Function

        Private Shared Function ParseNumber(ByVal text As String) As Single
            Return Single.Parse(text.Trim(), Globalization.CultureInfo.InvariantCulture)
        End Function
    End Class

End Namespace
