#Region "Imports"

Imports System.Runtime.InteropServices
Imports System.IO

Imports System.Collections.Generic

Imports MindFusion.Diagramming
Imports MindFusion.Diagramming.Export
Imports MindFusion.Diagramming.Layout
Imports MindFusion.Diagramming.Serialization
Imports MindFusion.Common.WinForms

Imports MindFusion.Drawing

Imports System
Imports System.Windows.Forms
Imports System.Drawing


Imports Telerik.WinControls
Imports Telerik.WinControls.UI

#End Region

Partial Public Class frmDiagram
    Inherits System.Windows.Forms.Form

    'Funzioni di conversione utilizzate dai plugin.
    'Sono presenti anche delle funzioni che eseguono letture del contenuto memoria sul campo. Queste ultime 
    'sono selezionabili dall'utente e la loro presenza viene caricata da file esterni.
    'In base allo FW del campo, viene caricato l'opportuno file.
    Delegate Function ByteToInt(ByVal partealta As Byte, ByVal partebassa As Byte, ByVal ConSegno As Boolean) As Long

    ''' <summary>
    ''' Signature a plugin read function must match: ind and inizio select where, numByte how many
    ''' bytes come back.
    ''' </summary>
    Delegate Function ReadRegister(ByVal ind As String, ByVal inizio As Integer, ByVal numByte As Integer) As List(Of Byte)
    ''' <summary>
    ''' Takes one Integer valore, not a byte list, and returns bytes like the read.
    ''' </summary>
    Delegate Function WriteRegister(ByVal ind As String, ByVal inizio As Integer, ByVal valore As Integer) As List(Of Byte)

    Private Delegate Sub setdatagridInvoker(ByRef grd As System.Windows.Forms.DataGridView)
    Private Delegate Sub settabbeddiagramviewInvoke(ByRef grd As MindFusion.Diagramming.WinForms.TabbedDiagramView)
End Class
