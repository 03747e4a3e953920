''' <summary>
''' Holds one named entry with an Integer NPorte and two Double lists, Input and Output, all stored
''' and returned unchanged. Both lists stay Nothing until assigned, and nothing links NPorte to
''' either list's Count or requires Input and Output to have the same length.
''' </summary>
Public Class TablesComponent
    Private _name As String
    Private _NPorte As Integer
    Private _input As List(Of Double)
    Private _output As List(Of Double)

    Public Property Name() As String
        Get
            Return _name
        End Get
        Set(ByVal value As String)
            _name = value
        End Set
    End Property

    Public Property NPorte() As Integer
        Get
            Return _NPorte
        End Get
        Set(value As Integer)
            _NPorte = value
        End Set
    End Property


    Public Property Input() As List(Of Double)
        Get
            Return _input
        End Get
        Set(ByVal value As List(Of Double))
            _input = value
        End Set
    End Property


    Public Property Output() As List(Of Double)
        Get
            Return _output
        End Get
        Set(ByVal value As List(Of Double))
            _output = value
        End Set
    End Property


End Class
