''' <summary>
''' Checks the helpers in Mod_Fun and the UserInfo.Cls_AuthStack class with xUnit facts. The fetch
''' facts first pass bytes to Serve under a file name, then hand its result to gethtml, gethtml2 or
''' gethtml3 and compare the decoded text. PageRoot supplies addresses for the missing-page and post
''' cases. The other facts cover text-only helpers: resolving addresses, cleaning text, hashing,
''' random digits, regex groups, extracting blocks, detecting UTF-8 and reading files.
''' </summary>
Public Class ModFunTests

    <Fact>
    Public Sub Stand_ins_fetch_and_decode_utf8_and_gb2312_pages()
        Dim utf8 = Serve("utf8.html", Text.Encoding.UTF8.GetBytes("<p>中文页面</p>"))
        ' The same text is encoded two ways, so each fetcher must decode its bytes back to
        ' identical text.
        Dim gb = Serve("gb.html", Text.Encoding.GetEncoding("gb2312").GetBytes("<p>中文页面</p>"))
        Assert.Equal("<p>中文页面</p>", Mod_Fun.gethtml2(utf8))
        Assert.Equal("<p>中文页面</p>", Mod_Fun.gethtml3(gb))
        ' On a missing page gethtml2 returns the text "not found", while an unreachable host makes
        ' gethtml3 return empty.
        Assert.Equal("not found", Mod_Fun.gethtml2(PageRoot & "missing.html"))
        Assert.Equal("", Mod_Fun.gethtml3("http://127.0.0.1:1/"))
        Assert.Equal("ascii", Mod_Fun.BytesToBstr(Text.Encoding.ASCII.GetBytes("ascii")))
    End Sub

    <Fact>
    Public Sub AuthStack_round_trips()
        Dim stack As New UserInfo.Cls_AuthStack()
        stack.Add("key", "值")
        ' The copy is built only from the AuthOutput text, so the non-ASCII value must survive
        ' that round trip.
        Dim copy As New UserInfo.Cls_AuthStack(stack.AuthOutput())
        Assert.Equal("值", copy("key"))
    End Sub

    <Fact>
    Public Sub Gethtml_decodes_with_the_encoding_and_senddata_posts()
        Dim gb = Serve("gb2.html", Text.Encoding.GetEncoding("gb2312").GetBytes("标题"))
        Assert.Equal("标题", Mod_Fun.gethtml(gb, Text.Encoding.GetEncoding("gb2312")))
        Assert.Equal("", Mod_Fun.gethtml("http://127.0.0.1:1/", Text.Encoding.UTF8))
        ' The expected reply is the posted body itself.
        Assert.Equal("a=1&b=2", Mod_Fun.senddata("a=1&b=2", PageRoot & "post", ""))
    End Sub

    <Fact>
    Public Sub Addresses_are_resolved_against_the_page()
        Assert.Equal("http://a.com", Mod_Fun.getdomain("a.com/x/y.html"))
        Assert.Equal("https://a.com", Mod_Fun.getdomain("https://a.com"))
        Assert.Equal("", Mod_Fun.getdomain(""))
        Dim page = "http://a.com/x/y/page.html"
        Assert.Equal(page, Mod_Fun.getnewurl(page, "#"))
        Assert.Equal("http://b.com/z.html", Mod_Fun.getnewurl(page, "http://b.com/z.html"))
        Assert.Equal("http://a.com/z.html", Mod_Fun.getnewurl(page, "/z.html"))
        ' From /x/y/page.html, "../" drops page.html and y, giving /x/.
        Assert.Equal("http://a.com/x/z.html", Mod_Fun.getnewurl(page, "../z.html"))
        ' A last segment with no file name, here y, counts as a folder, so "../../" climbs from
        ' /x/y/ to the root.
        Assert.Equal("http://a.com/z.html", Mod_Fun.getnewurl("http://a.com/x/y", "../../z.html"))
        Assert.Equal("http://a.com/x/y/z.html", Mod_Fun.getnewurl(page, "./z.html"))
        Assert.Equal("http://a.com/x/y/z.html", Mod_Fun.getnewurl("http://a.com/x/y", "z.html"))
        ' A bare domain resolves relative names against its root.
        Assert.Equal("http://a.com/z.html", Mod_Fun.getnewurl("http://a.com", "z.html"))
    End Sub

    <Fact>
    Public Sub Text_is_cleaned_for_sql_and_titles()
        Assert.Equal("it''s", Mod_Fun.checkstr("it's"))
        ' Each listed symbol becomes a dash, while CR, LF and tab are removed without a dash.
        Assert.Equal("a-b-c-d-e-f-g-h-i-j-k-l-mno", Mod_Fun.trimd("a\b<c>d?e*f|g:h/i=j""k&l;m" & vbCrLf & "n" & vbTab & "o"))
    End Sub

    <Fact>
    Public Sub MD5_gives_32_or_the_middle_16_characters()
        Assert.Equal("900150983cd24fb0d6963f7d28e17f72", Mod_Fun.MD5("abc", 32))
        ' The 16-character form skips the first 8 hex digits: 90015098|3cd24fb0d6963f7d|28e17f72.
        Assert.Equal("3cd24fb0d6963f7d", Mod_Fun.MD5("abc", 16))
        ' A length of 0 gives the full 32-character hash.
        Assert.Equal(Mod_Fun.MD5("abc", 32), Mod_Fun.MD5("abc", 0))
    End Sub

    <Fact>
    Public Sub Random_strings_hold_digits_1_to_8()
        ' Across 200 characters, a 0 or 9 would fail the pattern.
        Assert.Matches("^[1-8]{200}$", Mod_Fun.getsuijistr(200))
    End Sub

    <Fact>
    Public Sub RegExpTest_lists_each_match_of_the_group()
        ' Each match adds its group value plus vbNewLine, the last match included.
        Assert.Equal("1" & vbNewLine & "22" & vbNewLine, Mod_Fun.RegExpTest("id=(?<n>\d+)", "id=1&id=22", "n"))
        Assert.Equal("", Mod_Fun.RegExpTest("id=(?<n>\d+)", "none", "n"))
    End Sub

    <Fact>
    Public Sub Extract_keeps_the_longest_block_of_text()
        Dim lines = {"<div>菜单</div>", "", "", "", "<p>正文第一行比较长的内容</p>", "<p>正文第二行<img src=""a.png""></p>", "<p>正文第三行</p>", "", "", "", "<div>版权</div>", "", "", ""}
        Dim page = String.Join(vbLf, lines)
        Assert.Equal("<p>正文第一行比较长的内容<p>正文第二行<img src=""a.png""><p>正文第三行", Mod_Fun.Extract(page, 0))
        Assert.Equal(vbCrLf & vbCrLf & "<p>正文第一行比较长的内容" & vbCrLf & "<p>正文第二行" & vbCrLf & "<p>正文第三行" & vbCrLf, Mod_Fun.Extract(page, 1, 3, False))
        Assert.Equal("<p>一行的页面", Mod_Fun.Extract("<html><p>一行的页面</p></html>", 0))
        ' The spaces in "a b c" are not counted.
        Assert.Equal(3, Mod_Fun.LenX("a b c"))
    End Sub

    <Fact>
    Public Sub IsUTF8_tells_utf8_from_ascii_and_gb2312()
        Assert.True(Mod_Fun.IsUTF8(Text.Encoding.UTF8.GetBytes("中文")))
        ' A byte-order mark alone counts as UTF-8.
        Assert.True(Mod_Fun.IsUTF8(New Byte() {&HEF, &HBB, &HBF}))
        Assert.False(Mod_Fun.IsUTF8(Text.Encoding.ASCII.GetBytes("ascii")))
        Assert.False(Mod_Fun.IsUTF8(Text.Encoding.GetEncoding("gb2312").GetBytes("中文")))
        ' A trailing C3 lead byte with no continuation byte fails the check.
        Assert.False(Mod_Fun.IsUTF8(New Byte() {&H61, &H62, &HC3}))
    End Sub

    <Fact>
    Public Sub Getallcodestr_reads_a_file_or_gives_empty()
        Dim file = IO.Path.GetTempFileName()
        IO.File.WriteAllText(file, "中文内容")
        Assert.Equal("中文内容", Mod_Fun.getallcodestr(file))
        ' A missing file gives empty text rather than an exception.
        Assert.Equal("", Mod_Fun.getallcodestr(file & ".missing"))
    End Sub
End Class
