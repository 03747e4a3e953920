''' <summary>
''' Register entry with type and function ids that doubles as a non-generic equality comparer,
''' treating two entries as equal when their Registro values match.
''' </summary>
Public Class RegisterLineInUse
   Implements IEqualityComparer


   Private _Registro As Integer

   Public Property Registro() As Integer
      Get
         Return _Registro
      End Get
      Set(ByVal value As Integer)
         _Registro = value
      End Set
   End Property

   Private _TipoDato As Integer

   Public Property TipoDato() As Integer
      Get
         Return _TipoDato
      End Get
      Set(ByVal value As Integer)
         _TipoDato = value
      End Set
   End Property

   Private _IdFunzione As Integer

   Public Property IdFunzione() As Integer
      Get
         Return _IdFunzione
      End Get
      Set(ByVal value As Integer)
         _IdFunzione = value
      End Set
   End Property

   Public Overrides Function ToString() As String
      Return Registro.ToString()
   End Function

   Public Overloads Function Equals(x As Object, y As Object) As Boolean Implements IEqualityComparer.Equals
      ' Both arguments must be RegisterLineInUse instances, otherwise DirectCast throws
      ' InvalidCastException.
      Return DirectCast(x, RegisterLineInUse).Registro = DirectCast(y, RegisterLineInUse).Registro
   End Function

   Public Overloads Function GetHashCode(obj As Object) As Integer Implements IEqualityComparer.GetHashCode
      ' A constant hash stays consistent with Equals, since equal registers share it, but every
      ' entry then lands in one hash bucket and lookups compare entries one by one.
      Return 0
   End Function
End Class
