' Groups a named collection of TablesComponent entries; both properties simply store and return
' their values, and ListTables stays Nothing until a list is assigned, because no constructor
' creates one.
Imports MindFusion.Common.IO
Imports MindFusion.Common
Imports MindFusion.Common.StreamPool
Imports System.Xml.Serialization

Public Class Tables
    Private _listTables As List(Of TablesComponent)
    Private _name As String

    Public Property Name() As String
        Get
            Return _name
        End Get
        Set(value As String)
            _name = value
        End Set
    End Property

    Public Property ListTables() As List(Of TablesComponent)
        Get
            Return _listTables
        End Get
        Set(value As List(Of TablesComponent))
            _listTables = value
        End Set
    End Property

End Class
