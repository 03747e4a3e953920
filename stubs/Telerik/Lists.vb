' Stand-in for the Telerik UI controls: drop-down list and list view, built on the Windows
' Forms ComboBox and ListView.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Telerik.WinControls

Namespace Telerik.WinControls.UI

    ''' <summary>An entry of a drop-down list. Without a value set, its value is its text.</summary>
    Public Class RadListDataItem
        Private _value As Object

        Public Sub New()
        End Sub

        Public Sub New(text As String)
            Me.Text = text
        End Sub

        Public Property Text As String = ""
        Public Property Tag As Object
        Public Property TextWrap As Boolean

        Public Property Value As Object
            Get
                Return If(_value, Text)
            End Get
            Set(value As Object)
                _value = value
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    ''' <summary>The entries of a RadDropDownList, read and written through the combo box.</summary>
    Public Class RadListDataItemCollection
        Implements IEnumerable(Of RadListDataItem)

        Private ReadOnly _owner As RadDropDownList
        Private ReadOnly _items As ComboBox.ObjectCollection

        Friend Sub New(owner As RadDropDownList, items As ComboBox.ObjectCollection)
            _owner = owner
            _items = items
        End Sub

        Public Sub Add(item As RadListDataItem)
            _items.Add(item)
        End Sub

        Public Sub Add(text As String)
            _items.Add(New RadListDataItem(text))
        End Sub

        Public Sub Clear()
            _items.Clear()
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As RadListDataItem
            Get
                Return _owner.ToDataItem(_items(index))
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of RadListDataItem) Implements IEnumerable(Of RadListDataItem).GetEnumerator
            Return _items.Cast(Of Object)().Select(Function(o) _owner.ToDataItem(o)).GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    ''' <summary>
    ''' A combo box whose entries are RadListDataItems. When bound through DataSource, each bound
    ''' object is shown as an entry with the DisplayMember as text and the ValueMember as value.
    ''' </summary>
    Public Class RadDropDownList
        Inherits ComboBox
        Implements ISupportInitialize

        Public Sub New()
            Items = New RadListDataItemCollection(Me, MyBase.Items)
        End Sub

        Public Shadows ReadOnly Property Items As RadListDataItemCollection

        ' An index past the items (e.g. 0 on an empty list) selects nothing instead of throwing.
        Public Overrides Property SelectedIndex As Integer
            Get
                Return MyBase.SelectedIndex
            End Get
            Set(value As Integer)
                If value < MyBase.Items.Count Then MyBase.SelectedIndex = value
            End Set
        End Property

        Private raisedText As String

        ' A drop-down list's text changes with its selection; Mono's ComboBox raises no TextChanged then.
        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If Text <> raisedText Then OnTextChanged(EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            raisedText = Text
            MyBase.OnTextChanged(e)
        End Sub

        Public Property AllowShowFocusCues As Boolean = True

        Protected Overrides ReadOnly Property ShowFocusCues As Boolean
            Get
                Return AllowShowFocusCues AndAlso MyBase.ShowFocusCues
            End Get
        End Property

        Public Shadows Property DropDownStyle As RadDropDownStyle
            Get
                Return If(MyBase.DropDownStyle = ComboBoxStyle.DropDownList, RadDropDownStyle.DropDownList, RadDropDownStyle.DropDown)
            End Get
            Set(value As RadDropDownStyle)
                MyBase.DropDownStyle = If(value = RadDropDownStyle.DropDownList, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            End Set
        End Property

        Public Shadows ReadOnly Property SelectedItem As RadListDataItem
            Get
                If SelectedIndex < 0 Then Return Nothing
                Return Items(SelectedIndex)
            End Get
        End Property

        ''' <summary>The text of the chosen entry; setting it chooses the entry with that text.</summary>
        Public Shadows Property SelectedText As String
            Get
                If SelectedIndex < 0 Then Return Text
                Return Items(SelectedIndex).Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property

        ''' <summary>
        ''' A bound object gets a new RadListDataItem on each read through Items, SelectedItem or
        ''' enumeration. Text or Tag changed on such an entry is therefore lost, and two reads of
        ''' one entry are different objects. Telerik keeps one lasting data item per bound record.
        ''' </summary>
        Friend Function ToDataItem(obj As Object) As RadListDataItem
            Dim item = TryCast(obj, RadListDataItem)
            If item IsNot Nothing Then Return item
            item = New RadListDataItem(GetItemText(obj))
            item.Value = If(String.IsNullOrEmpty(ValueMember), obj, FilterItemOnProperty(obj, ValueMember))
            Return item
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
        End Sub
    End Class

    ''' <summary>
    ''' Telerik's ListViewType also has IconsView. This stub has only these two, mapped onto the
    ''' ListView views List and Details.
    ''' </summary>
    Public Enum ListViewType
        ListView
        DetailsView
    End Enum

    ''' <summary>A row of a RadListView; item("Column") reads and writes the cell of that column.</summary>
    Public Class ListViewDataItem
        Inherits ListViewItem

        Private ReadOnly _values As New Dictionary(Of String, Object)

        Default Public Property Item(column As String) As Object
            Get
                Dim v As Object = Nothing
                _values.TryGetValue(column, v)
                Return v
            End Get
            Set(value As Object)
                _values(column) = value
                ShowValues()
            End Set
        End Property

        ''' <summary>Copies the cell values into the sub-items of the owning list's columns.</summary>
        Friend Sub ShowValues()
            If ListView Is Nothing Then Return
            For Each pair In _values
                Dim idx = ListView.Columns.IndexOfKey(pair.Key)
                If idx < 0 Then Continue For
                While SubItems.Count <= idx
                    SubItems.Add("")
                End While
                SubItems(idx).Text = If(pair.Value Is Nothing, "", pair.Value.ToString())
            Next
        End Sub
    End Class

    Public Class ListViewDataItemCollection
        Implements IEnumerable(Of ListViewDataItem)

        Private ReadOnly _owner As RadListView
        Private ReadOnly _items As ListView.ListViewItemCollection

        Friend Sub New(owner As RadListView, items As ListView.ListViewItemCollection)
            _owner = owner
            _items = items
        End Sub

        Public Sub Add(item As ListViewDataItem)
            _items.Add(item)
            item.ShowValues()
            If _owner.SelectLastAddedItem Then _owner.SelectedItem = item
        End Sub

        Public Sub RemoveAt(index As Integer)
            _items.RemoveAt(index)
        End Sub

        Public Sub Clear()
            _items.Clear()
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As ListViewDataItem
            Get
                Return CType(_items(index), ListViewDataItem)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of ListViewDataItem) Implements IEnumerable(Of ListViewDataItem).GetEnumerator
            Return _items.Cast(Of ListViewDataItem)().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    ''' <summary>Columns of a RadListView, added and found by name.</summary>
    Public Class ListViewColumnCollection
        Private ReadOnly _columns As ListView.ColumnHeaderCollection

        Friend Sub New(columns As ListView.ColumnHeaderCollection)
            _columns = columns
        End Sub

        Public Sub Add(name As String)
            _columns.Add(New ColumnHeader() With {.Name = name, .Text = name})
        End Sub

        Default Public ReadOnly Property Item(name As String) As ColumnHeader
            Get
                Return _columns(name)
            End Get
        End Property
    End Class

    Public Class RadListView
        Inherits ListView
        Implements ISupportInitialize

        Public Event SelectedItemChanged As EventHandler

        Public Sub New()
            Items = New ListViewDataItemCollection(Me, MyBase.Items)
            Columns = New ListViewColumnCollection(MyBase.Columns)
            View = View.List
            FullRowSelect = True
            MultiSelect = False
            HideSelection = False
        End Sub

        Public Shadows ReadOnly Property Items As ListViewDataItemCollection
        Public Shadows ReadOnly Property Columns As ListViewColumnCollection

        ''' <summary>When set, each added item becomes the selected one.</summary>
        Public Property SelectLastAddedItem As Boolean = True
        ''' <summary>
        ''' Both are only stored in this stub: no drag and drop is enabled and the item spacing does
        ''' not change.
        ''' </summary>
        Public Property AllowDragDrop As Boolean
        Public Property ItemSpacing As Integer

        Public Property ViewType As ListViewType
            Get
                Return If(View = View.Details, ListViewType.DetailsView, ListViewType.ListView)
            End Get
            Set(value As ListViewType)
                View = If(value = ListViewType.DetailsView, View.Details, View.List)
            End Set
        End Property

        ''' <summary>Index of the selected item, -1 when none.</summary>
        Public ReadOnly Property SelectedIndex As Integer
            Get
                Return If(SelectedIndices.Count = 0, -1, SelectedIndices(0))
            End Get
        End Property

        Public Property SelectedItem As ListViewDataItem
            Get
                Return If(SelectedItems.Count = 0, Nothing, CType(SelectedItems(0), ListViewDataItem))
            End Get
            Set(value As ListViewDataItem)
                SelectedItems.Clear()
                If value IsNot Nothing Then
                    value.Selected = True
                    value.Focused = True
                End If
            End Set
        End Property

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            ' ListView raises SelectedIndexChanged once for the deselection and again for the new
            ' selection. Moving from one item to another therefore raises SelectedItemChanged
            ' twice here, the first time with SelectedItem Nothing, whereas Telerik's list view
            ' raises it once per change.
            RaiseEvent SelectedItemChanged(Me, e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
        End Sub
    End Class

End Namespace
