Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Net.Sockets
Imports System.Threading
Imports System.Net
Imports System.Management
Imports System.Text

Public Class Frm_Login

    ''' <summary>
    ''' GCL_STYLE is the class-style index for Get/SetClassLong, and CS_DROPSHADOW is the style bit
    ''' that Me_Load ORs in to give the borderless form a shadow.
    ''' </summary>
    Private Const GCL_STYLE As Integer = (-26)
    Private Const CS_DROPSHADOW As Integer = &H20000
    ''' <summary>
    ''' The ANSI class-long functions take 32-bit handles, so Me_Load turns Me.Handle into an Int32
    ''' by parsing its string form before it calls them.
    ''' </summary>
    Public Declare Function SetClassLong Lib "user32" Alias "SetClassLongA" (ByVal hwnd As Int32, ByVal nIndex As Int32, ByVal dwNewLong As Int32) As Int32      '窗体有影子
    Public Declare Function GetClassLong Lib "user32" Alias "GetClassLongA" (ByVal hwnd As Int32, ByVal nIndex As Int32) As Int32




    ''' <summary>
    ''' Base registration address whose promote parameter starts empty; Me_Load appends the contents
    ''' of campaign.txt when that file exists, and both register labels open the resulting link.
    ''' </summary>
    Private Link_Registe As String = "http://www.vendor.example/register.php?promote="
    ''' <summary>
    ''' Holds the client coordinates of the last left-button press; MouseMove measures its drag
    ''' offsets from this point.
    ''' </summary>
    Private m_ptDragStart As Point
    ''' <summary>
    ''' Sent as the MachineCode query parameter by Login and by the poll requests in WechatSub.
    ''' </summary>
    Private MacCode As String
    ''' <summary>
    ''' Treated as a target window handle for WM_COPYDATA; while it is zero, SendToPlatForm returns
    ''' without sending anything.
    ''' </summary>
    Dim platForm As Integer
    ''' <summary>
    ''' When True, the first registration-incomplete poll result opens the completion page in the
    ''' browser and then clears this flag, so the page opens at most once.
    ''' </summary>
    Dim openWeb As Boolean
    ''' <summary>
    ''' QR ticket that WechatSub extracts from the WeChat create response and then uses to download
    ''' the QR image.
    ''' </summary>
    Public ticket As String
    ''' <summary>
    ''' Session identifier shared by the QR scene id, the softsaoma registration and every
    ''' wxsoftcheck poll, so it must be set before Wechat starts.
    ''' </summary>
    Public StrRandom As String
    ''' <summary>
    ''' The worker is created along with the form but is only started by Me_Load; a login success
    ''' aborts it, and a poll timeout replaces it with a fresh thread.
    ''' </summary>
    Private Wechat As Thread = New Thread(AddressOf WechatSub)


    ''' <summary>
    ''' Layout passed with WM_COPYDATA; lpData is marshalled as an ANSI null-terminated string,
    ''' which matches the ANSI SendMessageA.
    ''' </summary>
    Public Structure COPYDATASTRUCT
        Public dwData As IntPtr
        Public cbData As Integer
        <MarshalAs(UnmanagedType.LPStr)> _
        Public lpData As String

    End Structure
    Private Const WM_COPYDATA As Integer = &H4A
    ''' <summary>
    ''' lParam is ByRef so that the marshaller passes a pointer to the structure, as WM_COPYDATA
    ''' expects.
    ''' </summary>
    Private Declare Function SendMessage Lib "User32.dll" Alias "SendMessageA" (ByVal hWnd As Integer, ByVal Msg As Integer, _
    ByVal wParam As Integer, ByRef lParam As COPYDATASTRUCT) As Integer
    Private Declare Function FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As String) As Integer

    ''' <summary>
    ''' Stores the name and id before Me_Load, because Me_Load derives UserInfo.ves from SoftName
    ''' and every login reports SoftID. Any exception from starting CheckThread is swallowed, for
    ''' example the ThreadStateException raised when Show is called again on an already started
    ''' thread. The call then blocks inside Me_Load's ShowDialog.
    ''' </summary>
    Public Sub Show(ByVal SoftName As String, ByVal SoftID As String, Optional ByVal IsNeedCheck As Boolean = True)
        UserInfo.SoftName = SoftName
        UserInfo.SoftID = SoftID
        Try
            If IsNeedCheck Then UserInfo.CheckThread.Start()
        Catch ex As Exception

        End Try
        Me_Load()
    End Sub
    Private Function GetMacCode() As String
        Dim ReturnCode As String = "127.0.0.1"
        Dim mc As ManagementObjectCollection
        Dim m As ManagementObject
        Dim ms As New ManagementObjectSearcher("SELECT * FROM Win32_NetworkAdapterConfiguration")
        mc = ms.Get
        For Each m In mc
            If m("IPEnabled") Then ReturnCode = m("MACAddress")
        Next
        Return Replace(Trim(ReturnCode), ":", "-")
    End Function

    ''' <summary>
    ''' Builds numinter digits, each chosen as one cryptographic random byte mod 8 used to index
    ''' "1".."8". Because 256 is divisible by 8 the digits are uniform, and 0 never appears. For
    ''' example, byte 13 gives 13 mod 8 = 5, which yields "6". The Byte loop counter caps numinter
    ''' at 255.
    ''' </summary>
    Private Function getStrRandom(ByVal numinter)
        'numinter 为位数，每位是1到8之间的数字
        Dim H As String, TempArray() As String, temp As String
        H = "1,2,3,4,5,6,7,8"
        TempArray = Split(H, ",")
        temp = ""
        Dim rng As New System.Security.Cryptography.RNGCryptoServiceProvider()
        Dim oneByte(0) As Byte
        For I As Byte = 1 To numinter
            rng.GetBytes(oneByte)
            temp = temp & TempArray(oneByte(0) Mod 8)
        Next
        getStrRandom = temp
    End Function

    ''' <summary>
    ''' Heuristic decoder choice: a UTF-8 BOM means True; otherwise the bytes are walked as ASCII,
    ''' two-byte or three-byte sequences, and any other lead byte means False. Input shorter than
    ''' three bytes is False. For example, E4 B8 AD is one three-byte sequence with no ASCII, so the
    ''' result is True.
    ''' </summary>
    Private Function IsUTF8(ByVal Bytes) As Boolean
        Dim Len_Renamed, I, n As Long

        Len_Renamed = UBound(Bytes) + 1

        If Len_Renamed < 3 Then
            IsUTF8 = False
            Exit Function
        End If

        I = 0
        n = 0

        ' EF BB BF is the UTF-8 byte order mark.
        If Bytes(0) = 239 And Bytes(1) = 187 And Bytes(2) = 191 Then
            IsUTF8 = True
            Exit Function
        End If

        Do While I <= Len_Renamed - 1
            If (Bytes(I) < &H80) Then
                I = I + 1 'ascii char
                n = n + 1
            ElseIf (Bytes(I) And &HE0) = &HC0 And (Bytes(I + 1) And &HC0) = &H80 Then 'two-byte char
                I = I + 2
            ElseIf (I + 2 < Len_Renamed) Then
                If (Bytes(I) And &HF0) = &HE0 And (Bytes(I + 1) And &HC0) = &H80 And (Bytes(I + 2) And &HC0) = &H80 Then 'three-byte char
                    I = I + 3
                Else
                    'Not a 3byte char
                    IsUTF8 = False
                    Exit Function
                End If
            Else
                IsUTF8 = False
                Exit Function
            End If
        Loop

        ' Pure ASCII counts as not UTF-8, so GB2312 is chosen, which decodes ASCII identically.
        If n = Len_Renamed Then
            IsUTF8 = False
            Exit Function
        End If
        IsUTF8 = True
    End Function

    ''' <summary>
    ''' Writes the bytes into an ADODB.Stream in binary mode (Type 1, read/write Mode 3), rewinds,
    ''' then switches to text mode with the detected charset and reads the text back. The stream
    ''' must be at position 0 before its Type can change, which is why Position is reset before Type
    ''' = 2.
    ''' </summary>
    Private Function BytesToBstr(ByVal Bytes)

        Dim CharSet As String, this

        If IsUTF8(Bytes) = True Then
            CharSet = "UTF-8"
        Else
            CharSet = "GB2312"
        End If

        this = CreateObject("ADODB.Stream")
        With this
            .Type = 1
            .Mode = 3
            .Open()
            .Write(Bytes)
            .Position = 0
            .Type = 2
            .Charset = CharSet
            BytesToBstr = .readtext
            .Close()
        End With
        this = Nothing
    End Function

    ''' <summary>
    ''' Performs a synchronous GET, with Open's async flag set to False, so send normally returns
    ''' with ReadyState already 4 and the loop is only a five-second guard. The body is decoded
    ''' through BytesToBstr. Any error or timeout yields an empty string.
    ''' </summary>
    Private Function gethtml(ByVal url As String)
        On Error GoTo pp
        Dim Http, S, sU, E


        Http = CreateObject("Msxml2.ServerXMLHTTP")

        Http.Open("GET", url, False)

        Http.setRequestHeader("UserAgent", "Mozilla/5.0 (compatible; MSIE 9.0; Windows NT 6.1; WOW64; Trident/5.0)")
        Http.send()


        sU = Now()

        Do While Http.ReadyState <> 4

            E = Now()

            If DateDiff("s", sU, E) > 5 Then

                Return ""

            End If

            Application.DoEvents()

        Loop

        S = BytesToBstr(Http.responseBody)

        gethtml = S
