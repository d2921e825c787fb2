' Shared helpers for a web collecting and publishing tool. They fetch pages over HTTP, decode the
' bytes as UTF-8 or GB2312 by inspecting them, resolve relative links against the page they came
' from, pull regex groups or the densest block of text out of HTML, and fill a ListView from the
' SQLite file beside the executable. IsUTF8 feeds BytesToBstr and getallcodestr, BytesToBstr feeds
' gethtml2 and gethtml3, getdomain feeds getnewurl, and LenX feeds Extract. The public fields at
' the top hold run state shared across the program. gethtml, gethtml2 and gethtml3 return "" on
' failure instead of raising.
Imports System.Text.RegularExpressions
Imports System.Security.Cryptography
Imports System.Text
Module Mod_Fun
    '机器码
    Public nid
    Public maccode As String
    Public isworking As Boolean
    Public zqworking As Boolean
    Public isfabu As Boolean 'Boolean true发布false采集
    '发布站点行号
    Public xhi, fs 'fs方式：1表示计划任务启动 2表示定时启动 3表示立即采集 0计划任务时手动停止
    Public ticket As String
    Public suiji 'sj
    '对字符串中的单引号进行处理
    Public Function checkstr(ByVal str)
        ' Doubling each single quote lets the text sit inside a single-quoted SQL literal, e.g.
        ' O'Brien becomes O''Brien.
        checkstr = Replace(str, "'", "''")
    End Function

    '得到域名
    Public Function getdomain(ByVal str)
        Dim ustr

        If str <> "" Then
            If InStr(str, "http://") = 0 And InStr(str, "https://") = 0 Then
                str = "http://" & str
            End If
            ustr = Split(str, "/")
            If UBound(ustr) >= 2 Then
                '防止类似于http://www.com/newhy/index.php?id=base的情况出现
                getdomain = ustr(0) & "//" & ustr(2)
            Else
                getdomain = "http://" & str
            End If
        Else
            getdomain = ""
        End If
    End Function

    '判断是否utf-8格式
    Public Function IsUTF8(ByVal Bytes) As Boolean
        Dim lngLenBytes As Long
        Dim lngIndexBytes As Long
        Dim lngAsciiBytes As Long
        lngLenBytes = UBound(Bytes) + 1
        ' Inputs under 3 bytes are reported as not UTF-8 before any scanning.
        If lngLenBytes < 3 Then
            IsUTF8 = False
            Exit Function
        End If
        ' A UTF-8 byte order mark decides the result at once.
        If Bytes(0) = &HEF And Bytes(1) = &HBB And Bytes(2) = &HBF Then
            IsUTF8 = True
            Exit Function
        End If
        ' Accepts only ASCII bytes, 2-byte sequences (110xxxxx 10xxxxxx) and 3-byte sequences
        ' (1110xxxx plus two 10xxxxxx). Any other lead byte, or a sequence cut off by the end of
        ' the data, returns False. For example E4 B8 AD passes as one 3-byte character.
        Do While (lngIndexBytes <= lngLenBytes - 1)
            If Bytes(lngIndexBytes) < &H80 Then
                lngIndexBytes = lngIndexBytes + 1
                lngAsciiBytes = lngAsciiBytes + 1
            ElseIf lngIndexBytes + 1 < lngLenBytes AndAlso ((Bytes(lngIndexBytes) And &HE0) = &HC0 And (Bytes(lngIndexBytes + 1) And &HC0) = &H80) Then
                lngIndexBytes = lngIndexBytes + 2
            ElseIf lngIndexBytes + 2 < lngLenBytes Then
                If (Bytes(lngIndexBytes) And &HF0) = &HE0 And (Bytes(lngIndexBytes + 1) And &HC0) = &H80 And (Bytes(lngIndexBytes + 2) And &HC0) = &H80 Then
                    lngIndexBytes = lngIndexBytes + 3
                Else
                    IsUTF8 = False
                    Exit Function
                End If
            Else
                IsUTF8 = False
                Exit Function
            End If
        Loop
        ' Pure ASCII counts as not UTF-8, so callers decode it as GB2312, which gives the same
        ' text for ASCII.
        If (lngAsciiBytes = lngLenBytes) Then
            IsUTF8 = False
            Exit Function
        End If
        IsUTF8 = True
        Exit Function
    End Function
    '把渠道缓冲stream中的内容转换成字符串,这对于取得用GB2312编码的中文很有效
    Public Function BytesToBstr(ByVal Bytes)
        Dim stmTemp
        Dim deCode As String
        If IsUTF8(Bytes) = True Then
            deCode = "UTF-8"
        Else
            deCode = "GB2312"
        End If
        ' The ADODB stream is opened as binary (Type 1) in read/write mode (Mode 3), filled,
        ' rewound to position 0 and only then switched to text (Type 2). ADO allows the Type
        ' change only at position 0, and the Charset applies when the text is read.
        stmTemp = CreateObject("ADODB.Stream")
        With stmTemp
            .Type = 1
            .Mode = 3
            .Open()
            .Write(Bytes)
            .Position = 0
            .Type = 2
            .Charset = deCode
            BytesToBstr = .readtext
            .Close()
        End With
    End Function


    '利用Msxml2.ServerXMLHTTP访问网络信息
    Public Function gethtml2(ByVal url As String) As Object
        On Error GoTo errlabel
        Dim xmlHTTP
        xmlHTTP = CreateObject("Msxml2.ServerXMLHTTP")
        ' The request is opened synchronously, so send returns after the response and the wait
        ' loop below normally ends at once.
        xmlHTTP.Open("GET", url, False)
        xmlHTTP.setRequestHeader("UserAgent", "Mozilla/5.0 (compatible; MSIE 9.0; Windows NT 6.1; WOW64; Trident/5.0)")
        xmlHTTP.send()

        Dim starttime
        Dim currenttime
        starttime = Now()
        ' Gives up and returns "" once more than 5 seconds pass, pumping UI messages with DoEvents
        ' meanwhile.
        While xmlHTTP.ReadyState <> 4
            currenttime = Now()
            If DateDiff("s", starttime, currenttime) > 5 Then
                Return ""
            End If
            Application.DoEvents()
        End While
        gethtml2 = BytesToBstr(xmlHTTP.responseBody)

