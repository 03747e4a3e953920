''' <summary>
''' Serializable pair of an integer ID and a string Text; each property reads and writes its backing
''' field directly, with no checks.
''' </summary>
<Serializable()>
Public Class VariabileString
    Private _id As Integer
    Private _text As String

    Public Property ID() As Integer
        Get
            Return _id
        End Get

        Set(ByVal value As Integer)
            _id = value
        End Set
    End Property

    Public Property Text() As String
        Get
            Return _text
        End Get

        Set(ByVal value As String)
            _text = value
        End Set
    End Property

End Class