' Success also falls through to this label, but Err.Number stays 0 then, so the fetched text is
' kept.
pp:
        If Err.Number <> 0 Then gethtml = ""
    End Function


    ''' <summary>
    ''' POSTs data as a form body and returns the response decoded as UTF-8, or an empty string on
    ''' any error. The body is ASCII-encoded, so non-ASCII characters are sent as '?'. Redirects are
    ''' not followed, and the timeout is 300000 ms, which is five minutes.
    ''' </summary>
    Private Function senddata(ByVal data, ByVal url, ByVal refer)

        On Error GoTo pp

        Dim post, temp, HttpWebRequestObj, HttpWebResponseObj, ResponseStream, StreamReaderObj
        Dim html, bu

        ''''''''''''''' 字符串转化为字节
        temp = data
        bu = System.Text.Encoding.ASCII.GetBytes(temp)
        ''''''''''''''''''''''''''''''''''
        Dim tempStr As String = url
        ''''''''''''''''' 创建连接' '''''''''''''
        HttpWebRequestObj = HttpWebRequest.Create(New System.Uri(tempStr))

        HttpWebRequestObj.Referer = refer
        HttpWebRequestObj.Timeout = 300000
        HttpWebRequestObj.UserAgent = "Mozilla/5.0 (compatible; MSIE 9.0; Windows NT 6.1; WOW64; Trident/5.0)"
        HttpWebRequestObj.Method = "POST"
        HttpWebRequestObj.ContentType = "application/x-www-form-urlencoded"
        HttpWebRequestObj.Accept = "*/*"
        HttpWebRequestObj.KeepAlive = True
        HttpWebRequestObj.AllowAutoRedirect = False
        ' ContentLength must match the encoded byte count and must be set before GetRequestStream
        ' is called.
        HttpWebRequestObj.ContentLength = bu.Length
        ''''''''''''''''''' 写入数据''''''''''''''''
        ResponseStream = HttpWebRequestObj.GetRequestStream() '获取请求流
        ResponseStream.Write(bu, 0, bu.Length)
        ResponseStream.Flush()
        ResponseStream.Close()
        '''''''''' 关闭流''''''
        HttpWebResponseObj = HttpWebRequestObj.GetResponse() '获取WebResponse
        ResponseStream = HttpWebResponseObj.GetResponseStream() '获取返回的流

        StreamReaderObj = New System.IO.StreamReader(CType(ResponseStream, System.IO.Stream), System.Text.Encoding.GetEncoding("utf-8")) '读取流

        html = StreamReaderObj.ReadToEnd() 'WebResponse中读取所有流
        HttpWebRequestObj.Abort() '中止WebRequest
        StreamReaderObj.Close() '关闭StreamReaderObj
        ResponseStream.Close() '关闭流
        HttpWebResponseObj.Close() '关闭HttpWebResponse
        senddata = html
pp:
        If Err.Number <> 0 Then senddata = ""

    End Function


    ''' <summary>
    ''' Sends "SoftID||Code" to the platForm window; for example, SoftID 12 and code 7 send "12||7",
    ''' which is 5 bytes, so cbData is 6 to cover the null terminator that LPStr marshalling
    ''' appends. dwData 100 tags the message.
    ''' </summary>
    Private Sub SendToPlatForm(ByVal Code As String)
        If platForm = 0 Then Exit Sub
        Dim sendstr As String = UserInfo.SoftID & "||" & Code
        Dim byteArrayBuffer() As Byte = System.Text.Encoding.Default.GetBytes(sendstr)
        Dim intLen As Integer = byteArrayBuffer.Length
        Dim copydata_to As COPYDATASTRUCT
        copydata_to.dwData = 100
        copydata_to.lpData = sendstr
        copydata_to.cbData = intLen + 1
        SendMessage(platForm, WM_COPYDATA, 0, copydata_to)
    End Sub

    ''' <summary>
    ''' An empty password selects the WeChat route (softlogin3 with weixin) and forces byFlatForm;
    ''' otherwise the username and password go to softlogin with step=1. Both routes add MachineCode
    ''' and Version. The reply is split on "|" into a result code and a login time.
    ''' </summary>
    Private Sub Login(ByVal Username As String, Optional ByVal Password As String = "", Optional ByVal byFlatForm As Boolean = False)
        If Password = "" Then byFlatForm = True
        Dim wxset As String = CStr(IIf(Password = "", "http://www.vendor.example/softlogin3.php?weixin=" & Username, "http://www.vendor.example/softlogin.php?UserName=" & Username & "&Password=" & Password & "&step=1") & "&MachineCode=" & MacCode & "&Version=" & UserInfo.ves)
        ' Masks the password before writing the request to debug output.
        Debug.Print(Replace(wxset, "&Password=" & Password & "&", "&Password=***&"))
        Dim getdata = Split(gethtml(wxset), "|")
        Dim back As Object
        back = getdata(0)
        UserInfo.LoginTime = getdata(1)
        ' The raw result code goes to the host window before it is interpreted, so the host also
        ' learns of failures.
        If byFlatForm Then SendToPlatForm(back)
        Select Case back
            Case "1"
                Me.Lab_Message.Text = "用户名或密码错误!"
                Me.Lab_Message.Visible = True
                ' In platform mode there is no dialog to show the message to, so the process ends
                ' right after reporting the code.
                If byFlatForm Then End
            Case "3"
                Me.Lab_Message.Text = "您的账户已被锁定，请联系客服!"
                Me.Lab_Message.Visible = True
                If byFlatForm Then End
            Case "4"
                Me.Lab_Message.Text = "您的授权数不足，请先联系客服开通授权!"
                Me.Lab_Message.Visible = True
                If byFlatForm Then End
            ' Code 7 is success: the WeChat polling stops, the user is recorded, the core code
            ' derived from the password is handed to AuthInput, and closing the form lets
            ' ShowDialog in Me_Load return.
            Case "7"
                If Wechat.IsAlive Then Wechat.Abort()
                UserInfo.UserName = Username

                UserInfo.aus.AuthInput(UserInfo.getCoreCode(Password))
                Debug.Print(Application.StartupPath & "\" & UserInfo.SoftID & ".aus")
                Me.Close()
                Exit Sub
            ' Any code not listed above terminates the whole process.
            Case Else
                End
        End Select


    End Sub
    ''' <summary>
    ''' Sets UserInfo.ves, the shadow and the caption, then lets the command line choose the mode.
    ''' An argument containing "||" logs in as platform, a plain argument is treated as a WeChat
    ''' identifier with no password, and no arguments shows the interactive dialog with QR polling.
    ''' Exceptions are swallowed.
    ''' </summary>
    Private Sub Me_Load()
        UserInfo.ves = System.Web.HttpUtility.UrlEncode(UserInfo.SoftName, System.Text.Encoding.GetEncoding("utf-8"))
        ' A class style affects every window of this window class, not just this form.
        SetClassLong(Int32.Parse(Me.Handle.ToString), GCL_STYLE, GetClassLong(Int32.Parse(Me.Handle.ToString), GCL_STYLE) Or CS_DROPSHADOW) '窗体有影子

        Me.Lab_Caption.Text = UserInfo.SoftName & "-登录"

        Try

            If Command().Length <> 0 Then
                If InStr(Command().ToString, "||") <> 0 Then
                    Dim str2() As String = Command().ToString().Split(New String() {"||"}, StringSplitOptions.None)
                    ' For example, "user1||pw1" calls Login("user1", "pw1", True).
                    Login(str2(0), str2(1), True)
                Else
                    Login(Command().ToString, , False)
                End If
            Else
                ' StrRandom must exist before Wechat.Start, because WechatSub reads it
                ' immediately.
                StrRandom = getStrRandom(8)
                If IO.File.Exists(Application.StartupPath & "\ini.dat") Then
                    ' ini.dat holds "username|password|flag" as written by Pic_Login_Click; the
                    ' third field converts to the checkbox Boolean, and the first two fields are
                    ' only restored when it is True.
                    Dim strtext = My.Computer.FileSystem.ReadAllText(Application.StartupPath & "\ini.dat")
                    Dim iniinfo = Split(strtext, "|")
                    Chk_RememberPassword.Checked = iniinfo(2)
                    If Chk_RememberPassword.Checked = True Then
                        Txt_Username.Text = iniinfo(0)
                        Txt_Password.Text = iniinfo(1)
                        Txt_Password.PasswordChar = "*"
                        Pnl_Account.Visible = True
                        Pnl_WeChat.Visible = False
                    End If

                End If
                If IO.File.Exists(Application.StartupPath & "\campaign.txt") Then
                    Dim strtext = My.Computer.FileSystem.ReadAllText(Application.StartupPath & "\campaign.txt")
                    Link_Registe += strtext
                    ' The campaign text is appended to the session id as well, so the server also
                    ' receives it on the softsaoma and wxsoftcheck requests.
                    StrRandom = StrRandom + "&promote=" + strtext
                End If
                Wechat.Start()


                ' The timer only toggles Lnk_State's visibility, making the status link blink.
                Me.Tmr_WeChatRefresh.Enabled = True
            End If
            Me.ShowDialog()
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Runs on the worker thread. It requests a seven-day (604800 s) QR_SCENE code from WeChat
    ''' using a token fetched from the server, registers StrRandom with softsaoma, and only on "ok"
    ''' shows the QR image. It then polls wxsoftcheck every 1.5 s and applies each reply on the UI
    ''' thread. Abort and other exceptions end up in the Catch, which only prints them.
    ''' </summary>
    Sub WechatSub()
        Dim url As System.Net.WebRequest
        Dim hmtl As Object
        Dim qx As String

        Dim mdata As String
        Dim token As String
        Try

            mdata = "{""expire_seconds"":604800,""action_name"":""QR_SCENE"",""action_info"":{""scene"":{""scene_id"":" & StrRandom & "}}}"
            Dim tokena = gethtml("http://www.vendor.example/softtoken.php")

            token = Trim(tokena)

            hmtl = senddata(mdata, "https://api.weixin.qq.com/cgi-bin/qrcode/create?access_token=" & token, "")
            ' Extracts the ticket by string splitting rather than by JSON parsing. For example,
            ' {"ticket":"ab\/cd","expire_seconds":604800,...} gives qx = {"ticket":"ab\/cd, and
            ' removing the backslashes yields ab/cd.
            qx = Split(hmtl, """,""expire_seconds")(0)

            ticket = Replace(Split(qx, "{""ticket"":""")(1), "\", "")

            If gethtml("http://www.vendor.example/softsaoma.php?ticket=" & StrRandom) = "ok" Then

                url = WebRequest.Create("https://mp.weixin.qq.com/cgi-bin/showqrcode?ticket=" & ticket)
                ' Controls may only be touched on the UI thread, so the bitmap is built here from
                ' the response stream and then assigned through Invoke.
                Me.Invoke(New setImg(Sub(Bmp As Bitmap)
                                         Me.Pic_Verification.Image = Bmp
                                         Me.Lnk_State.Text = "当前为微信扫码登录/注册"
                                     End Sub), New Bitmap(url.GetResponse.GetResponseStream))
                ' Nothing breaks this loop itself; it ends only through Abort or an exception.
                Do
                    Me.Invoke(New UpdataState(Sub(StrData As String)
                                                  Debug.Print("UpdataState:" & StrData)

                                                  ' A reply is "status|username|logintime[|extra]".
                                                  ' Fields 1 and 2 are read before the status switch,
                                                  ' so a reply with fewer than three fields throws;
                                                  ' Invoke rethrows that on this worker, which ends
                                                  ' polling.
                                                  Dim getdata As String() = StrData.Split("|")
                                                  UserInfo.UserName = getdata(1)
                                                  UserInfo.LoginTime = getdata(2)
                                                  Me.Lnk_State.ForeColor = Color.Beige
                                                  Me.Lnk_State.Enabled = False

                                                  Select Case getdata(0)
                                                      Case "userlock"
                                                          Lnk_State.Text = "当前用户已被锁定，请联系客服!"
                                                      Case "noshouquan"
                                                          Lnk_State.Text = "授权数不足或未获得登录授权!"
                                                      Case "regstep2", "regok"
                                                          Lnk_State.Text = "请在网页上完善您的注册信息!"
                                                          Me.Lnk_State.Enabled = True
                                                          ' Field 3 completes the registration link, and the
                                                          ' Tag is later opened by LinkLabel_LinkClicked.
                                                          Me.Lnk_State.Tag = "http://www.vendor.example/register2.php?wechat=" & getdata(3)
                                                          If openWeb Then
                                                              Process.Start(Lnk_State.Tag)
                                                              openWeb = False
                                                          End If
                                                      Case "islogin"
                                                          Me.Lnk_State.Text = "登陆成功!"

                                                          ' WeChat success passes an empty password to
                                                          ' getCoreCode, because no password exists on this
                                                          ' route.
                                                          UserInfo.aus.AuthInput(UserInfo.getCoreCode(""))
                                                          If Wechat.IsAlive Then Wechat.Abort()
                                                          Me.Close()

                                                      Case "timeout"
                                                          Me.Lnk_State.Text = "超时刷新中!"
                                                          ' On timeout the worker is replaced by a new one,
                                                          ' which repeats the whole QR sequence with the same
                                                          ' StrRandom.
                                                          If Wechat.IsAlive Then Wechat.Abort()
                                                          Wechat = New Thread(AddressOf WechatSub)
                                                          Wechat.Start()

                                                          Debug.Print("--------------------------")
                                                  End Select
                                              End Sub), Me.gethtml("http://www.vendor.example/wxsoftcheck.php?ticket=" & StrRandom & "&step=1" & "&MachineCode=" & MacCode & "&Version=" & UserInfo.ves))

                    ' 1.5 seconds between polls.
                    System.Threading.Thread.Sleep(1500)
                Loop
            End If
        Catch ex As Exception
            Debug.Print("sm:" & ex.ToString)

        End Try

    End Sub
    ''' <summary>
    ''' ini.dat is rewritten on every click, with the checkbox state as the third field, so
    ''' unchecking it stops Me_Load from restoring the fields on the next start. Empty trimmed input
    ''' only shows a message, and any exception becomes a generic error message.
    ''' </summary>
    Private Sub Pic_Login_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Login.Click
        Try


            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            '''''''''''''记住密码'''''''''''

            My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\ini.dat", Txt_Username.Text & "|" & Txt_Password.Text & "|" & Chk_RememberPassword.Checked, False)
            ''''''''''''结束密码'''''''''''''
            UserInfo.UserName = Trim(Txt_Username.Text)
            UserInfo.PassWord = Trim(Txt_Password.Text)
            If UserInfo.UserName = "" Or UserInfo.PassWord = "" Then
                Me.Lab_Message.Text = "请填写完整再提交"
                Me.Lab_Message.Visible = True
            Else

                Login(UserInfo.UserName, UserInfo.PassWord)
            End If
        Catch
            Me.Lab_Message.Text = "未知错误!"
            Me.Lab_Message.Visible = True
        End Try
    End Sub

    Private Sub LinkLabel_LinkClicked(ByVal sender As LinkLabel, ByVal e As LinkLabelLinkClickedEventArgs) Handles Lnk_State.LinkClicked
        System.Diagnostics.Process.Start(sender.Tag)
    End Sub

    Private Sub Tmr_WeChatRefresh_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tmr_WeChatRefresh.Tick
        Me.Lnk_State.Visible = Not Me.Lnk_State.Visible
    End Sub

    ''' <summary>
    ''' Records the press point in client coordinates for dragging the borderless form.
    ''' </summary>
    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.m_ptDragStart.X = e.X
            Me.m_ptDragStart.Y = e.Y

        End If


    End Sub

    ''' <summary>
    ''' Because e.X and e.Y are relative to the form, moving the form by the offset brings the
    ''' cursor back to the start point, so each delta is incremental. Moves of 1 pixel or less are
    ''' ignored to avoid jitter.
    ''' </summary>
    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim formLocation As Point = Me.Location
            Dim dx As Integer = e.X - Me.m_ptDragStart.X
            Dim dy As Integer = e.Y - Me.m_ptDragStart.Y
            If (Math.Abs(dx) > 1 OrElse Math.Abs(dy) > 1) Then
                Me.Location = New Point(formLocation.X + dx, formLocation.Y + dy)
            End If
        End If

    End Sub


    ''' <summary>
    ''' End exits the whole process, so the caller of Show never resumes.
    ''' </summary>
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Close.Click
        End
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_MinSize.Click
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
    End Sub

    Private Sub PictureBox2_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Close.MouseEnter
        Me.Pic_Close.Image = Global.智能文章采集系统.Res_Login.Res_Login.guanb1
    End Sub

    Private Sub PictureBox2_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Close.MouseLeave
        Me.Pic_Close.Image = Global.智能文章采集系统.Res_Login.Res_Login.guanb
    End Sub


    Private Sub PictureBox1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_MinSize.MouseEnter
        Me.Pic_MinSize.Image = Global.智能文章采集系统.Res_Login.Res_Login.zuix1
    End Sub

    Private Sub PictureBox1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_MinSize.MouseLeave
        Me.Pic_MinSize.Image = Global.智能文章采集系统.Res_Login.Res_Login.zuix
    End Sub


    Private Sub Label2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lab_Link_RegisteWc.MouseDown

    End Sub

    Private Sub Label2_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lab_Link_RegisteWc.MouseEnter
        Me.Lab_Link_RegisteWc.ForeColor = Color.Green
    End Sub

    Private Sub Label2_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lab_Link_RegisteWc.MouseLeave
        Me.Lab_Link_RegisteWc.ForeColor = Color.LightSeaGreen

    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_ChangeWc.Click
        Me.Pnl_Account.Visible = True
        Me.Pnl_WeChat.Visible = False
    End Sub

    Private Sub PictureBox3_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_ChangeWc.MouseEnter
        Me.Pic_ChangeWc.Image = Global.智能文章采集系统.Res_Login.Res_Login.ddl2
    End Sub

    Private Sub PictureBox3_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_ChangeWc.MouseLeave
        Me.Pic_ChangeWc.Image = Global.智能文章采集系统.Res_Login.Res_Login.ddl
    End Sub

    ''' <summary>
    ''' Flips between the two panels, whereas Pic_ChangeWc always forces the account panel.
    ''' </summary>
    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_ChangeAc.Click
        Me.Pnl_WeChat.Visible = Me.Pnl_Account.Visible
        Me.Pnl_Account.Visible = Not Me.Pnl_Account.Visible
    End Sub

    Private Sub PictureBox5_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_ChangeAc.MouseEnter
        Me.Pic_ChangeAc.Image = Global.智能文章采集系统.Res_Login.Res_Login.saoma2

    End Sub

    Private Sub PictureBox5_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_ChangeAc.MouseLeave
        Me.Pic_ChangeAc.Image = Global.智能文章采集系统.Res_Login.Res_Login.saoma
    End Sub
    ''' <summary>
    ''' Clears the placeholder prompt and turns on masking; otherwise selects all existing text so
    ''' that typing replaces it.
    ''' </summary>
    Private Sub pswd_GotFocus(ByVal sender As TextBox, ByVal e As System.EventArgs) Handles Txt_Password.GotFocus
        If sender.Text = "请输入密码" Then
            sender.Text = ""
            sender.ForeColor = Color.Black
            sender.PasswordChar = "*"
        Else
            sender.SelectionStart = 0
            sender.SelectionLength = Len(sender.Text)
        End If
    End Sub

    ''' <summary>
    ''' An empty box gets the gray placeholder back, and vbNullChar turns masking off so the prompt
    ''' is readable.
    ''' </summary>
    Private Sub pswd_LostFocus(ByVal sender As TextBox, ByVal e As System.EventArgs) Handles Txt_Password.LostFocus
        If sender.Text = "" Then
            sender.PasswordChar = vbNullChar
            sender.ForeColor = Color.Gray
            sender.Text = "请输入密码"
        End If
    End Sub

    Private Sub username_GotFocus(ByVal sender As TextBox, ByVal e As System.EventArgs) Handles Txt_Username.GotFocus
        If sender.Text = "请输入用户名" Then
            sender.Text = ""
        Else
            sender.SelectionStart = 0
            sender.SelectionLength = Len(sender.Text)
        End If
    End Sub

    Private Sub username_LostFocus(ByVal sender As TextBox, ByVal e As System.EventArgs) Handles Txt_Username.LostFocus
        If sender.Text = "" Then
            sender.PasswordChar = vbNullChar
            sender.ForeColor = Color.Gray
            sender.Text = "请输入用户名"
        End If
    End Sub

    Private Sub PictureBox4_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Login.MouseEnter
        Me.Pic_Login.Image = Global.智能文章采集系统.Res_Login.Res_Login.login2
    End Sub

    Private Sub PictureBox4_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic_Login.MouseLeave
        Me.Pic_Login.Image = Global.智能文章采集系统.Res_Login.Res_Login.login
    End Sub


    ''' <summary>
    ''' Delegates used with Invoke so that WechatSub can update controls from its worker thread.
    ''' </summary>
    Private Delegate Sub setImg(ByVal Bmp As Bitmap)
    Public Delegate Sub UpdataState(ByVal StrData As String)

    ''' <summary>
    ''' Both register labels open Link_Registe, including any campaign suffix added by Me_Load.
    ''' </summary>
    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lab_Link_RegisteAc.Click, Lab_Link_RegisteWc.Click
        System.Diagnostics.Process.Start(Link_Registe)
    End Sub

    Private Sub Label5_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lab_Link_RegisteAc.MouseEnter
        Me.Lab_Link_RegisteAc.ForeColor = Color.Green
    End Sub

    Private Sub Label5_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lab_Link_RegisteAc.MouseLeave
        Me.Lab_Link_RegisteAc.ForeColor = Color.LightSeaGreen
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lab_ForgetPassword.Click
        System.Diagnostics.Process.Start("http://www.vendor.example/renewpsw.php")

    End Sub

    Private Sub Label4_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lab_ForgetPassword.MouseEnter
        Me.Lab_ForgetPassword.ForeColor = Color.LightSeaGreen
    End Sub

    Private Sub Label4_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lab_ForgetPassword.MouseLeave
        Me.Lab_ForgetPassword.ForeColor = Color.DimGray
    End Sub

End Class