' The success path also falls through this label; Err.Number is 0 then, so the decoded text is
' kept.
errlabel:
        If (Err.Number <> 0) Then gethtml2 = ""
    End Function

    '判断正则匹配，返回匹配数据
    Public Function RegExpTest(ByVal pattern, ByVal input, ByVal group)
        Dim str0 As String = ""
        ' Default options are used, so matching is case-sensitive and "." does not match a
        ' newline.
        Dim reg As New Regex(pattern)
        For Each m As Match In reg.Matches(input)
            ' group picks the group; each match is followed by a newline, so no matches give "".
            str0 &= m.Groups.Item(group).Value & vbNewLine
        Next
        RegExpTest = str0
    End Function

    '得到实际访问的地址
    Public Function getnewurl(ByVal oldurl, ByVal newurl)
        Dim fullurl As String = ""
        ' A bare "#" link points back to the page itself.
        If newurl = "#" Then
            getnewurl = oldurl
        Else
            ' Any link containing "http" anywhere is taken as absolute and returned unchanged.
            If InStr(newurl, "http") = 0 Then
                Dim uoldurl() As String = Split(oldurl, "/")
                If UBound(uoldurl) <= 2 Or (UBound(uoldurl) > 2 And InStr(uoldurl(UBound(uoldurl)), ".") = 0 And uoldurl(UBound(uoldurl)) <> "") Then
                    oldurl = oldurl & "/"
                    uoldurl = Split(oldurl, "/")
                End If
                If Left(newurl, 1) = "/" Then
                    fullurl = getdomain(oldurl) & newurl
                ElseIf Left(newurl, 3) = "../" Then
                    ' "../../x.html" split on "../" gives "", "", "x.html"; the count tells how
                    ' many directories to climb.
                    Dim unewurl() As String = Split(newurl, "../")
                    Dim uoldurlcomp, i
                    If Right(oldurl, 1) <> "/" And InStr(uoldurl(UBound(uoldurl)), ".") = 0 Then
                        uoldurlcomp = uoldurl.Count - unewurl.Count + 1
                    Else
                        uoldurlcomp = uoldurl.Count - unewurl.Count - 1
                    End If
                    For i = 0 To uoldurlcomp Step 1
                        fullurl += uoldurl(i) & "/"
                    Next
                    fullurl += unewurl(UBound(unewurl))
                ElseIf Left(newurl, 2) = "./" Then
                    fullurl = Left(oldurl, oldurl.ToString.Length - uoldurl(UBound(uoldurl)).Length) & Replace(newurl, "./", "")
                Else
                    ' Plain relative links such as "x.html" resolve against the base URL's
                    ' directory the same way.
                    fullurl = Left(oldurl, oldurl.ToString.Length - uoldurl(UBound(uoldurl)).Length) & newurl
                End If
            Else
                fullurl = newurl
            End If
            getnewurl = fullurl
        End If

    End Function

    '获取网页内容，格式bm=System.Text.Encoding.Default或System.Text.Encoding.UTF8
    Public Function gethtml(ByVal url As String, ByVal bm As System.Text.Encoding) As Object
        On Error GoTo errlabel
        ' A full garbage collection runs before every request.
        GC.Collect()
        Dim request As System.Net.HttpWebRequest = System.Net.WebRequest.Create(New System.Uri(url))
        ' Referer is set to the bare host name, with no scheme.
        request.Referer = request.Host
        request.Timeout = 10000
        request.UserAgent = "Mozilla/5.0(compatible;MSIE 9.0;Windows NT 6.1;WOW64;Trident/7.0)"
        ' With no proxy, requests go straight to the server; the timeout is 10 seconds.
        request.Proxy = Nothing
        request.Method = "GET"
        request.Accept = "text/html,application/xhtml+xml,*/*"
        request.Headers.Add("Accept-Language:zh-CN")
        request.Headers.Add("DNT:1")
        request.AllowAutoRedirect = True
        request.KeepAlive = True
        Dim response As System.Net.HttpWebResponse = request.GetResponse
        Dim s As System.IO.Stream = response.GetResponseStream
        ' The body is decoded with the caller's encoding; no charset detection happens here.
        Dim sr As New System.IO.StreamReader(s, bm)
        Dim neicun As String = sr.ReadToEnd
        sr.Close()
        s.Close()
        response.Close()
        request.Abort()
        gethtml = neicun
