''' <summary>
''' Serializable record of an integer ID, a Description and a Text; each property reads and writes
''' its own backing field directly, with no validation.
''' </summary>
<Serializable()>
Public Class VariabileText

    ''' <summary>
    ''' Until they are set, ID is 0 and both strings are Nothing.
    ''' </summary>
    Private _id As Integer
    Private _description As String
    Private _text As String

    Public Property ID() As Integer
        Get
            Return _id
        End Get

        Set(ByVal value As Integer)
            _id = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return _description
        End Get

        Set(ByVal value As String)
            _description = value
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
