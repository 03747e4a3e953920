' Stand-in for the Telerik UI controls: property grid and property store, built on the Windows
' Forms PropertyGrid. The store shows each of its items as an editable property.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace Telerik.WinControls.UI

    ''' <summary>One property of a RadPropertyStore: its type, name and value.</summary>
    Public Class PropertyStoreItem
        Public Sub New(propertyType As Type, propertyName As String, value As Object)
            Me.PropertyType = propertyType
            Me.PropertyName = propertyName
            Me.Value = value
        End Sub

        Public ReadOnly Property PropertyType As Type
        Public ReadOnly Property PropertyName As String
        Public Property Value As Object
        Public Property [ReadOnly] As Boolean
    End Class

    ''' <summary>Describes a store item to the property grid as a property of the store.</summary>
    Friend Class PropertyStoreItemDescriptor
        Inherits PropertyDescriptor

        Private ReadOnly _item As PropertyStoreItem

        Public Sub New(item As PropertyStoreItem)
            MyBase.New(item.PropertyName, Nothing)
            _item = item
        End Sub

        Public Overrides ReadOnly Property ComponentType As Type
            Get
                Return GetType(RadPropertyStore)
            End Get
        End Property

        Public Overrides ReadOnly Property IsReadOnly As Boolean
            Get
                Return _item.ReadOnly
            End Get
        End Property

        Public Overrides ReadOnly Property PropertyType As Type
            Get
                Return _item.PropertyType
            End Get
        End Property

        Public Overrides Function GetValue(component As Object) As Object
            Return _item.Value
        End Function

        Public Overrides Sub SetValue(component As Object, value As Object)
            _item.Value = value
            OnValueChanged(component, EventArgs.Empty)
        End Sub

        Public Overrides Function CanResetValue(component As Object) As Boolean
            Return False
        End Function

        Public Overrides Sub ResetValue(component As Object)
        End Sub

        Public Overrides Function ShouldSerializeValue(component As Object) As Boolean
            Return False
        End Function
    End Class

    ''' <summary>A set of named values that a RadPropertyGrid shows as properties.</summary>
    Public Class RadPropertyStore
        Implements ICustomTypeDescriptor

        Private ReadOnly _items As New List(Of PropertyStoreItem)

        ''' <summary>
        ''' The store here can only be added to; Telerik's RadPropertyStore is a collection that can
        ''' also remove items.
        ''' </summary>
        Public Sub Add(item As PropertyStoreItem)
            _items.Add(item)
        End Sub

        Public Function GetProperties() As PropertyDescriptorCollection Implements ICustomTypeDescriptor.GetProperties
            Return New PropertyDescriptorCollection(_items.Select(Function(i) CType(New PropertyStoreItemDescriptor(i), PropertyDescriptor)).ToArray())
        End Function

        Public Function GetProperties(attributes() As Attribute) As PropertyDescriptorCollection Implements ICustomTypeDescriptor.GetProperties
            Return GetProperties()
        End Function

        Public Function GetPropertyOwner(pd As PropertyDescriptor) As Object Implements ICustomTypeDescriptor.GetPropertyOwner
            Return Me
        End Function

        Public Function GetAttributes() As AttributeCollection Implements ICustomTypeDescriptor.GetAttributes
            Return TypeDescriptor.GetAttributes(Me, True)
        End Function

        Public Function GetClassName() As String Implements ICustomTypeDescriptor.GetClassName
            Return TypeDescriptor.GetClassName(Me, True)
        End Function

        Public Function GetComponentName() As String Implements ICustomTypeDescriptor.GetComponentName
            Return TypeDescriptor.GetComponentName(Me, True)
        End Function

        Public Function GetConverter() As TypeConverter Implements ICustomTypeDescriptor.GetConverter
            Return TypeDescriptor.GetConverter(Me, True)
        End Function

        Public Function GetDefaultEvent() As EventDescriptor Implements ICustomTypeDescriptor.GetDefaultEvent
            Return Nothing
        End Function

        Public Function GetDefaultProperty() As PropertyDescriptor Implements ICustomTypeDescriptor.GetDefaultProperty
            Return Nothing
        End Function

        Public Function GetEditor(editorBaseType As Type) As Object Implements ICustomTypeDescriptor.GetEditor
            Return TypeDescriptor.GetEditor(Me, editorBaseType, True)
        End Function

        Public Function GetEvents() As EventDescriptorCollection Implements ICustomTypeDescriptor.GetEvents
            Return EventDescriptorCollection.Empty
        End Function

        Public Function GetEvents(attributes() As Attribute) As EventDescriptorCollection Implements ICustomTypeDescriptor.GetEvents
            Return EventDescriptorCollection.Empty
        End Function
    End Class

    ''' <summary>A property shown in the grid: its name and current value.</summary>
    Public Class PropertyGridItem
        ''' <summary>
        ''' Name and Value are read-only here, unlike Telerik, where setting a grid item's Value
        ''' writes it to the property it shows.
        ''' </summary>
        Public Sub New(name As String, value As Object)
            Me.Name = name
            Me.Value = value
        End Sub

        Public ReadOnly Property Name As String
        Public ReadOnly Property Value As Object
    End Class

    Public Class RadPropertyGridEventArgs
        Inherits EventArgs

        Public Sub New(item As PropertyGridItem)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item As PropertyGridItem
    End Class

    Public Class PropertyGridItemValueChangedEventArgs
        Inherits RadPropertyGridEventArgs

        Public Sub New(item As PropertyGridItem)
            MyBase.New(item)
        End Sub
    End Class

    Public Class RadPropertyGrid
        Inherits PropertyGrid

        ''' <summary>Raised after the user changed a value; Item holds the property's name and new value.</summary>
        Public Shadows Event PropertyValueChanged As EventHandler(Of PropertyGridItemValueChangedEventArgs)

        Public Sub New()
            ToolbarVisible = False
        End Sub

        Protected Overrides Sub OnPropertyValueChanged(e As PropertyValueChangedEventArgs)
            MyBase.OnPropertyValueChanged(e)
            Dim name = If(e.ChangedItem.PropertyDescriptor IsNot Nothing, e.ChangedItem.PropertyDescriptor.Name, e.ChangedItem.Label)
            RaiseEvent PropertyValueChanged(Me, New PropertyGridItemValueChangedEventArgs(New PropertyGridItem(name, e.ChangedItem.Value)))
        End Sub
    End Class

End Namespace
