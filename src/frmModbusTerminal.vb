' Extends the Windows form class frmModbusTerminal with two button fields and private state
' fields, one of which can hold a worker thread reference.
Imports System.Threading


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmModbusTerminal
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents allows methods with Handles clauses to bind to these buttons' events.
    ''' </summary>
    Friend WithEvents btn_set_same As System.Windows.Forms.Button
    Friend WithEvents btn_set As System.Windows.Forms.Button

    Private _lung_tx As Integer
    ''' <summary>
    ''' A Dim field at class level is Private by default, like the fields declared with Private.
    ''' </summary>
    Dim trd As Thread
    Dim fine As Integer
    Dim fineA As Boolean
    Dim tempo As Double
    Dim aTempo As Double
    Private n_tot_reg As UInt16
    Private Risultato_binario As String
    Private Risultato_hex As String
    Private uscita_h As String
    Private valore_float As Single

End Class
