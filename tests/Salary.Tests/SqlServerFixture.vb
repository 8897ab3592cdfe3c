Imports System.Configuration
Imports System.Diagnostics
Imports System.IO

''' <summary>
''' Starts the SQL Server stand-in (stubs/SqlServer) with a new data folder on the loopback port that the
''' "SqlServer" setting of the test configuration names, the setting Databank reads.
''' </summary>
Public Class SqlServerFixture
    Implements IDisposable

    ''' <summary>
    ''' The server process is killed and awaited in Dispose.
    ''' </summary>
    Private ReadOnly _server As Process
    ''' <summary>
    ''' The GUID in "N" form is 32 hex digits with no hyphens, so each fixture gets its own folder
    ''' under the temp path; Dispose deletes it.
    ''' </summary>
    Public ReadOnly DataFolder As String = Path.Combine(Path.GetTempPath(), "salary-tests-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        ' The setting holds "host,port", and the text after the first comma is taken as the port.
        Dim port = ConfigurationManager.AppSettings("SqlServer").Split(","c)(1)
        Directory.CreateDirectory(DataFolder)
        ' The path goes four folders up from the test output folder, where the stubs folder is
        ' looked for.
        Dim root = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
        Dim exe = Path.Combine(root, "stubs", "SqlServer", "bin", "Debug", "SqlServer.exe")
        ' The paths are quoted so spaces in them survive, and standard output is redirected so the
        ' constructor can read the server's first line.
        _server = Process.Start(New ProcessStartInfo("mono", """" & exe & """ " & port & " """ & DataFolder & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True})
        ' The constructor blocks until the server writes its first line and returns only once that
        ' line says "listening", so tests never connect before the server is ready.
        Dim line = _server.StandardOutput.ReadLine()
        If line Is Nothing OrElse Not line.Contains("listening") Then Throw New InvalidOperationException("SQL Server stand-in did not start: " & line)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The process is killed if still running, then awaited so its files are released before
        ' the folder is deleted.
        If Not _server.HasExited Then _server.Kill()
        _server.WaitForExit()
        Try
            Directory.Delete(DataFolder, True)
        Catch ex As IOException
        End Try
    End Sub
End Class

''' <summary>
''' One fixture instance is shared by every class marked Collection("Database"), so those classes
''' use one server and one database and do not run in parallel.
''' </summary>
<CollectionDefinition("Database")>
Public Class DatabaseCollection
    Implements ICollectionFixture(Of SqlServerFixture)
End Class
