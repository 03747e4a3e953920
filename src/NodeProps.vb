' Holds a reference to a shape node plus string properties for an ID, two sources and a
' destination. Each property is a plain get/set over its backing field, with no validation.
Imports System.ComponentModel

Public Class NodeProps
	Private cNode As MindFusion.Diagramming.ShapeNode

	Private _id As String
	Private _sA, _sB, _dest As String
	Private _custom As String
	Private _text As String
	Private _font As Font
	Private _fillColor As Color
	Public Sub New(ByVal sNode As MindFusion.Diagramming.ShapeNode)
		cNode = sNode
	End Sub

	''' <summary>
	''' These attributes let a property grid group ID under "Properties" and show its description.
	''' </summary>
	<Category("Properties"), Description("My Custom Properties.")>
	Public Property ID() As String
		Get
			Return _id
		End Get
		Set(ByVal value As String)
			_id = value
		End Set
	End Property
	Public Property SourceA() As String
		Get
			Return _sA
		End Get
		Set(ByVal value As String)
			_sA = value
		End Set
	End Property
	Public Property SourceB() As String
		Get
			Return _sB
		End Get
		Set(ByVal value As String)
			_sB = value
		End Set
	End Property
	Public Property Dest() As String
		Get
			Return _dest
		End Get
		Set(ByVal value As String)
			_dest = value
		End Set
	End Property
End Class
