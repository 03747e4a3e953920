' Stand-in for the Telerik UI controls: panels, collapsible panel, split container, status strip
' with its label and progress bar items, and menu separator, built on Windows Forms controls.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports Telerik.WinControls

Namespace Telerik.WinControls.UI

    Public Class RadPanel
        Inherits Panel
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
        End Sub
    End Class

    ''' <summary>A panel that scrolls when its controls do not fit.</summary>
    Public Class RadScrollablePanelContainer
        Inherits Panel

        Public Sub New()
            AutoScroll = True
        End Sub
    End Class

    ''' <summary>
    ''' A panel with a header button that collapses it sideways to the header's width and expands
    ''' it back. Its content goes into PanelContainer.
    ''' </summary>
    Public Class RadCollapsiblePanel
        Inherits Panel

        Private ReadOnly _header As New Button()
        Private _headerText As String = ""
        Private _expandedWidth As Integer

        Public Event Expanding As CancelEventHandler
        Public Event Expanded As EventHandler
        Public Event Collapsing As CancelEventHandler
        Public Event Collapsed As EventHandler

        Public Sub New()
            PanelContainer = New RadScrollablePanelContainer() With {.Dock = DockStyle.Fill}
            _header.Dock = DockStyle.Top
            _header.Height = 24
            _header.TextAlign = ContentAlignment.MiddleLeft
            AddHandler _header.Click, AddressOf HeaderClick
            Controls.Add(PanelContainer)
            Controls.Add(_header)
            ShowHeader()
        End Sub

        Public ReadOnly Property PanelContainer As RadScrollablePanelContainer
        Private _isExpanded As Boolean = True

        Public ReadOnly Property IsExpanded As Boolean
            Get
                Return _isExpanded
            End Get
        End Property

        Public Property HeaderText As String
            Get
                Return _headerText
            End Get
            Set(value As String)
                _headerText = value
                ShowHeader()
            End Set
        End Property

        Public Sub Expand()
            If IsExpanded Then Return
            Dim e As New CancelEventArgs()
            RaiseEvent Expanding(Me, e)
            If e.Cancel Then Return
            _isExpanded = True
            PanelContainer.Visible = True
            Width = _expandedWidth
            ShowHeader()
            RaiseEvent Expanded(Me, EventArgs.Empty)
        End Sub

        Public Sub Collapse()
            If Not IsExpanded Then Return
            Dim e As New CancelEventArgs()
            RaiseEvent Collapsing(Me, e)
            If e.Cancel Then Return
            _isExpanded = False
            _expandedWidth = Width
            PanelContainer.Visible = False
            Width = _header.Height
            ShowHeader()
            RaiseEvent Collapsed(Me, EventArgs.Empty)
        End Sub

        Private Sub HeaderClick(sender As Object, e As EventArgs)
            If IsExpanded Then Collapse() Else Expand()
        End Sub

        Private Sub ShowHeader()
            _header.Text = If(IsExpanded, "- " & _headerText, "+")
        End Sub
    End Class

    ''' <summary>The size settings of a split panel.</summary>
    Public Class SplitPanelSizeInfo
        Private ReadOnly _owner As SplitPanel
        Private _absoluteSize As Size

        Friend Sub New(owner As SplitPanel)
            _owner = owner
        End Sub

        ''' <summary>
        ''' The fixed size of the panel along its container's direction (width side by side,
        ''' height stacked); 0 lets the panel share the free space.
        ''' </summary>
        Public Property AbsoluteSize As Size
            Get
                Return _absoluteSize
            End Get
            Set(value As Size)
                _absoluteSize = value
                _owner.Parent?.PerformLayout()
            End Set
        End Property
    End Class

    Public Class SplitPanel
        Inherits Panel

        Public Sub New()
            SizeInfo = New SplitPanelSizeInfo(Me)
        End Sub

        Public ReadOnly Property SizeInfo As SplitPanelSizeInfo
    End Class

    ''' <summary>
    ''' Lays its split panels out in add order, side by side (Vertical) or stacked (Horizontal),
    ''' with a draggable splitter between each two.
    ''' </summary>
    Public Class RadSplitContainer
        Inherits Panel

        Private Const SplitterWidth As Integer = 4
        Private _orientation As Orientation = Orientation.Vertical
        Private _dragIndex As Integer = -1
        Private _dragPos As Integer

        Public Property Orientation As Orientation
            Get
                Return _orientation
            End Get
            Set(value As Orientation)
                _orientation = value
                PerformLayout()
            End Set
        End Property

        Private ReadOnly Property SideBySide As Boolean
            Get
                Return _orientation = Orientation.Vertical
            End Get
        End Property

        Private Function Panels() As List(Of SplitPanel)
            Return Controls.OfType(Of SplitPanel)().Where(Function(p) p.Visible).ToList()
        End Function

        Private Function Along(s As Size) As Integer
            Return If(SideBySide, s.Width, s.Height)
        End Function

        Private Function Along(p As Point) As Integer
            Return If(SideBySide, p.X, p.Y)
        End Function

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim ps = Panels()
            If ps.Count = 0 Then Return
            Dim area = DisplayRectangle
            Dim free = Along(area.Size) - SplitterWidth * (ps.Count - 1)
            Dim lengths = ps.Select(Function(p) Math.Max(0, Along(p.SizeInfo.AbsoluteSize))).ToList()
            Dim autoPanels = Enumerable.Range(0, ps.Count).Where(Function(i) lengths(i) = 0).ToList()
            ' Panels without a fixed size share what the fixed ones leave; with none, the last
            ' panel takes the rest.
            If autoPanels.Count = 0 Then
                autoPanels.Add(ps.Count - 1)
                lengths(ps.Count - 1) = 0
            End If
            Dim rest = Math.Max(0, free - lengths.Sum())
            For n = 0 To autoPanels.Count - 1
                lengths(autoPanels(n)) = If(n = autoPanels.Count - 1, rest - (rest \ autoPanels.Count) * n, rest \ autoPanels.Count)
            Next
            Dim pos = Along(area.Location)
            For i = 0 To ps.Count - 1
                If SideBySide Then
                    ps(i).Bounds = New Rectangle(pos, area.Top, lengths(i), area.Height)
                Else
                    ps(i).Bounds = New Rectangle(area.Left, pos, area.Width, lengths(i))
                End If
                pos += lengths(i) + SplitterWidth
            Next
        End Sub

        ''' <summary>Index of the panel before the splitter at that point, -1 if none.</summary>
        Private Function SplitterAt(pt As Point) As Integer
            Dim ps = Panels()
            For i = 0 To ps.Count - 2
                Dim edge = If(SideBySide, ps(i).Right, ps(i).Bottom)
                If Along(pt) >= edge AndAlso Along(pt) < edge + SplitterWidth Then Return i
            Next
            Return -1
        End Function

        Private Sub SetLength(p As SplitPanel, length As Integer)
            length = Math.Max(1, length)
            Dim s = p.SizeInfo.AbsoluteSize
            p.SizeInfo.AbsoluteSize = If(SideBySide, New Size(length, s.Height), New Size(s.Width, length))
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            _dragIndex = If(e.Button = MouseButtons.Left, SplitterAt(e.Location), -1)
            _dragPos = Along(e.Location)
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If _dragIndex < 0 Then
                Cursor = If(SplitterAt(e.Location) < 0, Cursors.Default, If(SideBySide, Cursors.VSplit, Cursors.HSplit))
                Return
            End If
            Dim delta = Along(e.Location) - _dragPos
            _dragPos = Along(e.Location)
            Dim ps = Panels()
            Dim before = ps(_dragIndex)
            Dim after = ps(_dragIndex + 1)
            ' The fixed-size panel next to the splitter changes; if both or neither are fixed,
            ' the one before the splitter does.
            If Along(before.SizeInfo.AbsoluteSize) = 0 AndAlso Along(after.SizeInfo.AbsoluteSize) > 0 Then
                SetLength(after, Along(after.Size) - delta)
            Else
                SetLength(before, Along(before.Size) + delta)
            End If
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            _dragIndex = -1
        End Sub
    End Class

    Public Class RadStatusStrip
        Inherits StatusStrip
    End Class

    Public Class RadLabelElement
        Inherits RadItem
    End Class

    ''' <summary>A status strip item drawn as a progress bar (Value1 in percent) with its text on it.</summary>
    Public Class RadProgressBarElement
        Inherits RadItem

        Private Const Maximum As Integer = 100
        Private _value1 As Integer

        Public Sub New()
            AutoSize = False
            Width = 200
        End Sub

        Public Property Value1 As Integer
            Get
                Return _value1
            End Get
            Set(value As Integer)
                _value1 = Math.Max(0, Math.Min(Maximum, value))
                Invalidate()
            End Set
        End Property

        ''' <summary>The text shown on the bar, which is the item's own text.</summary>
        Public ReadOnly Property TextElement As ToolStripItem
            Get
                Return Me
            End Get
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim r As New Rectangle(0, 2, Width - 1, Height - 5)
            e.Graphics.FillRectangle(SystemBrushes.Window, r)
            e.Graphics.FillRectangle(SystemBrushes.Highlight, New Rectangle(r.X, r.Y, r.Width * _value1 \ Maximum, r.Height))
            e.Graphics.DrawRectangle(SystemPens.ControlDark, r)
            TextRenderer.DrawText(e.Graphics, Text, Font, r, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Sub
    End Class

    Public Class RadMenuSeparatorItem
        Inherits ToolStripSeparator
    End Class

End Namespace
