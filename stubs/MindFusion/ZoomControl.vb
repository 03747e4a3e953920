' Stand-in for the MindFusion diagramming library: the zoom control, a "-" / "+" pair around the
' zoom factor in percent, applied to its target view.
Imports System.Drawing
Imports System.Windows.Forms
Imports MindFusion.Diagramming.WinForms

Namespace MindFusion.Common.WinForms

    Public Class ZoomControl
        Inherits Control

        ''' <summary>
        ''' The step and the 10 to 500 range are fixed in this stub, whereas the MindFusion zoom
        ''' control exposes them as the settable properties ZoomStep, MinZoomFactor and
        ''' MaxZoomFactor.
        ''' </summary>
        Private Const ZoomStep As Single = 10
        Private _zoom As Single = 100
        Private _target As TabbedDiagramView

        Public Sub New()
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(150, 24)
            End Get
        End Property

        Public Property Target As TabbedDiagramView
            Get
                Return _target
            End Get
            Set(ByVal value As TabbedDiagramView)
                _target = value
                If _target IsNot Nothing Then _target.ZoomFactor = _zoom
            End Set
        End Property

        ''' <summary>In percent, 10 to 500.</summary>
        Public Property ZoomFactor As Single
            Get
                Return _zoom
            End Get
            Set(ByVal value As Single)
                _zoom = Math.Max(10, Math.Min(500, value))
                If _target IsNot Nothing Then _target.ZoomFactor = _zoom
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim w = Width \ 3
            e.Graphics.DrawRectangle(Pens.Gray, 0, 0, w - 1, Height - 1)
            e.Graphics.DrawRectangle(Pens.Gray, Width - w, 0, w - 1, Height - 1)
            Dim flags = TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter
            TextRenderer.DrawText(e.Graphics, "-", Font, New Rectangle(0, 0, w, Height), ForeColor, flags)
            TextRenderer.DrawText(e.Graphics, "+", Font, New Rectangle(Width - w, 0, w, Height), ForeColor, flags)
            TextRenderer.DrawText(e.Graphics, CInt(_zoom) & "%", Font, New Rectangle(w, 0, Width - 2 * w, Height), ForeColor, flags)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.X < Width \ 3 Then ZoomFactor -= ZoomStep
            If e.X >= Width - Width \ 3 Then ZoomFactor += ZoomStep
        End Sub
    End Class

End Namespace
