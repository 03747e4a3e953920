' Stand-in for the Telerik UI controls: grid view, its master template and text box columns,
' built on the Windows Forms DataGridView.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports Telerik.WinControls
Imports Telerik.WinControls.Data

Namespace Telerik.WinControls.UI

    Public Enum GridViewAutoSizeColumnsMode
        None
        Fill
    End Enum

    Public Enum GridUINotifyAction
        DataChanged
    End Enum

    ''' <summary>A grid column bound to the property FieldName of each row's object.</summary>
    Public Class GridViewDataColumn
        Inherits DataGridViewTextBoxColumn

        Public Property FieldName As String
            Get
                Return DataPropertyName
            End Get
            Set(value As String)
                DataPropertyName = value
            End Set
        End Property

        ''' <summary>A composite format for the cell value, e.g. "#{0:D3}".</summary>
        Public Property FormatString As String = ""
        ''' <summary>
        ''' These four settings are only stored in this stub. Nothing groups or limits reordering by
        ''' them, and nothing evaluates Expression, whereas Telerik computes an expression column's
        ''' values from it.
        ''' </summary>
        Public Property AllowGroup As Boolean = True
        Public Property AllowReorder As Boolean = True
        Public Property EnableExpressionEditor As Boolean = True
        Public Property Expression As String = ""

        Public Property AllowSort As Boolean
            Get
                Return SortMode <> DataGridViewColumnSortMode.NotSortable
            End Get
            Set(value As Boolean)
                SortMode = If(value, DataGridViewColumnSortMode.Automatic, DataGridViewColumnSortMode.NotSortable)
            End Set
        End Property

        Public Property WrapText As Boolean
            Get
                Return DefaultCellStyle.WrapMode = DataGridViewTriState.True
            End Get
            Set(value As Boolean)
                DefaultCellStyle.WrapMode = If(value, DataGridViewTriState.True, DataGridViewTriState.False)
            End Set
        End Property
    End Class

    Public Class GridViewTextBoxColumn
        Inherits GridViewDataColumn
    End Class

    ''' <summary>The columns of a RadGridView, found by name.</summary>
    Public Class GridViewColumnCollection
        Private ReadOnly _columns As DataGridViewColumnCollection

        Friend Sub New(columns As DataGridViewColumnCollection)
            _columns = columns
        End Sub

        Public Sub AddRange(ParamArray columns() As GridViewDataColumn)
            _columns.AddRange(columns)
        End Sub

        Default Public ReadOnly Property Item(name As String) As GridViewDataColumn
            Get
                Return CType(_columns(name), GridViewDataColumn)
            End Get
        End Property
    End Class

    Public Class SortDescriptorCollection
        Inherits Collection(Of SortDescriptor)

        Public Sub AddRange(ParamArray descriptors() As SortDescriptor)
            For Each d In descriptors
                Add(d)
            Next
        End Sub
    End Class

    ''' <summary>The settings of a grid's rows and columns, applied to the DataGridView.</summary>
    Public Class GridViewTemplate
        Implements ISupportInitialize

        Private ReadOnly _grid As RadGridView

        Friend Sub New(grid As RadGridView)
            _grid = grid
            Columns = New GridViewColumnCollection(CType(grid, DataGridView).Columns)
        End Sub

        Public ReadOnly Property Columns As GridViewColumnCollection
        ''' <summary>
        ''' Descriptors added here are only kept. Nothing sorts the rows by them, unlike Telerik's
        ''' template, which re-sorts the grid when a descriptor is added.
        ''' </summary>
        Public ReadOnly Property SortDescriptors As New SortDescriptorCollection
        ''' <summary>
        ''' These flags are only stored. The DataGridView under this stub has no cell or header
        ''' context menu, column chooser, drag-to-group, grouping or row reorder for them to switch.
        ''' </summary>
        Public Property AllowCellContextMenu As Boolean = True
        Public Property AllowColumnChooser As Boolean = True
        Public Property AllowColumnHeaderContextMenu As Boolean = True
        Public Property AllowDragToGroup As Boolean = True
        Public Property AllowRowReorder As Boolean
        Public Property EnableGrouping As Boolean = True
        Public Property ShowGroupedColumns As Boolean

        Public Property AllowAddNewRow As Boolean
            Get
                Return _grid.AllowUserToAddRows
            End Get
            Set(value As Boolean)
                _grid.AllowUserToAddRows = value
            End Set
        End Property

        Public Property AllowDeleteRow As Boolean
            Get
                Return _grid.AllowUserToDeleteRows
            End Get
            Set(value As Boolean)
                _grid.AllowUserToDeleteRows = value
            End Set
        End Property

        Public Property AllowEditRow As Boolean
            Get
                Return Not _grid.ReadOnly
            End Get
            Set(value As Boolean)
                _grid.ReadOnly = Not value
            End Set
        End Property

        Public Property AllowColumnReorder As Boolean
            Get
                Return _grid.AllowUserToOrderColumns
            End Get
            Set(value As Boolean)
                _grid.AllowUserToOrderColumns = value
            End Set
        End Property

        Public Property AllowColumnResize As Boolean
            Get
                Return _grid.AllowUserToResizeColumns
            End Get
            Set(value As Boolean)
                _grid.AllowUserToResizeColumns = value
            End Set
        End Property

        Public Property AllowRowResize As Boolean
            Get
                Return _grid.AllowUserToResizeRows
            End Get
            Set(value As Boolean)
                _grid.AllowUserToResizeRows = value
            End Set
        End Property

        Public Property AutoGenerateColumns As Boolean
            Get
                Return _grid.AutoGenerateColumns
            End Get
            Set(value As Boolean)
                _grid.AutoGenerateColumns = value
            End Set
        End Property

        Public Property AutoSizeColumnsMode As GridViewAutoSizeColumnsMode
            Get
                Return If(_grid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill, GridViewAutoSizeColumnsMode.Fill, GridViewAutoSizeColumnsMode.None)
            End Get
            Set(value As GridViewAutoSizeColumnsMode)
                _grid.AutoSizeColumnsMode = If(value = GridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            End Set
        End Property

        Public Property EnableAlternatingRowColor As Boolean
            Get
                Return Not _grid.AlternatingRowsDefaultCellStyle.BackColor.IsEmpty
            End Get
            Set(value As Boolean)
                _grid.AlternatingRowsDefaultCellStyle.BackColor = If(value, SystemColors.ControlLight, Color.Empty)
            End Set
        End Property

        Public Property ShowRowHeaderColumn As Boolean
            Get
                Return _grid.RowHeadersVisible
            End Get
            Set(value As Boolean)
                _grid.RowHeadersVisible = value
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _grid.SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _grid.ResumeLayout()
        End Sub
    End Class

    ''' <summary>The cell area of a grid.</summary>
    Public Class GridTableElement
        Private ReadOnly _grid As RadGridView

        Friend Sub New(grid As RadGridView)
            _grid = grid
        End Sub

        ''' <summary>Repaints the rows, so changed values of the bound objects are shown.</summary>
        Public Sub Update(action As GridUINotifyAction)
            ' The action argument is ignored, and any call repaints the whole grid.
            _grid.Refresh()
        End Sub
    End Class

    ''' <summary>
    ''' A whole-row selecting DataGridView. SelectionChanged is raised only while a row is
    ''' selected, and CurrentRow can be set to move to a row.
    ''' </summary>
    Public Class RadGridView
        Inherits DataGridView

        Public Shadows Event SelectionChanged As EventHandler

        Public Sub New()
            MasterTemplate = New GridViewTemplate(Me)
            TableElement = New GridTableElement(Me)
            Columns = MasterTemplate.Columns
            SelectionMode = DataGridViewSelectionMode.FullRowSelect
            MultiSelect = False
        End Sub

        Public ReadOnly Property MasterTemplate As GridViewTemplate
        Public ReadOnly Property TableElement As GridTableElement
        Public Shadows ReadOnly Property Columns As GridViewColumnCollection

        Public Property BeginEditMode As RadGridViewBeginEditMode
            Get
                Return If(EditMode = DataGridViewEditMode.EditProgrammatically, RadGridViewBeginEditMode.BeginEditProgrammatically, RadGridViewBeginEditMode.BeginEditOnKeystrokeOrF2)
            End Get
            Set(value As RadGridViewBeginEditMode)
                EditMode = If(value = RadGridViewBeginEditMode.BeginEditProgrammatically, DataGridViewEditMode.EditProgrammatically, DataGridViewEditMode.EditOnKeystrokeOrF2)
            End Set
        End Property

        Public Shadows Property CurrentRow As DataGridViewRow
            Get
                Return MyBase.CurrentRow
            End Get
            Set(value As DataGridViewRow)
                ' The row becomes current by making its first visible cell current, so a row with
                ' no visible cell leaves the position unchanged. Nothing here throws
                ' NullReferenceException on value.Cells, whereas Telerik accepts null for
                ' CurrentRow to clear the current row.
                For Each cell As DataGridViewCell In value.Cells
                    If cell.Visible Then
                        CurrentCell = cell
                        Exit For
                    End If
                Next
            End Set
        End Property

        Protected Overrides Sub OnSelectionChanged(e As EventArgs)
            MyBase.OnSelectionChanged(e)
            If SelectedRows.Count > 0 Then RaiseEvent SelectionChanged(Me, e)
        End Sub

        Protected Overrides Sub OnCellFormatting(e As DataGridViewCellFormattingEventArgs)
            Dim col = TryCast(MyBase.Columns(e.ColumnIndex), GridViewDataColumn)
            If col IsNot Nothing AndAlso col.FormatString <> "" AndAlso e.Value IsNot Nothing Then
                e.Value = String.Format(col.FormatString, e.Value)
                e.FormattingApplied = True
            End If
            MyBase.OnCellFormatting(e)
        End Sub
    End Class

End Namespace
