' Stand-in for the Windows COM component Msxml2.ServerXMLHTTP, which does not exist here.
' CreateObject("Msxml2.ServerXMLHTTP") finds this class by its ProgId. It holds only the members
' that the program calls and makes a real synchronous request with HttpWebRequest and the default
' proxy. As with the component, an HTTP error status is no exception: responseBody holds that
' response's body. A network failure throws.
Namespace Msxml2

    <System.Runtime.InteropServices.ProgId("Msxml2.ServerXMLHTTP")>
    Public Class ServerXMLHTTP
        Private request As System.Net.HttpWebRequest
        Public ReadyState As Integer
        Public responseBody As Byte()

        Public Sub Open(ByVal method As String, ByVal url As String, Optional ByVal async As Boolean = False)
            request = System.Net.WebRequest.Create(url)
            request.Method = method
            ReadyState = 1
        End Sub

        Public Sub setRequestHeader(ByVal name As String, ByVal value As String)
            request.Headers(name) = value
        End Sub

        Public Sub send()
            Dim response As System.Net.WebResponse
            Try
                response = request.GetResponse()
            Catch ex As System.Net.WebException When ex.Response IsNot Nothing
                response = ex.Response
            End Try
            Dim body As New System.IO.MemoryStream()
            response.GetResponseStream().CopyTo(body)
            response.Close()
            responseBody = body.ToArray()
            ReadyState = 4
        End Sub
    End Class

End Namespace
