Imports System.IO
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Test fixture: starts the built device stand-in (stubs/DeviceStandIn, a stand-in for the controller) with mono on
''' 127.0.0.1 on two free ports and stops it on Dispose. Image "R" (HAT600R.image, model 223, V1.6) or "P"
''' (HAT600P.image, model 203, V1.2). The constructor returns once both ports accept.
''' Usage: Using dev As New DeviceStandIn("R") ... dev.TcpPort / dev.RtuPort ... End Using.
''' </summary>
Public Class DeviceStandIn
    Implements IDisposable
    Public ReadOnly TcpPort As Integer
    Public ReadOnly RtuPort As Integer
    Private ReadOnly 进程 As Process

    Public Sub New(image As String)
        ' tests/HAT600R.Tests/bin/<Configuration>/net48 -> the stand-in built in the same configuration
        Dim here = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar)
        Dim root = here
        While Not File.Exists(Path.Combine(root, "HAT600R.sln"))
            root = Path.GetDirectoryName(root)
        End While
        Dim exeDir = Path.Combine(root, "stubs", "DeviceStandIn", "bin", Path.GetFileName(Path.GetDirectoryName(here)), "net48")
        Dim imageFile = Path.Combine(exeDir, "HAT600" & image & ".image")
        Dim l1 As New TcpListener(IPAddress.Loopback, 0), l2 As New TcpListener(IPAddress.Loopback, 0)
        l1.Start()
        l2.Start()
        Me.TcpPort = CType(l1.LocalEndpoint, IPEndPoint).Port
        Me.RtuPort = CType(l2.LocalEndpoint, IPEndPoint).Port
        l1.Stop()
        l2.Stop()
        Dim psi As New ProcessStartInfo("mono", String.Format("""{0}"" {1} {2} ""{3}""", Path.Combine(exeDir, "DeviceStandIn.exe"), Me.TcpPort, Me.RtuPort, imageFile))
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        psi.RedirectStandardError = True
        psi.EnvironmentVariables("DEVICE_STANDIN_PARENT") = Process.GetCurrentProcess().Id.ToString()
        进程 = Process.Start(psi)
        进程.BeginOutputReadLine()
        进程.BeginErrorReadLine()
        Dim t = Now.AddSeconds(20)
        For Each p In {Me.TcpPort, Me.RtuPort}
            Do
                Try
                    Using c As New TcpClient(AddressFamily.InterNetwork)
                        c.Connect(IPAddress.Loopback, p)
                    End Using
                    Exit Do
                Catch ex As SocketException
                    If 进程.HasExited OrElse Now > t Then
                        Dispose()
                        Throw New InvalidOperationException("device stand-in did not start on port " & p)
                    End If
                    Threading.Thread.Sleep(100)
                End Try
            Loop
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            If Not 进程.HasExited Then
                进程.Kill()
                进程.WaitForExit(5000)
            End If
        Catch ex As InvalidOperationException
        End Try
    End Sub
End Class
