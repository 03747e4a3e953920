Imports System.Net.Sockets
Imports MindFusion.Diagramming.WinForms
Imports MindFusion.Diagramming
Imports MindFusion.Diagramming.Layout
Imports System.Threading
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmConfig
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each numbered RadGroupBox is declared next to the RadRadioButton with the same number.
    ''' WithEvents lets methods of the class bind to their events with Handles clauses, and Friend
    ''' makes the controls reachable from anywhere in the same assembly.
    ''' </summary>
    Friend WithEvents Fall_LatchIn_group11 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents Fall_Latch11 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents Fall_LatchIn_group12 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents Fall_Latch12 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents Fall_LatchIn_group10 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents Fall_Latch10 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents Fall_LatchIn_group8 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents Fall_Latch8 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents Fall_LatchIn_group6 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents Fall_Latch6 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents Fall_LatchIn_group7 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents Fall_Latch7 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents Fall_LatchIn_group5 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents Fall_Latch5 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents Fall_LatchIn_group1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents Fall_Latch1 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents Fall_LatchIn_group3 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents Fall_Latch3 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents Fall_LatchIn_group4 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents Fall_Latch4 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents Fall_LatchIn_group2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents Fall_Latch2 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents Fall_LatchIn_group0 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents Fall_Latch0 As Telerik.WinControls.UI.RadRadioButton
    ''' <summary>
    ''' These four fields form one group of date-format controls: a group box, a drop-down list, a
    ''' button and a label.
    ''' </summary>
    Friend WithEvents Dateformat_group As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents Fmtdata_txt As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents Date_fmt_btn As Telerik.WinControls.UI.RadButton
    Friend WithEvents Lbl_fmt_data As Label
    ''' <summary>
    ''' btn_led is declared as a plain Button, not a Telerik RadButton like btn_scan below it.
    ''' </summary>
    Friend WithEvents btn_led As Button
    Friend WithEvents btn_scan As Telerik.WinControls.UI.RadButton

    ''' <summary>
    ''' Dim at class level declares Private fields, so these five are visible only inside this
    ''' class. Until assigned, the strings are Nothing, shapeid is 0 and singleupdate is False.
    ''' </summary>
    Dim Cliente As String
    Dim action As String
    Dim shapeid As Integer
    ''' <summary>
    ''' As a field rather than a local, this thread reference stays with the form instance and
    ''' outlives any single method call.
    ''' </summary>
    Dim threadUpdate As Threading.Thread
    Dim singleupdate As Boolean

End Class
