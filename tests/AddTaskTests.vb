Public Class AddTaskTests

    ''' <summary>Empties task.db and opens the task window as 新增任务 does.</summary>
    Private Function OpenTask() As Frm_AddTask
        Db("delete from lanmu; delete from liebiao")
        Dim f As New Frm_AddTask()
        f.Show()
        Return f
    End Function

    Private Function Pages(ByVal f As Frm_AddTask) As String()
        Return f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text).ToArray()
    End Function

    Private Function AddPage(ByVal name As String, ByVal address As String) As Frm_AddTask
        Dim f = OpenTask()
        f.TextBox1.Text = name
        f.TextBox4.Text = address
        Raise(f.Button1, "OnClick")
        Return f
    End Function

    Private Function Generate(ByVal first As String, ByVal last As String) As Frm_AddTask
        Dim f = OpenTask()
        f.TextBox1.Text = "新闻"
        f.url.Text = "http://site/list_[变化值].html"
        f.TextBox2.Text = first
        f.TextBox3.Text = last
        Raise(f.Button4, "OnClick")
        Return f
    End Function

    <Fact>
    Public Sub Button4_generates_the_pages_and_lists_the_task_in_the_main_window()
        OnUI(Sub()
                 Dim f = Generate("2", "4")
                 Assert.Equal({"http://site/list_2.html", "http://site/list_3.html", "http://site/list_4.html"}, Pages(f))
                 Assert.Equal("尚未提取", f.ListView1.Items(0).SubItems(5).Text)
                 Assert.False(f.TextBox1.Enabled)
                 Dim main = 智能文章采集系统.My.Forms.Frm_Main.ListView1
                 Assert.Equal({"0", "新闻", "utf-8", "http://site/list_[变化值].html", "0"}, main.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))
             End Sub)
    End Sub

    <Fact>
    Public Sub Each_check_shows_its_message()
        OnUI(Sub()
                 Dim f = OpenTask()
                 Raise(f.Button4, "OnClick")
                 f.TextBox1.Text = "新闻"
                 Raise(f.Button4, "OnClick")
                 f.url.Text = "http://site/[变化值].html"
                 f.TextBox2.Text = "一"
                 f.TextBox3.Text = "3"
                 Raise(f.Button4, "OnClick")
                 Assert.Equal(0L, Db("select count(*) from lanmu"))
                 Raise(f.Button1, "OnClick")
                 AddPage("新闻", "http://site/1.html")
                 Dim again As New Frm_AddTask()
                 again.Show()
                 again.TextBox1.Text = "新闻"
                 again.TextBox4.Text = "http://site/2.html"
                 again.url.Text = "http://site/[变化值].html"
                 again.TextBox2.Text = "1"
                 again.TextBox3.Text = "2"
                 Raise(again.Button4, "OnClick")
                 Raise(again.Button1, "OnClick")
                 again.TextBox1.Text = ""
                 Raise(again.Button8, "OnClick")
                 Assert.Equal(1L, Db("select count(*) from lanmu"))
                 Assert.Equal(1L, Db("select count(*) from liebiao"))
             End Sub)
        Assert.Equal({"请先填写任务名称", "请填写开始和结束页数", "请填写开始和结束页数", "请先填写任务名称或网址", "已存在相同任务名，请更改当前名称", "已存在相同任务名，请更改当前名称", "请先配置完整再提交"}, Messages)
    End Sub

    <Fact>
    Public Sub LinkLabel1_inserts_the_changing_value_at_the_cursor()
        OnUI(Sub()
                 Dim f = OpenTask()
                 f.url.Text = "http://site/list_.html"
                 f.url.SelectionStart = 17
                 Raise(f.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Nothing))
                 Assert.Equal("http://site/list_[变化值].html", f.url.Text)
                 f.url.Text = "http://site/list_1.html"
                 f.url.Select(17, 1)
                 Raise(f.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Nothing))
                 Assert.Equal("http://site/list_[变化值].html", f.url.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub Button3_previews_the_first_five_pages()
        OnUI(Sub()
                 Dim f = OpenTask()
                 f.url.Text = "http://site/[变化值].html"
                 Raise(f.Button3, "OnClick")
             End Sub)
        Assert.Equal(String.Join(vbNewLine, Enumerable.Range(1, 5).Select(Function(n) "http://site/" & n & ".html")) & vbNewLine & "....", Messages.Single())
    End Sub

    <Fact>
    Public Sub Button2_imports_the_pages_of_a_text_file()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "pages.txt")
        IO.File.WriteAllText(file, "http://site/a.html" & vbCrLf & "http://site/b.html")
        Dim f As Frm_AddTask = Nothing
        OnUI(Sub()
                 f = OpenTask()
                 f.TextBox1.Text = "导入"
                 Raise(f.Button2, "OnClick")
             End Sub,
             Sub()
                 Dim field = Function(name As String) GetType(FileDialog).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f.OpenFileDialog1)
                 CType(field("fileNameComboBox"), ComboBox).Text = file
                 CType(field("openSaveButton"), Button).PerformClick()
             End Sub)
        Assert.Equal({"http://site/a.html", "http://site/b.html"}, Pages(f))
        Assert.Equal("导入", Db("select lanmu from lanmu"))
    End Sub

    <Fact>
    Public Sub Button1_adds_one_page()
        OnUI(Sub()
                 Dim f = AddPage("单页", "http://site/one.html")
                 Assert.Equal({"http://site/one.html"}, Pages(f))
                 Assert.Equal("单页", Db("select lanmu from liebiao"))
             End Sub)
    End Sub

    <Fact>
    Public Sub Button7_refreshes_the_pages_of_this_task_only()
        OnUI(Sub()
                 Dim f = AddPage("单页", "http://site/one.html")
                 Db("insert into liebiao(lburl,lanmu,ndate,status) values ('http://site/two.html','单页','','尚未提取'), ('http://other/x.html','其他','','尚未提取')")
                 Raise(f.Button7, "OnClick")
                 Assert.Equal({"http://site/one.html", "http://site/two.html"}, Pages(f))
             End Sub)
    End Sub

    <Fact>
    Public Sub CheckBox1_checks_all_then_none()
        OnUI(Sub()
                 Dim f = AddPage("单页", "http://site/one.html")
                 Db("insert into liebiao(lburl,lanmu,ndate,status) values ('http://site/two.html','单页','','尚未提取')")
                 Raise(f.Button7, "OnClick")
                 Raise(f.CheckBox1, "OnClick")
                 Assert.True(f.ListView1.Items.Cast(Of ListViewItem).All(Function(i) i.Checked))
                 Raise(f.CheckBox1, "OnClick")
                 Assert.True(f.ListView1.Items.Cast(Of ListViewItem).All(Function(i) Not i.Checked))
             End Sub)
    End Sub

    <Fact>
    Public Sub Button5_deletes_the_checked_pages()
        OnUI(Sub()
                 Dim f = Generate("1", "3")
                 f.ListView1.Items(1).Checked = True
                 Raise(f.Button5, "OnClick")
                 Assert.Equal({"http://site/list_1.html", "http://site/list_3.html"}, Pages(f))
                 Assert.Equal(2L, Db("select count(*) from liebiao"))
             End Sub)
    End Sub

    <Fact>
    Public Sub Button6_deletes_every_page_of_this_task()
        OnUI(Sub()
                 Dim f = AddPage("单页", "http://site/one.html")
                 Db("insert into liebiao(lburl,lanmu,ndate,status) values ('http://other/x.html','其他','','尚未提取')")
                 Raise(f.Button6, "OnClick")
                 Assert.Empty(Pages(f))
                 Assert.Equal("其他", Db("select group_concat(lanmu) from liebiao"))
             End Sub)
    End Sub

    Private Const CategoryPage As String = "<html><body><div class=""nav""><a href=""/about.html"">关于</a></div>" & vbCrLf &
        "<ul class=""list""><li><a href=""/news/1.html"">一</a></li><li><a href='2.html'>二</a></li>" & vbCrLf &
        "<li><a href=""http://ad.example/x.html"">广告</a></li><li><a href=""/news/1.html"">一</a></li><li><a href=""/blog/9.html"">九</a></li></ul>" & vbCrLf &
        "<div class=""foot""><a href=""/contact.html"">联系</a></div></body></html>"

    <Fact>
    Public Sub Button11_extracts_the_links_of_the_block_once_each()
        Dim page = Serve("cat/index.html", Text.Encoding.UTF8.GetBytes(CategoryPage))
        OnUI(Sub()
                 Dim f = OpenTask()
                 f.urlcs.Text = page
                 f.ks.Text = "<ul class=""list"">"
                 f.zj.Text = "<li>"
                 f.js.Text = "</ul>"
                 f.gl.Text = "ad.example"
                 Raise(f.Button11, "OnClick")
                 Assert.Equal({PageRoot & "news/1.html", PageRoot & "cat/2.html", PageRoot & "blog/9.html", ""}, Split(f.ceshi.Text, vbNewLine))
             End Sub)
    End Sub

    <Fact>
    Public Sub Button11_keeps_links_that_match_baohan_and_no_gl_line()
        Dim page = Serve("cat/index.html", Text.Encoding.UTF8.GetBytes(CategoryPage))
        OnUI(Sub()
                 Dim f = OpenTask()
                 f.urlcs.Text = page
                 f.js.Text = "</ul>"
                 f.zj.Text = "<li>"
                 f.gl.Text = "ad.example" & vbNewLine & "/blog/"
                 f.baohan.Text = "/news/" & vbNewLine & ".html"
                 Raise(f.Button11, "OnClick")
                 Assert.Equal({PageRoot & "about.html", PageRoot & "news/1.html", PageRoot & "cat/2.html", ""}, Split(f.ceshi.Text, vbNewLine))
                 f.baohan.Text = "/news/"
                 Raise(f.Button11, "OnClick")
                 Assert.Equal({PageRoot & "news/1.html", ""}, Split(f.ceshi.Text, vbNewLine))
             End Sub)
    End Sub

    <Fact>
    Public Sub Button11_reports_a_page_that_cannot_be_cut()
        OnUI(Sub()
                 Dim f = OpenTask()
                 f.urlcs.Text = PageRoot & "missing.html"
                 f.ComboBox1.SelectedIndex = -1
                 Raise(f.Button11, "OnClick")
             End Sub)
        Assert.Equal({"采集出错"}, Messages)
    End Sub

    Private Function ArticlePage(ByVal title As String) As String
        Dim body = Enumerable.Range(1, 6).Select(Function(n) "<p>第" & n & "段正文内容，文章采集系统从这里取出正文，广告词不要，联系13812345678。</p>")
        Return "<html><head><title>" & title & "_站点名</title><script>var x = 1;</script></head><body>" & vbCrLf &
            "<div class=""nav""><a href=""/"">首页</a></div>" & vbCrLf & vbCrLf & vbCrLf & vbCrLf &
            String.Join(vbCrLf, body) & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "<div>版权所有</div>" & vbCrLf & "</body></html>"
    End Function

    <Fact>
    Public Sub Button10_extracts_the_title_and_body_with_its_filters()
        Dim page = Serve("news/1.html", Text.Encoding.UTF8.GetBytes(ArticlePage("测试标题")))
        OnUI(Sub()
                 Dim f = OpenTask()
                 f.TextBox6.Text = page
                 f.TextBox7.Text = "_站点名"
                 f.TextBox8.Text = "广告词不要，"
                 Raise(f.Button10, "OnClick")
                 Dim lines = Split(f.TextBox5.Text, vbNewLine)
                 Assert.Equal("标题：测试标题", lines(0))
                 Assert.StartsWith("正文：<p>第1段正文内容，文章采集系统从这里取出正文，联系。<p>第2段", lines(2))
                 Assert.Contains("第6段", lines(2))
                 Assert.DoesNotContain("首页", f.TextBox5.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub Button10_asks_for_the_address_first()
        OnUI(Sub() Raise(OpenTask().Button10, "OnClick"))
        Assert.Equal({"请先填写测试网址"}, Messages)
    End Sub

    <Fact>
    Public Sub ComboBox1_chooses_the_page_encoding()
        Dim page = Serve("gb.html", Text.Encoding.GetEncoding("gb2312").GetBytes(ArticlePage("中文标题")))
        OnUI(Sub()
                 Dim f = OpenTask()
                 f.TextBox6.Text = page
                 f.ComboBox1.SelectedItem = "gb2312"
                 Raise(f.Button10, "OnClick")
                 Assert.StartsWith("标题：中文标题_站点名", f.TextBox5.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub PictureBoxes_switch_the_tabs()
        OnUI(Sub()
                 Dim f = OpenTask()
                 Dim shown = Function() {f.Panel3.Visible, f.Panel4.Visible, f.Panel5.Visible}
                 Raise(f.PictureBox4, "OnClick")
                 Assert.Equal({False, True, False}, shown())
                 Raise(f.PictureBox5, "OnClick")
                 Assert.Equal({False, False, True}, shown())
                 Raise(f.PictureBox3, "OnClick")
                 Assert.Equal({True, False, False}, shown())
             End Sub)
    End Sub

    <Fact>
    Public Sub Button8_saves_the_settings_of_a_task_with_pages()
        OnUI(Sub()
                 Dim f = AddPage("单页", "http://site/one.html")
                 f.ComboBox1.SelectedItem = "gbk"
                 f.ks.Text = "<ul>"
                 f.gl.Text = "it's"
                 f.baohan.Text = "/news/"
                 f.CheckBox3.Checked = False
                 Raise(f.Button8, "OnClick")
                 Assert.False(f.Visible)
                 Assert.Equal("gbk|<ul>|it's|/news/|yes|no", Db("select bm||'|'||ks||'|'||gl||'|'||baohan||'|'||img||'|'||zfgl from lanmu where lanmu='单页'"))
                 Assert.Equal("gbk", 智能文章采集系统.My.Forms.Frm_Main.ListView1.Items(0).SubItems(2).Text)
             End Sub)
        Assert.Equal({"保存成功"}, Messages)
    End Sub

    <Fact>
    Public Sub Button8_adds_a_task_without_pages()
        OnUI(Sub()
                 Dim f = OpenTask()
                 f.TextBox1.Text = "空任务"
                 f.url.Text = "http://site/[变化值].html"
                 f.TextBox8.Text = "广告"
                 f.CheckBox2.Checked = False
                 Raise(f.Button8, "OnClick")
                 Assert.Equal("http://site/[变化值].html|广告|no", Db("select url||'|'||contentgl||'|'||img from lanmu where lanmu='空任务'"))
                 Assert.Equal("空任务", 智能文章采集系统.My.Forms.Frm_Main.ListView1.Items(0).SubItems(1).Text)
             End Sub)
        Assert.Equal({"新增成功"}, Messages)
    End Sub

    <Fact>
    Public Sub Title_bar_drags_and_closes()
        OnUI(Sub()
                 Dim f = OpenTask()
                 Dim start = f.Location
                 Raise(f.Panel1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 100, 10, 0))
                 Raise(f.Panel1, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 105, 12, 0))
                 Raise(f.Panel1, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 101, 11, 0))
                 Assert.Equal(New Point(start.X + 5, start.Y + 2), f.Location)
                 智能文章采集系统.My.Forms.Frm_Main.Enabled = False
                 Raise(f.PictureBox2, "OnClick")
                 Assert.True(智能文章采集系统.My.Forms.Frm_Main.Enabled)
                 Assert.True(f.IsDisposed)
             End Sub)
    End Sub

    <Fact>
    Public Sub Button9_opens_the_page_library()
        OnUI(Sub()
                 Dim f = AddPage("单页", "http://site/one.html")
                 Raise(f.Button9, "OnClick")
                 Dim library = 智能文章采集系统.My.Forms.Frm_ManageSite
                 Assert.True(library.Visible)
                 Assert.Equal({"0", "http://site/one.html", "单页"}, library.ListView1.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Take(3).Select(Function(s) s.Text))
                 library.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub Main_window_opens_behind_the_login_and_adds_tasks_in_a_dialog()
        Dim main = 智能文章采集系统.My.Forms.Frm_Main
        OnUI(Sub()
                 AddPage("单页", "http://site/one.html").Close()
                 main.Show()
             End Sub,
             Sub()
                 Assert.IsType(Of Frm_Login)(Application.OpenForms.Cast(Of Form).Single(Function(w) w.Modal))
                 智能文章采集系统.My.Forms.Frm_Login.Close()
             End Sub)
        Assert.Equal("单页", main.ListView1.Items(0).SubItems(1).Text)
        Dim dialog As Form = Nothing
        OnUI(Sub() Raise(main.Button1, "OnClick"),
             Sub()
                 dialog = Application.OpenForms.Cast(Of Form).Single(Function(w) w.Modal)
                 dialog.Close()
             End Sub)
        Assert.IsType(Of Frm_AddTask)(dialog)
        Assert.True(dialog.IsDisposed)
        OnUI(Sub() main.Hide())
    End Sub
End Class
