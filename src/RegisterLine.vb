' Data holder for one register row: address, display and actual values, name, value type,
' editability and background colour. Assigning ActualVal keeps the prior value so
' IsChangedRegister can report whether the latest assignment changed it.
Imports System.ComponentModel

Public Class RegisterLine
   Private _address As String

   Public Property Address() As String
      Get
         Return _address
      End Get
      Set(ByVal value As String)
         _address = value
      End Set
   End Property
   Private _showVal As String

   Public Property ShowVal() As String
      Get
         Return _showVal
      End Get
      Set(ByVal value As String)
         _showVal = value
      End Set
   End Property
   Private _actualVal As String
   Private _previousVal As String

   Public Property ActualVal() As String
      Get
         Return _actualVal
      End Get
      Set(ByVal value As String)
         ' Shifts the old value aside on every set, even when the new value is equal, so setting
         ' "5" after "5" clears the changed state.
         _previousVal = _actualVal
         _actualVal = value
      End Set
   End Property
   Private _registerName As String

   Public Property Name() As String
      Get
         Return _registerName
      End Get
      Set(ByVal value As String)
         _registerName = value
      End Set
   End Property
   Public ReadOnly Property IsChangedRegister() As Boolean
      Get
         ' VB string comparison treats Nothing as empty, so a fresh line reads unchanged, a first
         ' set to "" also reads unchanged, and a first set to "7" reads changed.
         If _previousVal <> _actualVal Then
            Return True
         Else
            Return False
         End If
      End Get
   End Property
   ''' <summary>
   ''' Description attributes carry display labels; numbers 6 and 7 are not defined, and used maps
   ''' to 0 with a blank label.
   ''' </summary>
   Public Enum RegisterAddressType
      <Description("UInt")> u_Int = 1
      <Description("Int")> Int = 2
      <Description("ULong")> u_Long = 3
      <Description("Long")> Long_ = 4
      <Description("Float")> [Float] = 5
      <Description("Hex")> Hex = 8
      <Description("ASCII")> ASCII = 9
      <Description("Bin")> Bin = 10
      <Description("String")> String_Ram = 11
      <Description("  ")> used = 0
   End Enum
   Private _registerType As RegisterAddressType
   Public Enum RegisterEditable
      enabled = 1
      disabled = 2
      value = 3
   End Enum
   ''' <summary>
   ''' Holds 0, which no RegisterEditable member names, until Editable is assigned.
   ''' </summary>
   Private _editable As RegisterEditable

   Public Property RegisterType() As RegisterAddressType
      Get
         Return _registerType
      End Get
      Set(ByVal value As RegisterAddressType)
         _registerType = value
      End Set
   End Property

   Public Property Editable() As RegisterEditable
      Get
         Return _editable
      End Get
      Set(ByVal value As RegisterEditable)
         _editable = value
      End Set
   End Property
   Private _backcolor As Color

   Public Property BackColor() As Color
      Get
         Return _backcolor
      End Get
      Set(ByVal value As Color)
         _backcolor = value
      End Set
   End Property

End Class