' The success path reaches this label too; only a raised error turns the result into "".
errlabel:
        If response IsNot Nothing Then response.Close()
        If (Err.Number <> 0) Then gethtml = ""
    End Function

    '得到随机数字字符串
    Public Function getsuijistr(ByVal numinter)
        ' Only digits 1 to 8 can appear, since Int(8 * Rnd()) gives an index from 0 to 7; a count
        ' of 0 gives "".
        Const strnums As String = "1,2,3,4,5,6,7,8"
        Dim nums() As String
        Dim i As Byte
        nums = Split(strnums, ",") ' 拆分为数组。
        Dim str As String = ""
        For i = 1 To numinter
            ' Randomize is called again for every digit, reseeding from the system timer.
            Randomize()                   ' 初始化随机数生成器。
            str &= nums(Int(8 * Rnd()))     ' 随机取 1 到 8 之间的一个数字。
        Next i
        getsuijistr = str
    End Function

    ''' <summary>
    ''' Follows the same steps as gethtml2: a synchronous ServerXMLHTTP GET, a wait capped at 5
    ''' seconds, and bytes decoded by BytesToBstr, with "" on timeout or error.
    ''' </summary>
    Public Function gethtml3(ByVal url As String) As Object
        On Error GoTo errlabel
        Dim xmlHTTP
        xmlHTTP = CreateObject("Msxml2.ServerXMLHTTP")
        xmlHTTP.Open("GET", url, False)
        xmlHTTP.setRequestHeader("UserAgent", "Mozilla/5.0 (compatible; MSIE 9.0; Windows NT 6.1; WOW64; Trident/5.0)")
        xmlHTTP.send()

        Dim starttime
        Dim currenttime
        starttime = Now()
        While xmlHTTP.ReadyState <> 4
            currenttime = Now()
            If DateDiff("s", starttime, currenttime) > 5 Then
                Return ""
            End If
            Application.DoEvents()
        End While
        gethtml3 = BytesToBstr(xmlHTTP.responseBody)

