' Stand-in for the MindFusion diagramming library: the licence manager (it keeps the key it is
' given and validates nothing), the graph used for the connectivity check, and the namespaces the
' program imports without using a type of them.
Namespace MindFusion.Licensing
    Public NotInheritable Class LicenseManager
        Private Shared ReadOnly keys As New List(Of String)

        Public Shared Sub AddLicense(ByVal key As String)
            keys.Add(key)
        End Sub
    End Class
End Namespace

Namespace MindFusion.Graphs
    Public Class Vertex
        Friend ReadOnly Neighbours As New List(Of Vertex)
    End Class

    Public Class Edge
        Friend Sub New(ByVal origin As Vertex, ByVal destination As Vertex)
            Me.Origin = origin
            Me.Destination = destination
        End Sub
        Friend ReadOnly Origin As Vertex
        Friend ReadOnly Destination As Vertex
    End Class

    Public Class Graph
        Private ReadOnly vertices As New List(Of Vertex)

        Public Function AddVertex() As Vertex
            Dim v As New Vertex
            vertices.Add(v)
            Return v
        End Function

        Public Function AddEdge(ByVal origin As Vertex, ByVal destination As Vertex) As Edge
            origin.Neighbours.Add(destination)
            destination.Neighbours.Add(origin)
            Return New Edge(origin, destination)
        End Function

        ''' <summary>The vertices split into groups joined by edges (direction ignored).</summary>
        Public Function GetConnectedComponents() As Vertex()()
            Dim seen As New HashSet(Of Vertex)
            Dim result As New List(Of Vertex())
            For Each start In vertices
                If seen.Contains(start) Then Continue For
                Dim part As New List(Of Vertex)
                Dim todo As New Stack(Of Vertex)
                todo.Push(start)
                seen.Add(start)
                While todo.Count > 0
                    Dim v = todo.Pop()
                    part.Add(v)
                    For Each n In v.Neighbours
                        If seen.Add(n) Then todo.Push(n)
                    Next
                End While
                result.Add(part.ToArray())
            Next
            Return result.ToArray()
        End Function
    End Class
End Namespace

' Namespaces imported by the program's files; no type of them is used.
Namespace MindFusion.Common.IO
    Friend Module NamespaceMarker
    End Module
End Namespace
Namespace MindFusion.Common.StreamPool
    Friend Module NamespaceMarker
    End Module
End Namespace
Namespace MindFusion.Common.Layout
    Friend Module NamespaceMarker
    End Module
End Namespace
Namespace MindFusion.Diagramming.Layout
    Friend Module NamespaceMarker
    End Module
End Namespace
Namespace MindFusion.Diagramming.Export
    Friend Module NamespaceMarker
    End Module
End Namespace
Namespace MindFusion.Diagramming.Serialization
    Friend Module NamespaceMarker
    End Module
End Namespace
