' Defines a diagram node drawn as a light-grey rectangle holding a small comment icon on the left,
' up to fifteen characters of text in the middle and a breakpoint icon on the right. The
' constructor builds that layout from an XML component definition and keeps the named parts in
' fields, so the public properties only read and write the shape's pen and brush, the two images
' and the text. A node counts as commented exactly when its left image is set.
Imports System.Drawing
Imports MindFusion.Diagramming
Imports MindFusion.Diagramming.Components
Imports MindFusion.Drawing
Imports System.Xml

Public Class NodeCommentoIcone
    Inherits CompositeNode

    Private _shape As MindFusion.Diagramming.Components.ShapeComponent
    Private _imageCommento As MindFusion.Diagramming.Components.ImageComponent
    Private _imageBreakpoint As MindFusion.Diagramming.Components.ImageComponent
    Private _text As MindFusion.Diagramming.Components.TextComponent

    Public Property Stroke() As MindFusion.Drawing.Pen
        Get
            Return _shape.Pen
        End Get

        Set(ByVal value As MindFusion.Drawing.Pen)
            _shape.Pen = value
        End Set
    End Property

    Public Property Fill() As MindFusion.Drawing.Brush
        Get
            Return _shape.Brush
        End Get

        Set(ByVal value As MindFusion.Drawing.Brush)
            _shape.Brush = value
        End Set
    End Property

    Public Property ImageCommento() As System.Drawing.Image
        Get
            Return _imageCommento.Image
        End Get
        Set(ByVal value As System.Drawing.Image)
            _imageCommento.Image = value
        End Set
    End Property

    Public Property ImageBreakpoint() As System.Drawing.Image
        Get
            Return _imageBreakpoint.Image
        End Get
        Set(ByVal value As System.Drawing.Image)
            _imageBreakpoint.Image = value
        End Set
    End Property

    Public Property Text() As String
        Get
            Return _text.Text
        End Get
        Set(ByVal value As String)
            ' Longer text is cut to its first 15 characters plus "...", so a 20-character name
            ' shows as 18 characters; value must not be Nothing, because its Length is read first.
            If value.Length > 15 Then
                _text.Text = value.Substring(0, 15) & "..."
            Else
                _text.Text = value
            End If

        End Set
    End Property

    Public Sub New(ByVal diagram As Diagram)
        MyBase.New(diagram)

        ' The layout puts a rectangle under a border with 1 unit of padding, which holds a one-row
        ' grid whose columns are 7, 24 and 7 wide: the 5-by-5 comment image, the text in Segoe UI
        ' 7pt, and the 5-by-5 breakpoint image.
        Dim definition As String =
            "<SimplePanel>" &
            "  <Shape Name=""Shape"" Shape=""Rectangle"" />" &
            "  <Border Padding=""1"">" &
            "    <GridPanel>" &
            "      <GridPanel.Columns>" &
            "        <GridColumn Width=""7"" />" &
            "        <GridColumn Width=""24""/>" &
            "        <GridColumn Width=""7""/>" &
            "      </GridPanel.Columns>" &
            "      <GridPanel.Rows>" &
            "        <GridRow />" &
            "      </GridPanel.Rows>" &
            "      <Image Name=""imageComment"" Width=""5"" Height=""5"" GridColumn=""0"" />" &
            "      <Text Name=""Text"" Font=""Segoe UI, 7pt"" TextAlignment=""Near"" GridColumn=""1"" />" &
            "      <Image Name=""imageBreakpoint"" Width=""5"" Height=""5"" GridColumn=""2"" />" &
            "    </GridPanel>" &
            "  </Border>" &
            "</SimplePanel>"

        Components.Add(XmlLoader.Load(definition, Me, Nothing))

        ' The strings given to FindComponent must match the Name attributes in the definition
        ' above; every property dereferences these fields, so a renamed element would leave its
        ' field Nothing and that property would fail.
        _shape = FindComponent("Shape")
        _imageCommento = FindComponent("imageComment")
        _imageBreakpoint = FindComponent("imageBreakpoint")
        _text = FindComponent("Text")

        ' Defaults are set through the properties: a black pen of width 0 and a light-grey solid
        ' fill, which callers may replace afterwards.
        Stroke = New MindFusion.Drawing.Pen(Color.Black, 0)
        Fill = New MindFusion.Drawing.SolidBrush(Color.LightGray)

    End Sub

    Private Sub OnImageClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        MessageBox.Show("The image was clicked.")
    End Sub

    ''' <summary>
    ''' True when ImageCommento holds an image, which is set only for a block with a comment.
    ''' </summary>
    Public Function HasComment() As Boolean
        If _imageCommento IsNot Nothing AndAlso _imageCommento.Image IsNot Nothing Then Return True Else Return False
    End Function
    ''' <summary>
    ''' Empty override: this method writes no XML for the node.
    ''' </summary>
    Protected Overrides Sub SaveToXml(ByVal xmlElement As XmlElement, ByVal context As XmlPersistContext)
        ' NOP
    End Sub

End Class
