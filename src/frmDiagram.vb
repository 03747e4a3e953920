' A Windows Forms window built around a tabbed diagram view, with a ribbon toolbar, a property
' grid, a page view, a register data grid, a log tree view in a collapsible panel, a status strip
' with a progress bar, and a right-click copy/paste/delete menu. This part declares those
' controls, the override that disposes them, and the state the window keeps: two worker-thread
' handles, lists of register lines, schedulers and display pages, and references to the secondary
' forms opened from the options menu. Initializers on the fields and auto-properties run before
' the constructor body, so every list exists before InitializeComponent is called.
Imports System.Threading
Imports MindFusion.Diagramming
Imports System.Xml
Imports System.Resources
Imports MindFusion.Licensing
Imports Telerik.WinControls.UI
Imports System.Threading.Thread
Imports MindFusion.Diagramming.WinForms
Imports S9k
Imports Telerik.WinControls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDiagram
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' The container is released only on an explicit Dispose call (disposing is True) and
            ' only when designer components were created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets handler methods bind to them with Handles clauses.
    ''' Because they are Friend, other code in the same assembly can reach them.
    ''' </summary>
    Friend WithEvents ribbonbar_toolbar As Telerik.WinControls.UI.RadRibbonBar
    Friend WithEvents tabbeddiagramview_graph As MindFusion.Diagramming.WinForms.TabbedDiagramView
    Friend WithEvents radpropertygrid_nodes As Telerik.WinControls.UI.RadPropertyGrid
    Friend WithEvents RadSplitContainer1 As Telerik.WinControls.UI.RadSplitContainer
    Friend WithEvents SplitPanel1 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents SplitPanel2 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents SplitPanel3 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents RadSplitContainer2 As Telerik.WinControls.UI.RadSplitContainer
    Friend WithEvents SplitPanel4 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents SplitPanel5 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents radpageview_shapelist As Telerik.WinControls.UI.RadPageView
    Friend WithEvents datagridview_register As System.Windows.Forms.DataGridView
    Friend WithEvents RadMenuSeparatorItem1 As Telerik.WinControls.UI.RadMenuSeparatorItem
    Friend WithEvents statusbar_general As Telerik.WinControls.UI.RadStatusStrip
    Friend WithEvents RadLabelElement1 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents RadLabelElement2 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents RadLabelElement3 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents RadLabelElement4 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents SplitPanel6 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents PanelContainer As Telerik.WinControls.UI.RadScrollablePanelContainer
    Friend WithEvents radtreeview_log As Telerik.WinControls.UI.RadTreeView
    Friend WithEvents LogPanel As Telerik.WinControls.UI.RadCollapsiblePanel
    Friend WithEvents RadRibbonBarGroup1 As Telerik.WinControls.UI.RadRibbonBarGroup
    Friend WithEvents RightclickNodes_Menu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WatchButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents RefreshButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents SplitPanel7 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents LogButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents ZoomControl1 As MindFusion.Common.WinForms.ZoomControl
    Friend WithEvents RadProgressBarElement1 As Telerik.WinControls.UI.RadProgressBarElement
    Friend WithEvents web_page_btn As Telerik.WinControls.UI.RadButton

    ''' <summary>
    ''' Both thread handles stay Nothing until a thread is assigned, so code that joins or inspects
    ''' them must check for Nothing first.
    ''' </summary>
    Dim threadAnimate As System.Threading.Thread = Nothing    'variable that runn the animation method
    Dim out As Boolean = False

    Dim threadRunTB As System.Threading.Thread = Nothing    'variable that runn the resource download

    Public scelatadownload As SByte

#Region "Declaration"

    ''' <summary>
    ''' These auto-properties are private and start with fresh, empty instances for each form.
    ''' Nothing is shared between windows.
    ''' </summary>
    Private Property cont As Integer = 0 'contatore variabile IF AND WHILE MULTIPLI
    Private Property IFcase As New List(Of DiagramLink)

    Private Property shapes_simulation As New List(Of ShapeNode)

    Private Property lineslist As New List(Of RegisterLine) 'lista delle linee registro
    Private Property linesWatchlist As New List(Of RegisterLine)
    'lista del watch

    Private Property reglistWatch As New List(Of RegisterLine) 'lista delle linee registro

    ''' <summary>
    ''' This array has no initializer, so it is Nothing until some code assigns it.
    ''' </summary>
    Private VetRAM As Byte()

    Private Property listaScheduler As New List(Of Scheduler)

    Private listPages As New List(Of DisplayPage)

    ''' <summary>
    ''' A new Tables instance is created with each form and is never Nothing at startup.
    ''' </summary>
    Private Property table As New Tables

    Private Property messageCompile As String = ""
#End Region

#Region "OptionMenu"
    ''' <summary>
    ''' These secondary-form references are Public and start as Nothing. Any code that uses one must
    ''' create or assign it first.
    ''' </summary>
    Public frmConfig As frmConfig
    Public frmDisplay As frmDisplay
    Public frmModbusTerminal As frmModbusTerminal
    Public frmScheduler As frmScheduler
    Public frmSetMask As frmSetMask
    Public frmSetRegister As frmSetRegister
    Public frmTables As frmTables
    Public frmVariabili As frmVariabili
    Public frmWatch As frmWatch
    Public frmAbout As frmAbout
#End Region

    ''' <summary>
    ''' The Short counters hold values from -32768 to 32767, and an overflow throws unless integer
    ''' overflow checks are turned off.
    ''' </summary>
    Private contComandi As Short
    Private contFunzioni As Short
    Private numNodoSelected As Integer = 0
    Private offsetFunz As Integer
    Private offsetram As Integer

    Private devFirmware As String = ""
    ''' <summary>
    ''' The dictionary allows only one entry per key string. Calling Add with an existing key
    ''' throws, while assigning through the indexer replaces the entry.
    ''' </summary>
    Private functionList As New Dictionary(Of String, Integer)
    Private nodes As DiagramNodeCollection
    Private mOptionClosed As Boolean = False
    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

    End Sub

    ''' <summary>
    ''' These fields are typed as Object and start as Nothing. To use their members, code must cast
    ''' them or rely on late binding.
    ''' </summary>
    Dim debugGroup As Object = Nothing
    Dim downloadGroup As Object = Nothing
    Dim closeMain As Boolean = False

    ''' <summary>
    ''' This list starts empty with each form, and it holds XmlNode references, not copies of the
    ''' nodes.
    ''' </summary>
    Private Property ListaXmlNodePerCopia As New List(Of XmlNode)

End Class