errlabel:
        If (Err.Number <> 0) Then gethtml3 = ""
    End Function
    '通用采集方式函数
    Public Function senddata(ByVal data, ByVal url, ByVal refer)
        ' Resume Next skips any failing step and carries on, so a failed post returns Nothing or
        ' partial data instead of raising.
        On Error Resume Next
        Dim strwebdata, urlstr As String
        Dim postData As String = data
        ' The body is encoded as ASCII, so non-ASCII characters become "?"; data must already be
        ' URL-encoded.
        Dim byteArray As Byte() = Encoding.ASCII.GetBytes(postData)
        urlstr = CStr(url)

        Dim objweb As System.Net.HttpWebRequest
        objweb = System.Net.WebRequest.Create(New System.Uri(urlstr))
        objweb.Referer = refer
        ' The timeout is 300000 ms, i.e. 5 minutes.
        objweb.Timeout = 300000
        objweb.UserAgent = "Mozilla/5.0 (compatible; MSIE 9.0; Windows NT 6.1; WOW64; Trident/5.0)"
        objweb.Method = "POST"
        objweb.ContentType = "application/x-www-form-urlencoded"
        objweb.Accept = "*/*"
        objweb.KeepAlive = True
        ' Redirects are not followed, so the body of a 3xx response is what gets returned.
        objweb.AllowAutoRedirect = False
        ' ContentLength must equal the number of bytes written below, or the request fails.
        objweb.ContentLength = byteArray.Length
        Dim newStream As IO.Stream = objweb.GetRequestStream()
        newStream.Write(byteArray, 0, byteArray.Length)
        newStream.Flush()
        newStream.Close()
        Dim html As Net.HttpWebResponse = objweb.GetResponse()
        Dim htmlStream As IO.Stream = html.GetResponseStream
        ' The reply is always decoded as UTF-8, whatever charset the server declares.
        Dim sr As New IO.StreamReader(htmlStream, System.Text.Encoding.GetEncoding("utf-8"))
        strwebdata = sr.ReadToEnd
        objweb.Abort()
        sr.Close()
        htmlStream.Close()
        html.Close()
        senddata = strwebdata
    End Function

    '读取文本文件的所有内容，否则如采集栏目的代码我存到文件以后，他是UNicode的，用GetAllText获取的字符有问题;是从原广告联盟整来的，所以名称叫getallcodestr,用于兼容
    Public Function getallcodestr(ByVal filename)
        On Error GoTo errlabel
        Dim fs As System.IO.FileStream = IO.File.Open(filename, IO.FileMode.Open, IO.FileAccess.Read)
        ' The buffer is sized to the file length and filled with one Read call; an empty file
        ' gives an empty buffer and the result "".
        Dim b(fs.Length - 1) As Byte
        With fs
            .Read(b, 0, fs.Length)
            .Close()
        End With
        If IsUTF8(b) = True Then
            Dim b1() As Byte
            b1 = System.Text.Encoding.Convert(System.Text.Encoding.UTF8, System.Text.Encoding.UTF8, b)
            Return System.Text.Encoding.UTF8.GetString(b1)
        Else
            Dim b1() As Byte
            ' Non-UTF-8 files are read in the system's default ANSI code page, then converted to
            ' UTF-8 and decoded.
            b1 = System.Text.Encoding.Convert(System.Text.Encoding.Default, System.Text.Encoding.UTF8, b)
            Return System.Text.Encoding.UTF8.GetString(b1)
        End If

