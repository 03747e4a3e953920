''' <summary>
''' Serializable container for a display page: an integer ID, a name, and its list of display
''' components, each held in a plain property.
''' </summary>
<Serializable> _
Public Class DisplayPage
   ''' <summary>
   ''' Nothing until assigned; callers must set a list before adding components.
   ''' </summary>
   Private _ListComponent As List(Of DisplayComponent)

   Public Property ListComponent() As List(Of DisplayComponent)
      Get
         Return _ListComponent
      End Get
      Set(ByVal value As List(Of DisplayComponent))
         _ListComponent = value
      End Set
   End Property

   Private _id As Integer

   Public Property ID() As Integer
      Get
         Return _id
      End Get
      Set(ByVal value As Integer)
         _id = value
      End Set
   End Property

   Private _name As String

   Public Property Name() As String
      Get
         Return _name
      End Get
      Set(ByVal value As String)
         _name = value
      End Set
   End Property
End Class
