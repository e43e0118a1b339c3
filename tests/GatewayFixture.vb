Imports System.Diagnostics
Imports System.IO
Imports System.Net.Sockets

''' <summary>
''' Builds and starts the gateway stand-in (stubs/SOAPServer) at the address in the program's
''' App.config, unless something already answers there, and stops it when the tests are done.
''' </summary>
Public Class GatewayFixture
    Implements IDisposable

    ' The proxy's own address: the proxy reads App.config once, before any proxy can empty
    ' appSettings, so this holds whichever test built a proxy first.
    Public ReadOnly Address As Uri = New Uri(New com.zentetro.xml.ISOAPServerservice().Url)
    Private ReadOnly server As Process

    Public Sub New()
        If Answers() Then Return
        Dim folder As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(folder, "stubs"))
            folder = Path.GetDirectoryName(folder.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        folder = Path.Combine(folder, "stubs", "SOAPServer")
        Using build As Process = Process.Start(DotNet("build """ & Path.Combine(folder, "SOAPServer.vbproj") & """ -nologo -v q"))
            build.WaitForExit()
            If build.ExitCode <> 0 Then Throw New Exception("The gateway stand-in did not build.")
        End Using
        server = Process.Start(DotNet("""" & Path.Combine(folder, "bin", "Debug", "net10.0", "SOAPServer.dll") & """ --urls " & Address.GetLeftPart(UriPartial.Authority)))
        Dim deadline As Date = Date.UtcNow.AddSeconds(60)
        Do Until Answers()
            If server.HasExited OrElse Date.UtcNow > deadline Then Throw New Exception("The gateway stand-in did not start.")
            Threading.Thread.Sleep(200)
        Loop
    End Sub

    Private Shared Function DotNet(arguments As String) As ProcessStartInfo
        Dim start As New ProcessStartInfo("dotnet", arguments)
        start.UseShellExecute = False
        start.EnvironmentVariables("Logging__LogLevel__Default") = "Warning"
        Return start
    End Function

    Private Function Answers() As Boolean
        Try
            Using client As New TcpClient(Address.Host, Address.Port)
                Return True
            End Using
        Catch ex As SocketException
            Return False
        End Try
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If server Is Nothing Then Return
        server.Kill()
        server.WaitForExit()
    End Sub

End Class
