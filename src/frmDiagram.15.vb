Imports System.Threading

Partial Public Class frmDiagram
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The block EvidenziaNodo highlights; Nothing only takes the highlight away.
    ''' </summary>
    Private nodoDaEvidenziare As ShapeNode

#Region "DEBUG"

    Private Function IndirizzoController() As String
        Dim docDevice As New XmlDocument
        docDevice.XmlResolver = Nothing
        docDevice.Load(My.Settings.DirectoryXml & "controller.xml")
        Return CType(docDevice.SelectSingleNode("descendant::Address"), XmlElement).GetAttribute("value")
    End Function

    ' Register 0 takes the run state: 00 5A Run, 00 65 Stop, 00 66 Halt (a Halt while halted steps
    ' one block), 00 5B run to breakpoint, which the device ends with 00 5D.
    Private Sub Run()
        Generic.WriteRegister(IndirizzoController(), 0, &H5A)
    End Sub

    Private Sub StopDevice()
        Generic.WriteRegister(IndirizzoController(), 0, &H65)
    End Sub

    Private Sub HaltStep()
        Generic.WriteRegister(IndirizzoController(), 0, &H66)
    End Sub

    ''' <summary>
    ''' Thread of RunTB: starts the run to breakpoint and polls register 0 until the device reports
    ''' 00 5D; register 3 then holds the index of the command it stopped at, which is the block's
    ''' index in nodes (the last compile). Device and window are used on the UI thread through
    ''' Invoke; Thread.Abort may end the thread at any point.
    ''' </summary>
    Private Sub RunTB()
        Thread.CurrentThread.IsBackground = True
        Try
            Dim indirizzo As String = IndirizzoController()
            Dim leggi = Function(registro As Integer) CType(Me.Invoke(New Func(Of List(Of Byte))(Function() Generic.ReadRegister(indirizzo, registro, 1))), List(Of Byte))
            Me.Invoke(New MethodInvoker(Sub() Generic.WriteRegister(indirizzo, 0, &H5B)))
            Dim stato As List(Of Byte)
            Do
                Thread.Sleep(200)
                stato = leggi(0)
                If stato Is Nothing Then Exit Sub
            Loop Until stato(0) = 0 And stato(1) = &H5D

            Dim comando As List(Of Byte) = leggi(3)
            If comando Is Nothing Then Exit Sub
            Dim indice As Integer = comando(0) * 256 + comando(1)
            nodoDaEvidenziare = Nothing
            If nodes IsNot Nothing AndAlso indice < nodes.Count Then
                nodoDaEvidenziare = TryCast(nodes(indice), ShapeNode)
            End If
            Me.Invoke(New settabbeddiagramviewInvoke(AddressOf EvidenziaNodo), tabbeddiagramview_graph)
            Me.Invoke(New setdatagridInvoker(AddressOf AggiornaRegistri), datagridview_register)
            Me.Invoke(New MethodInvoker(Sub() writeStatusBar("RunTB Stop", 3)))
        Catch ex As Exception
            ' The window has closed, or the device or the page cannot be read.
        End Try
    End Sub

    ''' <summary>
    ''' Thread of Animate: walks the current page from START with NextStep, highlighting one block at
    ''' a time, up to END (or a block with no way on), and again, until out is set.
    ''' </summary>
    Private Sub Animate()
        Thread.CurrentThread.IsBackground = True
        Dim vista As New settabbeddiagramviewInvoke(AddressOf EvidenziaNodo)
        Try
            While Not out
                IFcase.Clear()
                shapes_simulation.Clear()
                nodoDaEvidenziare = CType(Me.Invoke(New Func(Of ShapeNode)(AddressOf FindStartNode)), ShapeNode)
                While Not out AndAlso nodoDaEvidenziare IsNot Nothing
                    Me.Invoke(vista, tabbeddiagramview_graph)
                    Thread.Sleep(500)
                    If nodoDaEvidenziare.OutgoingLinks.Count = 0 Or nodoDaEvidenziare.Text = "END" Then Exit While
                    Try
                        nodoDaEvidenziare = NextStep(nodoDaEvidenziare)
                    Catch ex As Exception
                        ' A page NextStep cannot walk on is started again.
                        Exit While
                    End Try
                End While
                Thread.Sleep(500)
            End While
            nodoDaEvidenziare = Nothing
            Me.Invoke(vista, tabbeddiagramview_graph)
        Catch ex As Exception
            ' The window has closed, or the device or the page cannot be read.
        End Try
    End Sub

    ''' <summary>
    ''' Takes the highlight off, then shows the page of nodoDaEvidenziare and highlights it, its own
    ''' brush kept in defaultcolor.
    ''' </summary>
    Private Sub EvidenziaNodo(ByRef view As MindFusion.Diagramming.WinForms.TabbedDiagramView)
        PulisciOmbra()
        If nodoDaEvidenziare IsNot Nothing Then
            For Each pagina As DiagramPage In view.Document.Pages
                If pagina.Nodes.Contains(nodoDaEvidenziare) And view.CurrentPage IsNot pagina Then
                    view.CurrentPage = pagina
                End If
            Next
            BPnode = nodoDaEvidenziare
            defaultcolor = BPnode.Brush
            BPnode.Brush = New MindFusion.Drawing.SolidBrush(Color.Orange)
        End If
        view.Invalidate()
    End Sub

    ''' <summary>
    ''' Gives the highlighted block its own brush back (only one block is highlighted at a time).
    ''' </summary>
    Private Sub PulisciOmbra()
        If BPnode IsNot Nothing Then
            BPnode.Brush = defaultcolor
            BPnode = Nothing
        End If
        tabbeddiagramview_graph.Invalidate()
    End Sub

#End Region

#Region "REGISTER VIEW"

    ''' <summary>
    ''' Reads the NumeroRegistri registers, 64 at a time, and decodes every line by its RegisterType
    ''' with the watch window's decoding, which takes each register with the next one.
    ''' </summary>
    Friend Sub UpdateRegisterView()
        Dim indirizzo As String = IndirizzoController()
        ' Two spare bytes: the last register's "next one" reads as zero.
        Dim dati(2 * Generic.NumeroRegistri + 1) As Byte
        For inizio As Integer = 0 To Generic.NumeroRegistri - 1 Step 64
            Dim letti As List(Of Byte) = Generic.ReadRegister(indirizzo, inizio, Math.Min(64, Generic.NumeroRegistri - inizio))
            If letti Is Nothing Then Exit Sub
            letti.CopyTo(dati, 2 * inizio)
        Next
        Using decodifica As New frmWatch(lineslist, New List(Of RegisterLine))
            For i As Integer = 0 To Math.Min(Generic.NumeroRegistri, lineslist.Count) - 1
                decodifica.WriteRegisters(i, New List(Of Byte) From {dati(2 * i), dati(2 * i + 1), dati(2 * i + 2), dati(2 * i + 3)})
            Next
        End Using
        datagridview_register.Refresh()
    End Sub

    Private Sub AggiornaRegistri(ByRef grd As DataGridView)
        UpdateRegisterView()
    End Sub

#End Region

End Class
