' Stand-in for the COM class MSXML2.ServerXMLHTTP, which this machine does not have. It is compiled
' into the program, so that getWebsite's CreateObject("MSXML2.ServerXMLHTTP") finds it, and has only
' the members getWebsite calls. The request is a real HTTP request, made when send is called.
Namespace Global.MSXML2

    Public Class ServerXMLHTTP
        Private strMethod As String
        Private strUrl As String
        Public responseText As String

        Public Sub open(ByVal bstrMethod As String, ByVal bstrUrl As String, ByVal varAsync As Boolean)
            strMethod = bstrMethod
            strUrl = bstrUrl
        End Sub

        Public Sub send()
            Dim objRequest As Net.WebRequest = Net.WebRequest.Create(strUrl)
            objRequest.Method = strMethod
            Using objReader As New IO.StreamReader(objRequest.GetResponse().GetResponseStream())
                responseText = objReader.ReadToEnd()
            End Using
        End Sub
    End Class

End Namespace
