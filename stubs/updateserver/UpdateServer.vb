' STAND-IN: the update server of the Snipping Tool (its real host can't be had). It serves the files of
' one folder over HTTP on this machine: version.txt, message.txt and SnippingToolHilfe.chm.
' Change those files between runs to show each banner. Formats (UTF-8, one item a line):
'   version.txt: the published version (x.x.x.x), the size of its change (0 "sehr groß" to 3 "sehr klein"), then one
'                line per change. A published version below the running one makes the running build a beta.
'   message.txt: the message's id, then its text.
' Start: mono updateserver.exe [FOLDER] [PREFIX]   (defaults: the "files" folder beside this project, http://127.0.0.1:8741/)
Imports System.IO
Imports System.Net
Imports System.Threading

Public Class Server
    Private ReadOnly listener As New HttpListener
    Private ReadOnly folder As String

    Public Sub New(ByVal folder As String, ByVal prefix As String)
        Me.folder = folder
        listener.Prefixes.Add(prefix)
        listener.Start()
        Dim t As New Thread(AddressOf serve) With {.IsBackground = True}
        t.Start()
    End Sub

    Private Sub serve()
        While listener.IsListening
            Dim ctx As HttpListenerContext
            Try
                ctx = listener.GetContext()
            Catch
                Return
            End Try
            ' Only files directly in the folder are served; a missing one is 404, so a run can show the
            ' program's download errors by removing a file.
            Dim file As String = Path.Combine(folder, Path.GetFileName(Uri.UnescapeDataString(ctx.Request.Url.AbsolutePath)))
            Try
                If System.IO.File.Exists(file) Then
                    Dim data As Byte() = System.IO.File.ReadAllBytes(file)
                    ctx.Response.ContentLength64 = data.Length
                    ctx.Response.OutputStream.Write(data, 0, data.Length)
                Else
                    ctx.Response.StatusCode = 404
                End If
                Console.WriteLine("{0} {1}", ctx.Response.StatusCode, ctx.Request.Url.AbsolutePath)
                ctx.Response.Close()
            Catch
            End Try
        End While
    End Sub
End Class

Module Program
    Sub Main(ByVal args As String())
        Dim folder As String = If(args.Length > 0, args(0), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../files"))
        Dim prefix As String = If(args.Length > 1, args(1), "http://127.0.0.1:8741/")
        Dim s As New Server(Path.GetFullPath(folder), prefix)
        Console.WriteLine("Serving {0} at {1}", Path.GetFullPath(folder), prefix)
        Thread.Sleep(Timeout.Infinite)
    End Sub
End Module
