Imports System.IO
Imports System.Net
Imports System.Net.Http

' Serves a temporary copy of the built src/, with tests/signin.aspx added, through ./start.
Public Class Site
    Implements IDisposable

    Public Const Url As String = "http://127.0.0.1:8080"
    ''' <summary>
    ''' A random name under the temp folder gives each fixture a fresh copy.
    ''' </summary>
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly Host As Process

    Public Sub New()
        ' Four levels above an output folder like tests/bin/Debug/<framework>/ is the folder
        ' holding src, tests and start.
        Dim root = Path.GetFullPath(Path.Combine(AppContext.BaseDirectory, "../../../.."))
        FileIO.FileSystem.CopyDirectory(Path.Combine(root, "src"), Folder)
        File.Copy(Path.Combine(root, "tests/signin.aspx"), Path.Combine(Folder, "signin.aspx"))
        Host = Process.Start(Path.Combine(root, "start"), Folder)
        Using client As New HttpClient()
            ' Polls once a second for up to 180 tries, about three minutes; connection errors
            ' while the server starts are swallowed and retried.
            For i = 1 To 180
                Try
                    If client.GetAsync(Url & "/mobile/obsalia/login.aspx").Result.StatusCode = HttpStatusCode.OK Then Return
                Catch
                End Try
                Threading.Thread.Sleep(1000)
            Next
        End Using
        Throw New TimeoutException("the site did not answer")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Kills the whole process tree so servers launched by start also stop before their folder
        ' is deleted.
        Host.Kill(True)
        Host.WaitForExit()
        Directory.Delete(Folder, True)
    End Sub
End Class
