' Stand-in for the Telerik UI controls: shared enums, items and shortcuts, and the namespaces
' the program imports. Every control is built on the nearest Windows Forms control.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace Telerik.WinControls

    ''' <summary>What a button shows: its image, its text or both.</summary>
    Public Enum DisplayStyle
        ImageAndText
        Image
        Text
    End Enum

    Public Enum RadDropDownStyle
        DropDown
        DropDownList
    End Enum

    Public Enum RadGridViewBeginEditMode
        BeginEditOnKeystrokeOrF2
        BeginEditProgrammatically
    End Enum

    ''' <summary>An item of a status strip; here a status strip label.</summary>
    Public Class RadItem
        Inherits ToolStripStatusLabel
    End Class

    ''' <summary>A key with its modifiers (e.g. Ctrl+C) that clicks a ribbon button.</summary>
    Public Class RadShortcut
        Public Sub New(modifiers As Keys, key As Keys)
            Me.Modifiers = modifiers
            Me.Key = key
        End Sub

        Public ReadOnly Property Modifiers As Keys
        Public ReadOnly Property Key As Keys

        Public Function IsMatch(keyData As Keys) As Boolean
            Return keyData = (Modifiers Or Key)
        End Function
    End Class

End Namespace

Namespace Telerik.WinControls.Enumerations
    Public Enum ToggleState
        Off
        [On]
        Indeterminate
    End Enum
End Namespace

Namespace Telerik.WinControls.Data
    ''' <summary>A sort request of a grid template: a property name and a direction.</summary>
    Public Class SortDescriptor
        Public Property PropertyName As String
        Public Property Direction As ListSortDirection
    End Class
End Namespace

Namespace Telerik.WinControls.OldShapeEditor
    Public Class CustomShape
        Inherits Component
    End Class
End Namespace

' Namespaces that are imported but hold nothing the program uses.
Namespace Telerik.WinControls.Commands
    Friend Module CommandsNamespace
    End Module
End Namespace
Namespace Telerik.WinControls.Layouts
    Friend Module LayoutsNamespace
    End Module
End Namespace
Namespace Telerik.WinControls.Primitives
    Friend Module PrimitivesNamespace
    End Module
End Namespace
Namespace Telerik.WinControls.Styles
    Friend Module StylesNamespace
    End Module
End Namespace
Namespace Telerik.WinControls.UI.Docking
    Friend Module DockingNamespace
    End Module
End Namespace
Namespace Telerik.WinControls.UI.Localization
    Friend Module LocalizationNamespace
    End Module
End Namespace
Namespace Telerik.WinControls.UI.FilteringRowElement
    Friend Module FilteringRowElementNamespace
    End Module
End Namespace
