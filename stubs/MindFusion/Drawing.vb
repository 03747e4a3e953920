' Stand-in for the MindFusion diagramming library: pens and brushes of the diagram items
' (widths in millimetres) and the image alignment of a node.
Namespace MindFusion.Drawing

    Public Class Pen
        Public Sub New(ByVal color As System.Drawing.Color)
            Me.New(color, 0)
        End Sub

        Public Sub New(ByVal color As System.Drawing.Color, ByVal width As Single)
            Me.Color = color
            Me.Width = width
        End Sub

        Public Property Color As System.Drawing.Color
        Public Property Width As Single

        Friend Function ToGdi() As System.Drawing.Pen
            Return New System.Drawing.Pen(Color, Width)
        End Function
    End Class

    Public MustInherit Class Brush
        Friend MustOverride Function ToGdi() As System.Drawing.Brush
    End Class

    Public Class SolidBrush
        Inherits Brush

        Public Sub New(ByVal color As System.Drawing.Color)
            Me.Color = color
        End Sub

        Public Property Color As System.Drawing.Color

        Friend Overrides Function ToGdi() As System.Drawing.Brush
            Return New System.Drawing.SolidBrush(Color)
        End Function
    End Class

    ''' <summary>
    ''' This stub has only Fit and Stretch, while the library's ImageAlign also has other
    ''' placements, such as Center and Tile.
    ''' </summary>
    Public Enum ImageAlign
        Fit
        Stretch
    End Enum

End Namespace
