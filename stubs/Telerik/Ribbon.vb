' Stand-in for the Telerik UI controls: ribbon bar with tabs, groups and buttons. The ribbon is
' a Windows Forms TabControl, each tab a TabPage, each group a GroupBox and each button a Button,
' so clicks reach the handlers attached to the buttons; button shortcuts work while the form
' has focus.
Imports System.Collections.ObjectModel
Imports System.Drawing
Imports System.Windows.Forms
Imports Telerik.WinControls

Namespace Telerik.WinControls.UI

    ''' <summary>Items that are also the child controls of their owner, laid out by the owner.</summary>
    Public Class ControlItemCollection(Of T As Control)
        Inherits Collection(Of T)

        Private ReadOnly _owner As Control
        Private ReadOnly _arrange As Action

        Friend Sub New(owner As Control, arrange As Action)
            _owner = owner
            _arrange = arrange
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            _owner.Controls.Add(item)
            _arrange?.Invoke()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As T)
            _owner.Controls.Remove(Me(index))
            MyBase.SetItem(index, item)
            _owner.Controls.Add(item)
            _arrange?.Invoke()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            _owner.Controls.Remove(Me(index))
            MyBase.RemoveItem(index)
            _arrange?.Invoke()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each c In Me
                _owner.Controls.Remove(c)
            Next
            MyBase.ClearItems()
            _arrange?.Invoke()
        End Sub
    End Class

    Public Class RadButtonItem
        Inherits Button

        Private _toolTip As ToolTip
        Private _toolTipText As String = ""

        Public ReadOnly Property Shortcuts As New List(Of RadShortcut)

        Public Property ToolTipText As String
            Get
                Return _toolTipText
            End Get
            Set(value As String)
                _toolTipText = value
                If _toolTip Is Nothing Then _toolTip = New ToolTip()
                _toolTip.SetToolTip(Me, value)
            End Set
        End Property

        Public Property ImageAlignment As ContentAlignment
            Get
                Return ImageAlign
            End Get
            Set(value As ContentAlignment)
                ImageAlign = value
            End Set
        End Property

        Public Property TextAlignment As ContentAlignment
            Get
                Return TextAlign
            End Get
            Set(value As ContentAlignment)
                TextAlign = value
            End Set
        End Property

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing AndAlso _toolTip IsNot Nothing Then _toolTip.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class RadButtonElement
        Inherits RadButtonItem

        Public Property MinSize As Size
            Get
                Return MinimumSize
            End Get
            Set(value As Size)
                MinimumSize = value
            End Set
        End Property

        Public Property MaxSize As Size
            Get
                Return MaximumSize
            End Get
            Set(value As Size)
                MaximumSize = value
            End Set
        End Property
    End Class

    ''' <summary>A titled group of ribbon buttons laid out in one row.</summary>
    Public Class RadRibbonBarGroup
        Inherits GroupBox

        Private Const Gap As Integer = 3
        Private Const HeaderHeight As Integer = 16

        Public Sub New()
            Items = New ControlItemCollection(Of RadButtonItem)(Me, AddressOf ArrangeItems)
            ArrangeItems()
        End Sub

        Public ReadOnly Property Items As ControlItemCollection(Of RadButtonItem)

        Public Property MinSize As Size
            Get
                Return MinimumSize
            End Get
            Set(value As Size)
                MinimumSize = value
            End Set
        End Property

        Public Property MaxSize As Size
            Get
                Return MaximumSize
            End Get
            Set(value As Size)
                MaximumSize = value
            End Set
        End Property

        ''' <summary>
        ''' Buttons go in one row and the group is sized to them; the group never collapses or
        ''' shrinks when the ribbon is too narrow, unlike Telerik's ribbon, which collapses groups
        ''' that do not fit.
        ''' </summary>
        Private Sub ArrangeItems()
            Dim x = Gap * 2
            Dim h = 0
            For Each item In Items
                item.Location = New Point(x, HeaderHeight)
                x += item.Width + Gap
                h = Math.Max(h, item.Height)
            Next
            Size = New Size(Math.Max(x + Gap, TextRenderer.MeasureText(Text, Font).Width + Gap * 4), HeaderHeight + h + Gap * 2)
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            ArrangeItems()
        End Sub
    End Class

    ''' <summary>A ribbon tab: its groups side by side.</summary>
    Public Class RibbonTab
        Inherits TabPage

        Public Sub New()
            Items = New ControlItemCollection(Of RadRibbonBarGroup)(Me, AddressOf ArrangeGroups)
        End Sub

        Public ReadOnly Property Items As ControlItemCollection(Of RadRibbonBarGroup)

        Private Sub ArrangeGroups()
            Dim x = Padding.Left
            For Each group In Items
                group.Location = New Point(x, Padding.Top)
                x += group.Width + 2
            Next
        End Sub

        Protected Overrides Sub OnPaddingChanged(e As EventArgs)
            MyBase.OnPaddingChanged(e)
            ArrangeGroups()
        End Sub
    End Class

    ''' <summary>
    ''' The ribbon: one tab page per command tab. Once on a form, it clicks the enabled button
    ''' whose shortcut is pressed, unless a text box has the focus.
    ''' </summary>
    Public Class RadRibbonBar
        Inherits TabControl

        Private _form As Form

        Public Sub New()
            ' Tabs get only the TabControl's own layout; Telerik's ribbon also has a quick access
            ' toolbar and an application menu, which this stub lacks.
            CommandTabs = New ControlItemCollection(Of RibbonTab)(Me, Nothing)
            Height = 110
        End Sub

        Public ReadOnly Property CommandTabs As ControlItemCollection(Of RibbonTab)

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            Dim f = FindForm()
            If f Is Nothing OrElse f Is _form Then Return
            If _form IsNot Nothing Then RemoveHandler _form.KeyDown, AddressOf FormKeyDown
            _form = f
            _form.KeyPreview = True
            AddHandler _form.KeyDown, AddressOf FormKeyDown
        End Sub

        Private Sub FormKeyDown(sender As Object, e As KeyEventArgs)
            Dim focused As Control = _form.ActiveControl
            While TypeOf focused Is ContainerControl AndAlso CType(focused, ContainerControl).ActiveControl IsNot Nothing
                focused = CType(focused, ContainerControl).ActiveControl
            End While
            If TypeOf focused Is TextBoxBase Then Return

            For Each commandTab In CommandTabs
                For Each group In commandTab.Items
                    For Each button In group.Items
                        If button.Enabled AndAlso group.Enabled AndAlso button.Shortcuts.Any(Function(s) s.IsMatch(e.KeyData)) Then
                            e.Handled = True
                            button.PerformClick()
                            Return
                        End If
                    Next
                Next
            Next
        End Sub
    End Class

End Namespace
