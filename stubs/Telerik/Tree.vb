' Stand-in for the Telerik UI controls: tree view and its nodes, built on the Windows Forms
' TreeView and TreeNode.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace Telerik.WinControls.UI

    Public Class RadTreeNode
        Inherits TreeNode

        Public Sub New(text As String)
            MyBase.New(text)
        End Sub

        Public Sub New(text As String, children() As RadTreeNode)
            MyBase.New(text, children)
        End Sub

        Public Shadows ReadOnly Property Nodes As RadTreeNodeCollection
            Get
                ' Each read wraps the Windows Forms collection in a new RadTreeNodeCollection, so
                ' two reads give different objects over the same nodes, while Telerik keeps one
                ' collection per node and returns it each time.
                Return New RadTreeNodeCollection(MyBase.Nodes)
            End Get
        End Property

        Public Shadows ReadOnly Property Parent As RadTreeNode
            Get
                Return CType(MyBase.Parent, RadTreeNode)
            End Get
        End Property

        Public Property Expanded As Boolean
            Get
                Return IsExpanded
            End Get
            Set(value As Boolean)
                If value Then Expand() Else Collapse()
            End Set
        End Property

        ''' <summary>Setting it makes this node the selected node of its tree.</summary>
        Public Property Selected As Boolean
            Get
                Return IsSelected
            End Get
            Set(value As Boolean)
                If value AndAlso TreeView IsNot Nothing Then
                    TreeView.SelectedNode = Me
                ElseIf Not value AndAlso IsSelected Then
                    TreeView.SelectedNode = Nothing
                End If
            End Set
        End Property
    End Class

    Public Class RadTreeNodeCollection
        Implements IEnumerable(Of RadTreeNode)

        Private ReadOnly _nodes As TreeNodeCollection

        Friend Sub New(nodes As TreeNodeCollection)
            _nodes = nodes
        End Sub

        ''' <summary>Adds a node whose text and name are the given text.</summary>
        Public Function Add(text As String) As RadTreeNode
            Dim node As New RadTreeNode(text)
            node.Name = text
            _nodes.Add(node)
            Return node
        End Function

        Public Sub Add(node As RadTreeNode)
            _nodes.Add(node)
        End Sub

        Public Sub Clear()
            _nodes.Clear()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _nodes.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As RadTreeNode
            Get
                Return CType(_nodes(index), RadTreeNode)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of RadTreeNode) Implements IEnumerable(Of RadTreeNode).GetEnumerator
            Return _nodes.Cast(Of RadTreeNode)().GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Public Class RadTreeViewMouseEventArgs
        Inherits EventArgs

        Public Sub New(node As RadTreeNode, originalEventArgs As MouseEventArgs)
            Me.Node = node
            Me.OriginalEventArgs = originalEventArgs
        End Sub

        Public ReadOnly Property Node As RadTreeNode
        Public ReadOnly Property OriginalEventArgs As MouseEventArgs
    End Class

    Public Class RadTreeView
        Inherits TreeView
        Implements ISupportInitialize

        ''' <summary>Raised when a mouse button goes down on a node, after that node is selected.</summary>
        Public Event NodeMouseDown As EventHandler(Of RadTreeViewMouseEventArgs)

        Public Sub New()
            HideSelection = False
        End Sub

        Public Shadows ReadOnly Property Nodes As RadTreeNodeCollection
            Get
                Return New RadTreeNodeCollection(MyBase.Nodes)
            End Get
        End Property

        Public Shadows Property SelectedNode As RadTreeNode
            Get
                Return CType(MyBase.SelectedNode, RadTreeNode)
            End Get
            Set(value As RadTreeNode)
                MyBase.SelectedNode = value
            End Set
        End Property

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            Dim node = TryCast(GetNodeAt(e.Location), RadTreeNode)
            If node IsNot Nothing Then
                MyBase.SelectedNode = node
                RaiseEvent NodeMouseDown(Me, New RadTreeViewMouseEventArgs(node, e))
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
        End Sub
    End Class

End Namespace