' Both successful branches return before this label, so it is reached only on error and then
' yields "".
errlabel:
        If Err.Number <> 0 Then getallcodestr = ""
        Return getallcodestr
    End Function

    '对标题中的不符合规定的字符进行处理
    Public Function trimd(ByVal str)
        Dim str0 As String = str
        ' Characters not allowed in Windows file names, plus = " & ;, become "-", and CR, LF and
        ' tab are dropped. "a:b?c" becomes "a-b-c".
        str0 = Replace(str0, "\", "-")
        str0 = Replace(str0, "<", "-")
        str0 = Replace(str0, ">", "-")
        str0 = Replace(str0, "?", "-")
        str0 = Replace(str0, "*", "-")
        str0 = Replace(str0, "|", "-")
        str0 = Replace(str0, ":", "-")
        str0 = Replace(str0, "/", "-")
        str0 = Replace(str0, "=", "-")
        str0 = Replace(str0, """", "-")
        str0 = Replace(str0, "&", "-")
        str0 = Replace(str0, ";", "-")
        str0 = Replace(str0, Chr(13), "")
        str0 = Replace(str0, Chr(10), "")
        str0 = Replace(str0, vbTab, "")
        trimd = str0
    End Function

    Public Function MD5(ByVal strSource As String, ByVal Code As Short) As String

        Dim btSource() As Byte
        Dim btHash() As Byte


        ' Characters are encoded as ASCII before hashing, so any non-ASCII character is hashed as
        ' "?".
        btSource = New System.Text.ASCIIEncoding().GetBytes(strSource)
        btHash = CType(CryptoConfig.CreateFromName("MD5"), HashAlgorithm).ComputeHash(btSource)

        MD5 = ""

        Dim i As Integer

        Select Case Code
            ' Code 16 takes bytes 4 to 11, which are characters 9 to 24 of the 32-character form.
            ' Any other code gives all 16 bytes as lowercase two-digit hex.
            Case 16
                For i = 4 To 11
                    MD5 += Hex(btHash(i)).PadLeft(2, "0"c).ToLower()
                Next
            Case 32
                For i = 0 To 15
                    MD5 += Hex(btHash(i)).PadLeft(2, "0"c).ToLower()
                Next
            Case Else
                For i = 0 To 15
                    MD5 += Hex(btHash(i)).PadLeft(2, "0"c).ToLower()
                Next
        End Select

    End Function
    '自动提取正文================================================
    Public Function Extract(ByVal Source As String, ByVal isimg As Long, Optional ByVal BlockLine As Integer = 3, Optional ByVal OneLine As Boolean = True)

        Dim BestLen, BestStart, BestEnd As Long

        Dim i As Integer

        Extract = ""

        ' OneLine True joins the chosen lines with nothing between them; False puts CRLF after
        ' each line.
        Dim lineEnd As String = IIf(OneLine, "", vbCrLf)

        Dim Comp() As Long

        Dim nowStart, SumLen As Long

        Dim nowString As String

        Source = Regex.Replace(Source, "<!DOCTYPE.*?>", "")

        Source = Regex.Replace(Source, "<!--(.|\n)*?-->", "")

        Source = Regex.Replace(Source, "<script.*?>(.|\n)*?<\/script>", "")

        Source = Regex.Replace(Source, "<style.*?>(.|\n)*?<\/style>", "")

        If isimg = 0 Then

            ' When isimg is 0, tags whose text starts with img, br or p survive; otherwise only br
            ' and p. Closing tags start with "/" and are always removed.
            Source = Regex.Replace(Source, "<(?!img|br|p).*?>", "")

        Else

            Source = Regex.Replace(Source, "<(?!br|p).*?>", "")

        End If

        Source = Regex.Replace(Source, "(http)\:\/\/.+?\.(htm|html|asp|php|jsp)", "")

        Source = Regex.Replace(Source, "&.{1,5};|&#.{1,5};", "")

        ' All line breaks are normalised to CRLF so the split yields one entry per line.
        Source = Replace(Replace(Replace(Source, vbCrLf, vbLf), vbCr, vbLf), vbLf, vbCrLf)

        Dim Lines() As String = Split(Source, vbCrLf)

        For i = 0 To UBound(Lines)

            Lines(i) = Regex.Replace(Lines(i), "\s+", " ")

        Next

        ReDim Comp(0)

        ' A source of fewer than BlockLine lines makes one window of all its lines.
        For i = 0 To Math.Min(BlockLine - 1, UBound(Lines))

            Comp(0) += LenX(Lines(i))

        Next

        ' Comp(i) is the LenX total of lines i to i+BlockLine-1, updated as a sliding window. With
        ' BlockLine 3 and line lengths 0,5,0,0,0,8, Comp is 5,5,0,8.
        For i = 1 To UBound(Lines) - BlockLine + 1

            ReDim Preserve Comp(i)

            Comp(i) = Comp(i - 1) + LenX(Lines(i - 1 + BlockLine)) - LenX(Lines(i - 1))

        Next

        BestStart = -1

        BestEnd = -1

        i = 0

        While i <= UBound(Comp)

            While i <= UBound(Comp) AndAlso Comp(i) = 0

                i += 1

            End While

            nowStart = i

            SumLen = 0

            nowString = ""

            While i <= UBound(Comp) AndAlso Comp(i) <> 0

                nowString = nowString & Lines(i) & lineEnd

                SumLen += Comp(i)

                i += 1

            End While

            ' BestLen starts at 0 and the test is strict. The first of two equal runs wins, and if
            ' every window is zero the result stays "".
            If SumLen > BestLen Then

                Extract = nowString

                BestLen = SumLen

                BestStart = nowStart

                BestEnd = i - 1

            End If

        End While
    End Function

    Public Function LenX(ByVal s_str As String) As Integer
        Dim wide As Integer
        ' Spaces are removed first. A character for which Asc returns a negative value counts
        ' twice, so "ab c" scores 3.
        s_str = Replace(s_str, " ", "")
        Dim i As Integer
        Dim length As Integer = Len(s_str)
        For i = 1 To length
            If Asc(Mid(s_str, i, 1)) < 0 Then
                wide = wide + 1
            End If
        Next
        LenX = length + wide
    End Function
    '自动提取正文================================================

    '按表头重建列表，再把查询结果逐行加入，首列为序号
    Public Sub loadrows(ByVal list As ListView, ByVal sql As String, ByVal ParamArray headers() As String)
        With list
            ' Clear drops both items and columns, so the header row is rebuilt on every call.
            .Clear()
            .View = View.Details
            .FullRowSelect = True
            .Columns.Add("编号", 60)
            For Each header As String In headers
                ' A "分类页网址" column gets width 350; every other header column gets 120.
                .Columns.Add(header, IIf(header = "分类页网址", 350, 120))
            Next
        End With
        ' The query runs as given against task.db in the application's startup folder.
        Dim DBConnection As New System.Data.SQLite.SQLiteConnection("Data Source=" & Application.StartupPath & "\task.db")
        DBConnection.Open()
        Dim DBReader As System.Data.SQLite.SQLiteDataReader = New System.Data.SQLite.SQLiteCommand(sql, DBConnection).ExecuteReader
        Dim count As Long = 0
        Do While DBReader.Read
            Dim cols(DBReader.FieldCount - 1) As String
            For i As Integer = 0 To DBReader.FieldCount - 1
                cols(i) = DBReader.Item(i)
            Next
            ' The first column holds a zero-based row counter, and the query's fields follow in
            ' order.
            list.Items.Add(count).SubItems.AddRange(cols)
            count = count + 1
        Loop
        DBReader.Close()
        DBConnection.Close()
    End Sub

End Module
