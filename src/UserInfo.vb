Imports System.Data.SqlClient
Imports System.Net
Imports System.IO
Imports Microsoft.Win32
Imports System.Management.ManagementBaseObject
Imports System.Text
Imports System.Security.Cryptography


Public Module UserInfo

    Public SoftName As String = "", SoftID As String = ""
    ''' <summary>
    ''' UserName, ves and LoginTime are built into the query strings of both requests below; until
    ''' UserName is given a non-empty value, CheckSoft skips its check.
    ''' </summary>
    Public UserName, PassWord, LoginTime, ves As String
    ''' <summary>
    ''' Shared table of authorization entries, created empty when the module is first used.
    ''' </summary>
    Public aus As Cls_AuthStack = New Cls_AuthStack()
    ''' <summary>
    ''' The thread is only constructed here; it runs the endless CheckSoft loop once some caller
    ''' starts it.
    ''' </summary>
    Public CheckThread As Threading.Thread = New Threading.Thread(AddressOf CheckSoft)

    ''' <summary>
    ''' Sends a GET carrying ves and UserName, adds Password to the query only when it is non-empty,
    ''' and returns the response body as raw bytes.
    ''' </summary>
    Function getCoreCode(Optional ByVal Password As String = "") As Byte()

        Debug.Print("getCoreCode:Start-->" & "http://www.softvendor.example/corecode.php?Version=" & ves & "&UserName=" & UserName)
        Dim buffer() As Byte
        Dim httprequest As HttpWebRequest = CType(HttpWebRequest.Create(New Uri("http://www.softvendor.example/corecode.php?Version=" & ves & "&UserName=" & UserName & IIf(Password = "", "", "&Password=" & Password))), HttpWebRequest)
        httprequest.Method = "GET"
        httprequest.Timeout = 30000
        Dim httpponse As HttpWebResponse = CType(httprequest.GetResponse, HttpWebResponse)
        Debug.Print("getCoreCode:" & CInt(httpponse.StatusCode) & "-" & httpponse.StatusDescription)
        Dim procreader As Stream
        procreader = httpponse.GetResponseStream
        Debug.Print("getcorecode: httpponse.contentlength" & httpponse.ContentLength)
        ' The buffer size comes from the Content-Length header, so a header of 1024 gives indices
        ' 0 to 1023; if the stream ends early, the remaining bytes stay zero.
        ReDim buffer(CInt(httpponse.ContentLength - 1))
        Dim offset As Integer = 0
        While offset < buffer.Length
            ' Read can return fewer bytes than asked for, so offset grows by each count; a count
            ' of 0 or less means the stream has ended.
            Dim count As Integer = procreader.Read(buffer, offset, buffer.Length - offset)
            If count <= 0 Then Exit While
            offset += count
        End While
        Debug.Print("getcorecode:success")
        httpponse.Close()
        Return buffer

    End Function

    '检用户时是否在登录状态，不是则下线
    '每30秒检查一次，每次检查返回8终止该软件
    Private Sub CheckSoft()

        Dim HttpWebRequest As HttpWebRequest
        Dim HttpWebResponse As HttpWebResponse
        Dim url As Uri
        While True
            ' The sleep comes first, so the first check happens 30 seconds after the thread
            ' starts, and then every 30 seconds.
            Threading.Thread.Sleep(30000)
            ' An empty UserName, or one never assigned, makes the comparison true in VB, so no
            ' request is sent.
            If UserName <> "" Then
                Try
                    ' step=2, together with the stored LoginTime, identifies the current session
                    ' to the server.
                    url = New Uri("http://www.softvendor.example/softlogin.php?Version=" & ves & "&UserName=" & UserName & "&logintime=" & LoginTime & "&step=2")
                    Debug.Print(url.ToString())
                    HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)
                    HttpWebRequest.Method = "GET"
                    HttpWebRequest.Timeout = 30000
                    HttpWebResponse = CType(HttpWebRequest.GetResponse, HttpWebResponse)
                    Dim reader As StreamReader = New StreamReader(HttpWebResponse.GetResponseStream, System.Text.Encoding.GetEncoding("utf-8"))
                    Dim strTemp As String = reader.ReadToEnd()
                    ' Only the exact body "8" ends the program; any other reply leaves the loop
                    ' running.
                    If strTemp = "8" Then
                        ' Runs msg in a hidden window to notify the Windows user, and End then
                        ' stops the whole process at once.
                        Shell("cmd /c msg %username% 您的软件账户已在别处登录此软件，导致授权数不足，被迫下线!", 0)
                        End
                    End If
                    HttpWebResponse.Close()
                Catch ex As Exception
                    ' Network or read errors are only printed, so the loop goes on to the next
                    ' cycle.
                    Debug.Print(ex.Message())
                End Try
            End If
        End While

    End Sub

    ''' <summary>
    ''' A Hashtable that converts itself to BinaryFormatter bytes and can be filled back from such
    ''' bytes.
    ''' </summary>
    <Serializable()>
    Public Class Cls_AuthStack
        Inherits Hashtable

        Public Function AuthOutput() As Byte()
            Return ObjectToByteArray(Me)
        End Function

        Public Sub AuthInput(ByVal Data() As Byte)
            Dim TempHashTable As Hashtable = CType(ByteArrayToObject(Data), Hashtable)
            For Each obj As Object In TempHashTable
                ' Each entry is a DictionaryEntry read through late binding; Add throws if a key
                ' is already present in Me.
                Me.Add(obj.key, obj.value)
            Next
        End Sub

        Public Sub New(ByVal Data() As Byte)
            AuthInput(Data)
        End Sub

        Public Sub New(ByVal SerializationInfo As Runtime.Serialization.SerializationInfo, ByVal _
            StreamingContext As Runtime.Serialization.StreamingContext)
            ' Lets BinaryFormatter rebuild this derived type by passing the stored data to
            ' Hashtable's own constructor.
            MyBase.New(SerializationInfo, StreamingContext)
        End Sub

        Public Sub New()
        End Sub

        Private Function ObjectToByteArray(ByVal obj As [Object]) As Byte()
            If obj Is Nothing Then
                Return Nothing
            End If
            Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
            Dim ms As New System.IO.MemoryStream()
            bf.Serialize(ms, obj)
            Return ms.ToArray()
        End Function

        Private Function ByteArrayToObject(ByVal arrBytes() As Byte) As Object
            Dim memStream As New MemoryStream()
            Dim binForm As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
            memStream.Write(arrBytes, 0, arrBytes.Length)
            ' Rewinds the stream after the write so that Deserialize reads from the first byte.
            memStream.Seek(0, SeekOrigin.Begin)
            Dim obj As [Object] = CType(binForm.Deserialize(memStream), [Object])
            Return obj
        End Function

    End Class

End Module
