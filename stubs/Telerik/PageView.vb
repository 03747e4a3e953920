' Stand-in for the Telerik UI controls: page view and its pages, built on the Windows Forms
' TabControl and TabPage.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Telerik.WinControls.UI

    ''' <summary>
    ''' Only None is defined here, while Telerik's StripViewButtons also has members for the scroll,
    ''' close and item-list buttons.
    ''' </summary>
    <Flags>
    Public Enum StripViewButtons
        None = 0
    End Enum

    ''' <summary>The tab strip of a page view; StripButtons says which strip buttons it shows.</summary>
    Public Class RadPageViewStripElement
        ''' <summary>
        ''' Only stored: nothing in this stub reads it, so the tab strip looks the same whatever it
        ''' holds, unlike Telerik, where it picks which strip buttons show.
        ''' </summary>
        Public Property StripButtons As StripViewButtons
    End Class

    Public Class RadPageViewPage
        Inherits TabPage

        ''' <summary>The size of the page's tab.</summary>
        Public Property ItemSize As SizeF
    End Class

    Public Class RadPageViewPageCollection
        Implements IEnumerable(Of RadPageViewPage)

        Private ReadOnly _pages As TabControl.TabPageCollection

        Friend Sub New(pages As TabControl.TabPageCollection)
            _pages = pages
        End Sub

        Public Sub Add(page As RadPageViewPage)
            _pages.Add(page)
        End Sub

        Public Sub Remove(page As RadPageViewPage)
            _pages.Remove(page)
        End Sub

        Public Sub Clear()
            _pages.Clear()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _pages.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As RadPageViewPage
            Get
                Return CType(_pages(index), RadPageViewPage)
            End Get
        End Property

        ''' <summary>The page with that name, Nothing if there is none.</summary>
        Default Public ReadOnly Property Item(name As String) As RadPageViewPage
            Get
                Return Me.FirstOrDefault(Function(p) p.Name = name)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of RadPageViewPage) Implements IEnumerable(Of RadPageViewPage).GetEnumerator
            Return _pages.Cast(Of RadPageViewPage)().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Public Class RadPageView
        Inherits TabControl
        Implements ISupportInitialize

        Private ReadOnly _stripElement As New RadPageViewStripElement

        Public Event SelectedPageChanged As EventHandler

        Public Sub New()
            Pages = New RadPageViewPageCollection(TabPages)
        End Sub

        Public ReadOnly Property Pages As RadPageViewPageCollection

        Public Property SelectedPage As RadPageViewPage
            Get
                Return CType(SelectedTab, RadPageViewPage)
            End Get
            Set(value As RadPageViewPage)
                SelectedTab = value
            End Set
        End Property

        ''' <summary>The view's only child element is its tab strip (index 0).</summary>
        Public Function GetChildAt(index As Integer) As RadPageViewStripElement
            If index <> 0 Then Throw New ArgumentOutOfRangeException(NameOf(index))
            Return _stripElement
        End Function

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            RaiseEvent SelectedPageChanged(Me, e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
        End Sub
    End Class

End Namespace
