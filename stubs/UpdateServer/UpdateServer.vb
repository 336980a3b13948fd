' Stand-in for the update server: serves the files of one folder over HTTP on this machine, the
' newest version number in version.txt and the newest version's file, TelnoMex.exe (a blank
' placeholder). Start: mono UpdateServer.exe [prefix, default http://localhost:8765/] [folder].
Public Class UpdateServer

    Private lsnHttp As New Net.HttpListener
    Private strFolder As String

    Public Sub New(ByVal strPrefix As String, ByVal strServeFolder As String)
        strFolder = strServeFolder
        lsnHttp.Prefixes.Add(strPrefix)
        lsnHttp.Start()
        lsnHttp.BeginGetContext(AddressOf fnctServe, Nothing)
    End Sub

    Private Sub fnctServe(ByVal objResult As IAsyncResult)
        Dim objContext As Net.HttpListenerContext
        Try
            objContext = lsnHttp.EndGetContext(objResult)
        Catch ex As Exception
            Return ' the listener was closed
        End Try
        lsnHttp.BeginGetContext(AddressOf fnctServe, Nothing)
        Dim strFile As String = IO.Path.Combine(strFolder, IO.Path.GetFileName(objContext.Request.Url.AbsolutePath))
        If IO.File.Exists(strFile) Then
            Dim arrData() As Byte = IO.File.ReadAllBytes(strFile)
            objContext.Response.ContentLength64 = arrData.Length
            objContext.Response.OutputStream.Write(arrData, 0, arrData.Length)
        Else
            objContext.Response.StatusCode = 404
        End If
        objContext.Response.Close()
    End Sub

    Public Sub Close()
        lsnHttp.Close()
    End Sub

    Public Shared Sub Main(ByVal args() As String)
        Dim strPrefix As String = If(args.Length > 0, args(0), "http://localhost:8765/")
        Dim strServeFolder As String = If(args.Length > 1, args(1), IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "www"))
        Dim objServer As New UpdateServer(strPrefix, strServeFolder)
        Console.WriteLine("Serving " & strServeFolder & " at " & strPrefix & "; Ctrl+C stops.")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

End Class
