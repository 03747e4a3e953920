' Builds a composite MindFusion diagram node whose look comes from an XML component template
' parsed in the constructor. The template draws a rectangle behind a padded three-column grid: an
' ID text above two small images, then two text columns. After loading, the constructor looks up
' each named child and caches it in a field. The public properties read and write those cached
' components directly, and HasComment checks whether the comment image holds a picture.
Imports MindFusion.Diagramming

Public Class NodeCommentoInfo
	Inherits CompositeNode
	''' <summary>
	''' Each field is set only in the constructor from a FindComponent lookup by the template's Name
	''' attributes. If an element is renamed, the lookup for it finds nothing and the matching
	''' property fails on access.
	''' </summary>
	Private _shape As MindFusion.Diagramming.Components.ShapeComponent
	Private _image As MindFusion.Diagramming.Components.ImageComponent
	Private _image2 As MindFusion.Diagramming.Components.ImageComponent
	Private _text1 As MindFusion.Diagramming.Components.TextComponent
	Private _text2 As MindFusion.Diagramming.Components.TextComponent
	Private _textId As MindFusion.Diagramming.Components.TextComponent


	''' <summary>
	''' Stroke and Fill forward to the background rectangle component, so the node's outline and
	''' fill are that shape's pen and brush.
	''' </summary>
	Public Property Stroke() As MindFusion.Drawing.Pen
		Get
			Return _shape.Pen
		End Get
		Set
			_shape.Pen = Value
		End Set
	End Property
	Public Property Fill() As MindFusion.Drawing.Brush
		Get
			Return _shape.Brush
		End Get
		Set
			_shape.Brush = Value
		End Set
	End Property
	Public Property Image() As System.Drawing.Image
		Get
			Return _image.Image
		End Get
		Set
			_image.Image = Value
		End Set

	End Property
	Public Property Image2() As System.Drawing.Image
		Get
			Return _image2.Image
		End Get
		Set
			_image2.Image = Value
		End Set
	End Property

	Public Property Text1() As String
		Get
			Return _text1.Text
		End Get
		Set
			_text1.Text = Value
		End Set
	End Property

	Public Property Text2() As String
		Get
			Return _text2.Text
		End Get
		Set
			_text2.Text = Value
		End Set
	End Property
	Public Property TextID() As String
		Get
			Return _textId.Text
		End Get
		Set
			_textId.Text = Value
		End Set
	End Property


	Public Sub New(ByVal diagram As Diagram)
		MyBase.New(diagram)

		' The grid columns are 10, 26 and 26 units wide, and the grid sits inside a 0.5 padding
		' border. In column 0, the 8x10 ID text is stacked above two 5x5 images.
		Dim xml As String = "" & "<SimplePanel>" & "  <Shape Name=""Shape"" Shape=""Rectangle"" />" & "  <Border Padding=""0.5"">" & "    <GridPanel>" & "      <GridPanel.Columns>" & "        <GridColumn Width=""10"" />" & "        <GridColumn Width=""26"" />" & "        <GridColumn Width=""26"" />" & "      </GridPanel.Columns>" & "      <GridPanel.Rows>" & "        <GridRow />" & "      </GridPanel.Rows>" & "      <StackPanel Orientation=""Vertical"" GridColumn=""0"">" & "      <Text Name=""TextId"" Font=""Segoe UI, 7pt"" TextAlignment=""Near"" Width=""8"" Height=""10"" />" & "      <Image Name=""ImageComment"" Width=""5"" Height=""5"" />" & "      <Image Name=""ImageBreakpoint"" Width=""5"" Height=""5""/>" & "      </StackPanel>" & "      <StackPanel Orientation=""Vertical"" GridColumn=""1"">" & "      <Text Name=""Text1"" Font=""Segoe UI, 8pt"" TextAlignment=""Near"" />" & "      </StackPanel>" & "      <StackPanel Orientation=""Vertical"" GridColumn=""2"">" & "      <Text Name=""Text2"" Font=""Segoe UI, 8pt"" TextAlignment=""Near"" />" & "      </StackPanel>" & "    </GridPanel>" & "  </Border>" & "</SimplePanel>"

		' The parsed tree must be added to Components before the lookups below, because
		' FindComponent searches this node's components.
		Components.Add(MindFusion.Diagramming.Components.XmlLoader.Load(xml, Me, Nothing))
		' Each cast must match the element type in the template: Shape to ShapeComponent, Image to
		' ImageComponent, and Text to TextComponent.
		_shape = CType(FindComponent("Shape"), MindFusion.Diagramming.Components.ShapeComponent)
		_image = CType(FindComponent("ImageComment"), MindFusion.Diagramming.Components.ImageComponent)
		_image2 = CType(FindComponent("ImageBreakpoint"), MindFusion.Diagramming.Components.ImageComponent)
		_text1 = CType(FindComponent("Text1"), MindFusion.Diagramming.Components.TextComponent)
		_text2 = CType(FindComponent("Text2"), MindFusion.Diagramming.Components.TextComponent)
		_textId = CType(FindComponent("TextId"), MindFusion.Diagramming.Components.TextComponent)

		' Stroke and Fill run only after the lookups, because their setters dereference _shape.
		Stroke = New MindFusion.Drawing.Pen(Color.Black, 0)


		Fill = New MindFusion.Drawing.SolidBrush(Color.White)

	End Sub

	Private Sub OnImageClicked(ByVal sender As Object, ByVal e As EventArgs)
		MessageBox.Show("The image was clicked.")
	End Sub
	Public Function HasComment() As Boolean
		' If the comment image component was never found, this returns False instead of failing.
		' Otherwise it returns True only when an image has been assigned through the Image
		' property.
		Return If(_image Is Nothing, False, _image.Image IsNot Nothing)
	End Function


	Protected Overrides Sub SaveToXml(ByVal xmlElement As System.Xml.XmlElement, ByVal context As MindFusion.Diagramming.XmlPersistContext)

	End Sub
End Class
