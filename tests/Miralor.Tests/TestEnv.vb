Imports System.IO
Imports System.Diagnostics

''' <summary>
''' Points the program's folder settings at a fresh copy of the shipped data files, so that each
''' test starts from the files as they ship and writes nothing into the build output.
''' </summary>
Public Module TestEnv

    Public ReadOnly BinDir As String = Path.GetDirectoryName(GetType(TestEnv).Assembly.Location)

    Public Function FreshData() As String
        Dim root As String = Path.Combine(Path.GetTempPath(), "miralor-tests", Guid.NewGuid().ToString("N"))
        For Each folder In {"Xml", "Images", "immagini", "Files"}
            CopyFolder(Path.Combine(BinDir, folder), Path.Combine(root, folder))
        Next
        Directory.CreateDirectory(Path.Combine(root, "logs"))
        Directory.CreateDirectory(Path.Combine(root, "scheduler"))
        Dim s = Global.Miralor.My.MySettings.Default
        s.Directory = root & "/"
        s.DirectoryXml = root & "/Xml/"
        s.DirectoryFiles = root & "/Files/"
        s.DirectoryLogFiles = root & "/logs/"
        s.DirectoryScheduler = root & "/scheduler/"
        s.IconaBreakpoint = root & "/Images/icons/stop.png"
        s.IconaCommento = root & "/Images/icons/note.png"
        Return s.DirectoryXml
    End Function

    Private Sub CopyFolder(source As String, target As String)
        Directory.CreateDirectory(target)
        For Each f In Directory.GetFiles(source)
            File.Copy(f, Path.Combine(target, Path.GetFileName(f)), True)
        Next
        For Each d In Directory.GetDirectories(source)
            CopyFolder(d, Path.Combine(target, Path.GetFileName(d)))
        Next
    End Sub

End Module

''' <summary>
''' Runs the device stand-in (stubs/Device) on a free TCP port of 127.0.0.1 for the tests that
''' talk to a device.
''' </summary>
Public Class DeviceFixture
    Implements IDisposable

    Public ReadOnly Port As Integer
    Private ReadOnly proc As Process

    Public Sub New()
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Port = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        Dim info As New ProcessStartInfo("mono", """" & Path.Combine(BinDir, "DeviceStandIn.exe") & """ --port " & Port)
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        proc = Process.Start(info)
        proc.StandardOutput.ReadLine()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not proc.HasExited Then proc.Kill()
        proc.WaitForExit(5000)
    End Sub

End Class

<CollectionDefinition("device")>
Public Class DeviceCollection
    Implements ICollectionFixture(Of DeviceFixture)
End Class
