' Defines a collection task: a task name, its list of category-page URLs in the SQLite file
' task.db, and the rules for pulling links and article text from pages. URLs reach the liebiao
' table in three ways: a numbered page range filled into a URL template, a text file of URLs, or a
' single URL. Each way first checks with iscunzai that the name is new, inserts the task's lanmu
' row, then disables TextBox1 so later actions keep using that name. loadlist2 reloads ListView1
' from liebiao by that name, and the delete buttons act on its rows. Button11 and Button10 test
' link and content extraction against live pages, Button11 leaving xhi and fs set, and Button8
' then writes the whole configuration to lanmu by update or insert.
Imports System.Text
Imports System.Management
Imports System.Collections.Generic
Imports System.Data.SQLite
Imports System.Text.RegularExpressions
Public Class Frm_AddTask

    ''' <summary>
    ''' Load reads the GCL_STYLE value with GetClassLong and writes it back with CS_DROPSHADOW ORed
    ''' in, so the other class-style bits keep their values.
    ''' </summary>
    Public Declare Function SetClassLong Lib "user32" Alias "SetClassLongA" (ByVal hwnd As Integer, ByVal nIndex As Integer, ByVal dwNewLong As Integer) As Integer '声明函数 
    Public Declare Function GetClassLong Lib "user32" Alias "GetClassLongA" (ByVal hwnd As Integer, ByVal nIndex As Integer) As Integer
    ''' <summary>
    ''' Holds "1", "2" or "3" for the tab whose panel is showing. It is untyped and Nothing until a
    ''' tab is clicked, and Nothing compares equal to "", so before any click every hover changes
    ''' the images.
    ''' </summary>
    Dim dingwei
    ''' <summary>
    ''' Cursor position inside Panel1 at the last left press, in Panel1 client coordinates.
    ''' </summary>
    Private m_ptDragStart As Point
    Private Const GCL_STYLE As Integer = -26
    Private Const CS_DROPSHADOW As Integer = &H20000

    Private Sub Panel1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            m_ptDragStart.X = e.X
            m_ptDragStart.Y = e.Y
        End If

    End Sub


    ''' <summary>
    ''' The form moves by the cursor's offset from the press point, so the cursor keeps the same
    ''' spot on the panel. Example: pressed at (10,10), now at (15,12), so the form moves 5 right
    ''' and 2 down, and the cursor is back at (10,10) relative to the panel.
    ''' </summary>
    Private Sub Panel1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseMove
        Dim formPos As Point
        Dim deltaX As Integer
        Dim deltaY As Integer

        If e.Button = Windows.Forms.MouseButtons.Left Then
            formPos = Me.Location
            deltaX = e.X - m_ptDragStart.X
            deltaY = e.Y - m_ptDragStart.Y
            ' Moves of one pixel or less are ignored.
            If Math.Abs(deltaX) > 1 OrElse Math.Abs(deltaY) > 1 Then
                Me.Location = New Point(formPos.X + deltaX, formPos.Y + deltaY)
            End If
        End If
    End Sub
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub PictureBox1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseEnter
        PictureBox1.Image = My.Resources.zxx_1
    End Sub

    Private Sub PictureBox1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave
        PictureBox1.Image = My.Resources.zxx
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' Frm_Main is re-enabled before this form closes.
        Frm_Main.Enabled = True
        Me.Close()
    End Sub

    Private Sub PictureBox2_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.MouseEnter
        PictureBox2.Image = My.Resources.gbb_1
    End Sub

    Private Sub PictureBox2_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.MouseLeave
        PictureBox2.Image = My.Resources.gbb
    End Sub

    ''' <summary>
    ''' Marks tab 1 as selected, shows its pressed image and the plain images for the other two
    ''' tabs, and leaves only Panel3 visible. The handlers for PictureBox4 and PictureBox5 do the
    ''' same for tabs 2 and 3.
    ''' </summary>
    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        dingwei = "1"
        PictureBox3.Image = My.Resources.nbar_2
        PictureBox4.Image = My.Resources.nbar1
        PictureBox5.Image = My.Resources.nbar2
        Panel3.Visible = True
        Panel4.Visible = False
        Panel5.Visible = False
    End Sub


    ''' <summary>
    ''' The hover image is skipped for the selected tab, so its pressed image stays.
    ''' </summary>
    Private Sub PictureBox3_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.MouseEnter
        If dingwei <> "1" Then
            PictureBox3.Image = My.Resources.nbar_1
        End If
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        dingwei = "2"
        PictureBox4.Image = My.Resources.nbar1_2
        PictureBox3.Image = My.Resources.nbar
        PictureBox5.Image = My.Resources.nbar2
        Panel3.Visible = False
        Panel5.Visible = False
        Panel4.Visible = True
    End Sub

    Private Sub PictureBox4_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.MouseEnter
        If dingwei <> "2" Then
            PictureBox4.Image = My.Resources.nbar1_1
        End If

    End Sub

    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        dingwei = "3"
        PictureBox5.Image = My.Resources.nbar2_2
        PictureBox3.Image = My.Resources.nbar
        PictureBox4.Image = My.Resources.nbar1
        Panel3.Visible = False
        Panel4.Visible = False
        Panel5.Visible = True
    End Sub

    Private Sub PictureBox5_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.MouseEnter
        If dingwei <> "3" Then
            PictureBox5.Image = My.Resources.nbar2_1
        End If
    End Sub

    Private Sub PictureBox4_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.MouseLeave
        If dingwei <> "2" Then
            PictureBox4.Image = My.Resources.nbar1
        End If

    End Sub

    Private Sub PictureBox5_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.MouseLeave
        If dingwei <> "3" Then
            PictureBox5.Image = My.Resources.nbar2
        End If
    End Sub


    ''' <summary>
    ''' The plain image is restored only on tabs that are not selected; MouseLeave for tabs 2 and 3
    ''' keeps the same rule.
    ''' </summary>
    Private Sub PictureBox3_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.MouseLeave
        If dingwei <> "1" Then
            PictureBox3.Image = My.Resources.nbar
        End If
    End Sub

    ''' <summary>
    ''' loadlist runs first, so ListView1 shows its headers before any task rows exist.
    ''' </summary>
    Private Sub Frm_AddTask_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadlist()
        ' The window gets a shadow by adding CS_DROPSHADOW to its class style.
        SetClassLong(Me.Handle, GCL_STYLE, GetClassLong(Me.Handle, GCL_STYLE) Or CS_DROPSHADOW)
        ComboBox1.Items.Add("utf-8")
        ComboBox1.Items.Add("gb2312")
        ComboBox1.Items.Add("gbk")
        ComboBox1.Items.Add("big5")
        ComboBox1.Items.Add("euc-kr")
        ComboBox1.Items.Add("euc-jp")
        ComboBox1.Items.Add("shift-jis")
        ComboBox1.Items.Add("windows-1251")
        ComboBox1.Items.Add("windows-874")
        ComboBox1.Items.Add("iso-8859-1")
        ' Index 0 selects utf-8. ComboBox1.Text is later passed to Encoding.GetEncoding when pages
        ' are fetched and stored as bm in lanmu.
        ComboBox1.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Builds only the column headers. Clear removes columns as well as items, so repeated calls do
    ''' not duplicate columns.
    ''' </summary>
    Public Sub loadlist()
        On Error GoTo errr
        With ListView1 '设置ListView1的属性 
            .Clear()
            .View = View.Details '把ListView1设置为显示列表模式，共有Details、LargeIcon、List、SmallIcon等多种模式 
            .FullRowSelect = True '选择时为选中一行 
            .Columns.Add("编号", 60) '设置ListView1的表头，绝对大小 
            ' The ID column has width 0 and stays hidden. loadlist2 fills it with the first column
            ' of each liebiao row, and Button5 reads it as the row ID to delete.
            .Columns.Add("ID", 0)
            .Columns.Add("分类页网址", 350)
            .Columns.Add("所属分类", 150)
            .Columns.Add("加入时间", 100)
            .Columns.Add("状态", 100)
            .MultiSelect = False '只允许单选 
            .CheckBoxes = True '获取或设置一个值，该值指示每个ListView项旁的复选框
        End With
' Any error in the setup jumps here, and the method ends without a message.
errr:
    End Sub

    ''' <summary>
    ''' Replaces the selected part of url with the placeholder "[变化值]", or inserts the placeholder
    ''' at the caret when nothing is selected.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim v As String
        Dim before As String
        Dim after As String
        v = url.Text
        before = Mid(v, 1, url.SelectionStart)
        ' Example: the text is "abcdef" and "cd" is selected (start 2, length 2). Then before =
        ' Mid(v,1,2) = "ab" and after = Mid(v,5,4) = "ef", because Mid returns only the characters
        ' that exist. The result is "ab[变化值]ef".
        after = Mid(v, url.SelectionStart + url.SelectionLength + 1, Len(url.Text) - url.SelectionLength)
        v = before & "[变化值]" & after
        url.Text = v
    End Sub

    ''' <summary>
    ''' Previews the template by filling the placeholder with 1 to 5 and adding "...." to show that
    ''' the sequence goes on.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim v As String
        Dim r As Integer = 1
        v = ""
        For r = 1 To 5
            v = v & Replace(url.Text, "[变化值]", r) & vbNewLine
        Next
        v = v & "...."
        MsgBox(v)
    End Sub
    '批量生成到分类网址列表
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim DBConnection As System.Data.SQLite.SQLiteConnection
        Dim DBCommand As System.Data.SQLite.SQLiteCommand
        Dim dbTran As System.Data.Common.DbTransaction
        Dim count As Integer
        DBConnection = New System.Data.SQLite.SQLiteConnection("Data Source=" & Application.StartupPath & "\task.db")
        DBConnection.Open()
        DBCommand = New SQLiteCommand(DBConnection)
        ' The checks run in order: task name, then numeric start and end pages plus a template,
        ' then name uniqueness. Only the duplicate-name branch leaves early; the other messages
        ' fall through to the refresh calls at the end.
        If TextBox1.Text = "" Then
            MsgBox("请先填写任务名称", MsgBoxStyle.OkOnly, "提示")
        ElseIf Not IsNumeric(TextBox2.Text) Or Not IsNumeric(TextBox3.Text) Or url.Text = "" Then
            MsgBox("请填写开始和结束页数", MsgBoxStyle.OkOnly, "提示")
        ElseIf iscunzai(TextBox1.Text) = True Then
            MsgBox("已存在相同任务名，请更改当前名称", MsgBoxStyle.OkOnly, "提示")
            DBConnection.Close()
            Exit Sub
        Else

            ' Creates the task row with caijinum '0', the URL template and the page range. The
            ' link and content rule fields stay empty here and are written by Button8. Single
            ' quotes are doubled in every typed value.
            DBCommand.CommandText = "insert into lanmu(lanmu,caijinum,bm,url,ks,zj,js,gl,xhi,fs,start,endc,titlegl,contentgl,img,zfgl) values ('" & Replace(TextBox1.Text, "'", "''") & "','0','" & ComboBox1.Text & "','" & Replace(url.Text, "'", "''") & "','','','','','','','" & Replace(TextBox2.Text, "'", "''") & "','" & Replace(TextBox3.Text, "'", "''") & "','','','','');"
            DBCommand.ExecuteNonQuery()
            ' The lanmu insert above runs before BeginTransaction. The page-URL inserts that
            ' follow all run before Commit.
            dbTran = DBConnection.BeginTransaction()
            ' The page texts are converted to Integer. Example: start 2, end 4 and template
            ' "list_[变化值].html" give list_2.html, list_3.html and list_4.html, each with status
            ' '尚未提取'. If start is greater than end, only the lanmu row is written.
            For count = TextBox2.Text To TextBox3.Text
                DBCommand.CommandText = "insert into liebiao(lburl,lanmu,ndate,status) values ('" & Replace(Replace(url.Text, "[变化值]", count), "'", "''") & "','" & Replace(TextBox1.Text, "'", "''") & "','" & Now & "','尚未提取');"
                DBCommand.ExecuteNonQuery()
            Next
            dbTran.Commit()
            TextBox1.Enabled = False
            ' The task name is also kept in nid.
            nid = TextBox1.Text
        End If
        DBConnection.Close()
        loadlist2()
        ' Frm_Main.loadlist is called here after every outcome except a duplicate name.
        Frm_Main.loadlist()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim DBConnection As System.Data.SQLite.SQLiteConnection
        Dim DBCommand As System.Data.SQLite.SQLiteCommand
        Dim dbTran As System.Data.Common.DbTransaction
        Dim count As Integer
        Dim text() As String
        DBConnection = New System.Data.SQLite.SQLiteConnection("Data Source=" & Application.StartupPath & "\task.db")
        DBConnection.Open()
        DBCommand = New SQLiteCommand(DBConnection)
        ' Imports page URLs from a text file read with the system default encoding, one URL per
        ' line.
        If TextBox1.Text = "" Then
            MsgBox("请先填写任务名称", MsgBoxStyle.OkOnly, "提示")
        Else
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "URL网址|*.TXT"
            ' Cancelling the dialog closes the connection and writes nothing.
            If Not OpenFileDialog1.ShowDialog(Me) = DialogResult.OK Then
                DBConnection.Close()
                Exit Sub
            End If
            ' Lines end in CRLF or LF; empty lines, such as a trailing newline, add no URL row.
            text = My.Computer.FileSystem.ReadAllText(OpenFileDialog1.FileName, System.Text.Encoding.Default).Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            ' Uniqueness is checked only after a file is chosen. The lanmu row then takes url,
            ' TextBox2 and TextBox3 as they stand, with no numeric check.
            If iscunzai(TextBox1.Text) = True Then
                MsgBox("已存在相同任务名，请更改当前名称", MsgBoxStyle.OkOnly, "提示")
                DBConnection.Close()
                Exit Sub
            Else

                DBCommand.CommandText = "insert into lanmu(lanmu,caijinum,bm,url,ks,zj,js,gl,xhi,fs,start,endc,titlegl,contentgl,img,zfgl) values ('" & Replace(TextBox1.Text, "'", "''") & "','0','" & ComboBox1.Text & "','" & Replace(url.Text, "'", "''") & "','','','','','','','" & Replace(TextBox2.Text, "'", "''") & "','" & Replace(TextBox3.Text, "'", "''") & "','','','','');"
                DBCommand.ExecuteNonQuery()
                dbTran = DBConnection.BeginTransaction()
                ' A file with no non-empty lines leaves text empty, so UBound is -1 and only the
                ' lanmu row is added.
                For count = 0 To UBound(text)
                    DBCommand.CommandText = "insert into liebiao(lburl,lanmu,ndate,status) values ('" & Replace(text(count), "'", "''") & "','" & Replace(TextBox1.Text, "'", "''") & "','" & Now & "','尚未提取');"
                    DBCommand.ExecuteNonQuery()
                Next
                dbTran.Commit()
                TextBox1.Enabled = False
            End If
        End If
        DBConnection.Close()
        loadlist2()
    End Sub

    ''' <summary>
    ''' Returns True when any lanmu row has exactly the given name. It opens its own connection, so
    ''' callers that already have one open hold two connections during the check.
    ''' </summary>
    Function iscunzai(ByVal str) As Boolean
        Dim DBConnection As System.Data.SQLite.SQLiteConnection
        Dim DBCommand As System.Data.SQLite.SQLiteCommand
        Dim DBReader As System.Data.SQLite.SQLiteDataReader
        DBConnection = New System.Data.SQLite.SQLiteConnection("Data Source=" & Application.StartupPath & "\task.db")
        DBConnection.Open()
        DBCommand = New SQLiteCommand(DBConnection)
        DBCommand.CommandText = "select * from lanmu where lanmu='" & Replace(str, "'", "''") & "'"
        DBReader = DBCommand.ExecuteReader
        If DBReader.HasRows Then
            iscunzai = True

        Else
            iscunzai = False
        End If
        DBReader.Close()
        DBConnection.Close()
    End Function


    '单个页面添加到分类网址列表
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim DBConnection As System.Data.SQLite.SQLiteConnection
        Dim DBCommand As System.Data.SQLite.SQLiteCommand


        DBConnection = New System.Data.SQLite.SQLiteConnection("Data Source=" & Application.StartupPath & "\task.db")
        DBConnection.Open()
        DBCommand = New SQLiteCommand(DBConnection)
        ' Adds one page URL from TextBox4 under a new task. Both the name and the URL must be
        ' filled in.
        If TextBox1.Text = "" Or TextBox4.Text = "" Then
            MsgBox("请先填写任务名称或网址", MsgBoxStyle.OkOnly, "提示")
        ElseIf iscunzai(TextBox1.Text) = True Then
            MsgBox("已存在相同任务名，请更改当前名称", MsgBoxStyle.OkOnly, "提示")
            DBConnection.Close()
            Exit Sub
        Else
            DBCommand.CommandText = "insert into lanmu(lanmu,caijinum,bm,url,ks,zj,js,gl,xhi,fs,start,endc,titlegl,contentgl,img,zfgl) values ('" & Replace(TextBox1.Text, "'", "''") & "','0','" & ComboBox1.Text & "','" & Replace(url.Text, "'", "''") & "','','','','','','','" & Replace(TextBox2.Text, "'", "''") & "','" & Replace(TextBox3.Text, "'", "''") & "','','','','');"
            DBCommand.ExecuteNonQuery()
            ' A single insert, with no transaction.
            DBCommand.CommandText = "insert into liebiao(lburl,lanmu,ndate,status) values ('" & Replace(TextBox4.Text, "'", "''") & "','" & Replace(TextBox1.Text, "'", "''") & "','" & Now & "','尚未提取');"
            DBCommand.ExecuteNonQuery()
            TextBox1.Enabled = False
        End If

        DBConnection.Close()
        loadlist2()
    End Sub

    ''' <summary>
    ''' Rebuilds the same columns as loadlist, then lists the liebiao rows whose lanmu equals
    ''' TextBox1.Text. The three add buttons, Button5, Button6 and Button7 all call this to refresh
    ''' the view.
    ''' </summary>
    Sub loadlist2()
        On Error GoTo errr
        With ListView1 '设置ListView1的属性 
            .Clear()
            .View = View.Details '把ListView1设置为显示列表模式，共有Details、LargeIcon、List、SmallIcon等多种模式 
            .FullRowSelect = True '选择时为选中一行 
            .Columns.Add("编号", 60) '设置ListView1的表头，绝对大小 
            .Columns.Add("ID", 0)
            .Columns.Add("分类页网址", 350)
            .Columns.Add("所属分类", 150)
            .Columns.Add("加入时间", 100)
            .Columns.Add("状态", 100)
            .MultiSelect = False '只允许单选 
            .CheckBoxes = True '获取或设置一个值，该值指示每个ListView项旁的复选框
        End With

        Dim DBConnection As System.Data.SQLite.SQLiteConnection
        Dim DBCommand As System.Data.SQLite.SQLiteCommand
        Dim DBReader As System.Data.SQLite.SQLiteDataReader
        Dim item As ListViewItem
        Dim count As Long


        DBConnection = New System.Data.SQLite.SQLiteConnection("Data Source=" & Application.StartupPath & "\task.db")
        DBConnection.Open()
        DBCommand = New SQLiteCommand(DBConnection)

        DBCommand.CommandText = "select * from liebiao where lanmu='" & Replace(TextBox1.Text, "'", "''") & "'"
        DBReader = DBCommand.ExecuteReader
        count = 0
        Do While DBReader.Read
            ' The visible 编号 column holds a running index from 0, not a value from the database.
            item = ListView1.Items.Add(count)
            ' The first five columns of select * fill the sub-items in order, so reader column 0
            ' lands in the hidden ID column that Button5 reads.
            item.SubItems.AddRange(New String() {
            DBReader.Item(0),
            DBReader.Item(1),
            DBReader.Item(2),
            DBReader.Item(3),
            DBReader.Item(4)
            })
            count = count + 1
        Loop
        DBReader.Close()
        DBConnection.Close()
' Any error during the read, such as a value that will not convert to String, ends the method
' here, keeping the rows added so far.
errr:
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        loadlist2()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    ''' <summary>
    ''' Sets every list item's check box to match CheckBox1.
    ''' </summary>
    Private Sub CheckBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.Click
        Dim count As Integer
        If CheckBox1.Checked = True Then
            For count = 0 To ListView1.Items.Count - 1
                ListView1.Items(count).Checked = True
            Next
        Else
            For count = 0 To ListView1.Items.Count - 1
                ListView1.Items(count).Checked = False
            Next
        End If

    End Sub

    ''' <summary>
    ''' Deletes the checked rows by the ID from their hidden column, all within one transaction,
    ''' then reloads the list.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        On Error GoTo errr
        Dim DBConnection As System.Data.SQLite.SQLiteConnection
        Dim DBCommand As System.Data.SQLite.SQLiteCommand
        Dim dbTran As System.Data.Common.DbTransaction
        Dim tt As Integer
        DBConnection = New System.Data.SQLite.SQLiteConnection("Data Source=" & Application.StartupPath & "\task.db")
        DBConnection.Open()
        dbTran = DBConnection.BeginTransaction()
        For tt = 0 To ListView1.Items.Count - 1
            If ListView1.Items(tt).Checked = True Then
                DBCommand = New SQLiteCommand(DBConnection)
                ' The ID is matched as quoted text taken from the list item.
                DBCommand.CommandText = "delete from liebiao where ID='" & ListView1.Items(tt).SubItems.Item(1).Text & "'"
                DBCommand.ExecuteNonQuery()
            End If
            ' DoEvents lets the window repaint while the loop runs.
            Application.DoEvents()
        Next
        dbTran.Commit()
        DBConnection.Close()
        loadlist2()
        Exit Sub
' Any failure, from opening the database through the deletes, reaches this point before Commit and
' shows a message.
errr:
        MsgBox("删除出错", MsgBoxStyle.OkOnly, "提示")
    End Sub

    ''' <summary>
    ''' Removes every liebiao row of the current task name. This is the only query here that passes
    ''' the name as a parameter.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim DBConnection As System.Data.SQLite.SQLiteConnection
        Dim DBCommand As System.Data.SQLite.SQLiteCommand
        DBConnection = New System.Data.SQLite.SQLiteConnection("Data Source=" & Application.StartupPath & "\task.db")
        DBConnection.Open()

        DBCommand = New SQLiteCommand(DBConnection)
        DBCommand.CommandText = "delete from liebiao where lanmu=@lanmu"
        DBCommand.Parameters.AddWithValue("@lanmu", TextBox1.Text)
        DBCommand.ExecuteNonQuery()
        DBConnection.Close()
        DBConnection = Nothing
        loadlist2()
    End Sub

    ''' <summary>
    ''' Test-collects links from the page at urlcs.Text into ceshi. The page is cut by js, ks and zj
    ''' into one block, anchor URLs are pulled out of that block, and gl and baohan filter them.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        On Error GoTo errr
        Dim linklist As String
        Dim mthtml
        Dim links
        Dim fenge
        Dim fengetemp
        Dim count As Integer
        Dim countt As Integer
        Dim shifenge
        Dim link
        Dim excluded As String
        Dim included As String
        Dim block As String
        linklist = ""
        excluded = ""
        ceshi.Text = ""
        block = ""

        '获取分类页的html代码
        mthtml = gethtml(urlcs.Text, System.Text.Encoding.GetEncoding(ComboBox1.Text))
        ' The page is split on the trimmed js text, and each piece is tested in order until one
        ' qualifies.
        fenge = Split(mthtml, Trim(js.Text))
        '查找包含起始字符和中间字符的区块
        For count = 0 To UBound(fenge)
            ' A piece qualifies in one of two ways. In the first, it contains ks and its text
            ' after the last ks contains zj, and that tail becomes the block. In the second, it
            ' lacks ks but contains zj, and the whole piece becomes the block. Example: the page
            ' "A<ul>x<a href=1>y</a></ul>B" with js "</ul>", ks "<ul>" and zj "<a" yields the
            ' block "x<a href=1>y</a>" from piece 0.
            If InStr(fenge(count), Trim(ks.Text)) Then
                shifenge = Split(fenge(count), Trim(ks.Text))
                If InStr(shifenge(UBound(shifenge)), Trim(zj.Text)) Then
                    block = shifenge(UBound(shifenge))
                    ' xhi keeps the index of the chosen piece and fs keeps which rule matched, "1"
                    ' or "2". Button8 saves both.
                    xhi = count
                    fs = "1"
                    Exit For
                End If
            ElseIf InStr(fenge(count), Trim(zj.Text)) Then
                block = fenge(count)
                xhi = count
                fs = "2"
                Exit For
            End If
        Next
        '将截取的块 获取所有的连接并且放到数组
        linklist = RegExpTest("(?is)<a[^>]*?href=(['""]?)(?<url>[^'""\s>]+)\1[^>]*>(?<text>(?:(?!</?a\b).)*)</a>", block, "url")
        links = Split(linklist, vbNewLine)
        '输出正确的连接
        For countt = 0 To UBound(links) - 1
            link = links(countt)
            '是否包含过滤网址
            If gl.Text <> "" Then
                If InStr(gl.Text, vbNewLine) Then
                    fengetemp = Split(gl.Text, vbNewLine)
                    For count = 0 To UBound(fengetemp)
                        If InStr(link, fengetemp(count)) Then
                            excluded = "yes"
                            ' An excluded link jumps past the baohan test, leaving included empty.
                            GoTo tiaoguo
                        End If
                    Next
                Else
                    If InStr(link, gl.Text) Then
                        excluded = "yes"
                        GoTo tiaoguo
                    End If
                End If
            End If
            ' With baohan filled, a link is kept only if it contains one of its lines. When baohan
            ' is empty, every link counts as included.
            If baohan.Text <> "" Then
                If InStr(baohan.Text, vbNewLine) Then
                    fengetemp = Split(baohan.Text, vbNewLine)
                    For count = 0 To UBound(fengetemp)
                        If InStr(link, fengetemp(count)) Then
                            included = "yes"
                            Exit For
                        End If
                    Next
                Else
                    If InStr(link, baohan.Text) Then
                        included = "yes"
                    End If
                End If
            Else
                included = "yes"
            End If
tiaoguo:
            ' A link is written only if it matched no gl entry, matched a baohan entry (or baohan
            ' is empty), and does not already appear in the output; excluded and included are
            ' cleared after every link.
            If excluded <> "yes" And included = "yes" And InStr(ceshi.Text, link) = 0 Then
                ' The output line is what getnewurl returns for the page address and the raw link.
                ceshi.Text = ceshi.Text & getnewurl(urlcs.Text, link) & vbNewLine
            End If
            excluded = ""
            included = ""
        Next

        Exit Sub
errr:
        MsgBox("采集出错", MsgBoxStyle.Information, "提示")
    End Sub

    ''' <summary>
    ''' Fetches TextBox6's page and shows the title and body that the current rules would extract,
    ''' without saving anything.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim 内容
        Dim html
        Dim 标题
        Dim fenge() As String
        Dim count As Integer
        Dim shifenge() As String
        Dim shicount As Integer
        If TextBox6.Text = "" Then
            MsgBox("请先填写测试网址", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If
        ' The whole page is lowercased first, so the title, the body and the matches against the
        ' filter lines all work on lowercase text.
        html = LCase(gethtml(TextBox6.Text, System.Text.Encoding.GetEncoding(ComboBox1.Text)))
        If html <> "" Then
            ' Extract gets 1 as its second argument when CheckBox2 is checked and 0 otherwise.
            ' Button8 stores that choice as img yes or no.
            If CheckBox2.Checked = False Then
                内容 = Extract(html, 0, 3, True)

            Else
                内容 = Extract(html, 1, 3, True)
            End If
            If CheckBox3.Checked = True Then
                内容 = System.Text.RegularExpressions.Regex.Replace(内容, "[1][358]\d{9}", "")
                内容 = System.Text.RegularExpressions.Regex.Replace(内容, "\w+([-+.]\w+)*@\w+([-.]\w+)*\.\w+([-.]\w+)*", "")
                内容 = System.Text.RegularExpressions.Regex.Replace(内容, "http://|([\w-]+\.)+[\w-]+(/[\w- ./?%&=]*)?", "")
            End If
            '正文过滤
            If TextBox8.Text <> "" Then
                ' Each line of TextBox8 is deleted from the body wherever it occurs.
                fenge = Split(TextBox8.Text, vbNewLine)
                For count = 0 To UBound(fenge)
                    内容 = Replace(内容, fenge(count), "")
                Next
            End If
            标题 = RegExpTest("<title>(?<bt>[^""]*)</title>", html, "bt")
            If TextBox7.Text <> "" Then
                shifenge = Split(TextBox7.Text, vbNewLine)
                For shicount = 0 To UBound(shifenge)
                    标题 = Replace(标题, shifenge(shicount), "")
                Next
            End If
            内容 = System.Text.RegularExpressions.Regex.Replace(内容.ToString, "<(?!img|p|/p|br|br /).*?>", String.Empty, System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            ' The tag pass just above removes every tag whose text after "<" does not start with
            ' img, p, /p or br. Tags such as <pre> are kept because they start with p. Example:
            ' "<div><p>hi</p><span>x</span>" becomes "<p>hi</p>x".
            TextBox5.Text = "标题：" & 标题 & vbNewLine
            TextBox5.Text = TextBox5.Text & "正文：" & 内容 & vbNewLine
        End If
    End Sub

    ''' <summary>
    ''' Saves every rule field of the form to lanmu, updating the task's row if the name exists and
    ''' inserting a new one otherwise, then closes the form.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim DBConnection As System.Data.SQLite.SQLiteConnection
        Dim DBCommand As System.Data.SQLite.SQLiteCommand
        DBConnection = New System.Data.SQLite.SQLiteConnection("Data Source=" & Application.StartupPath & "\task.db")
        DBConnection.Open()
        DBCommand = New SQLiteCommand(DBConnection)
        Dim tu
        Dim zf
        ' The check boxes are stored as the text "yes" or "no".
        If CheckBox2.Checked = True Then
            tu = "yes"
        Else
            tu = "no"
        End If
        If CheckBox3.Checked = True Then
            zf = "yes"
        Else
            zf = "no"
        End If


        If TextBox1.Text <> "" Then


            If iscunzai(TextBox1.Text) Then
                ' xhi and fs hold whatever the last Button11 run set; they are written even if
                ' Button11 was never run.
                DBCommand.CommandText = "update lanmu set bm='" & ComboBox1.Text & "',url='" & Replace(url.Text, "'", "''") & "',start='" & Replace(TextBox2.Text, "'", "''") & "',endc='" & Replace(TextBox3.Text, "'", "''") & "', ks='" & Replace(ks.Text, "'", "''") & "',zj='" & Replace(zj.Text, "'", "''") & "',js='" & Replace(js.Text, "'", "''") & "',gl='" & Replace(gl.Text, "'", "''") & "',xhi='" & xhi & "',fs='" & fs & "' ,titlegl='" & Replace(TextBox7.Text, "'", "''") & "' ,contentgl='" & Replace(TextBox8.Text, "'", "''") & "' ,img='" & tu & "' ,zfgl='" & zf & "',baohan='" & Replace(baohan.Text, "'", "''") & "' where lanmu='" & Replace(TextBox1.Text, "'", "''") & "'"
                DBCommand.ExecuteNonQuery()
                MsgBox("保存成功", MsgBoxStyle.OkOnly, "提示")
                Frm_Main.loadlist2()
                Me.Close()
            Else
                ' The insert fills the same columns as the update, plus lanmu and caijinum '0'.
                DBCommand.CommandText = "insert into lanmu(lanmu,caijinum,bm,url,ks,zj,js,gl,xhi,fs,start,endc,titlegl,contentgl,img,zfgl,baohan) values ('" & Replace(TextBox1.Text, "'", "''") & "','0','" & ComboBox1.Text & "','" & Replace(url.Text, "'", "''") & "','" & Replace(ks.Text, "'", "''") & "','" & Replace(zj.Text, "'", "''") & "','" & Replace(js.Text, "'", "''") & "','" & Replace(gl.Text, "'", "''") & "','" & xhi & "','" & fs & "','" & Replace(TextBox2.Text, "'", "''") & "','" & Replace(TextBox3.Text, "'", "''") & "','" & Replace(TextBox7.Text, "'", "''") & "','" & Replace(TextBox8.Text, "'", "''") & "','" & tu & "','" & zf & "','" & Replace(baohan.Text, "'", "''") & "');"
                DBCommand.ExecuteNonQuery()
                MsgBox("新增成功", MsgBoxStyle.OkOnly, "提示")
                Frm_Main.loadlist2()
                ' xhi and fs are cleared after an insert but not after an update.
                xhi = ""
                fs = ""
                Frm_Main.loadlist2()
                Me.Close()
            End If


        Else
            ' Only an empty task name is rejected here. The other fields are saved as they are.
            MsgBox("请先配置完整再提交", MsgBoxStyle.OkOnly, "提示")
        End If
        DBConnection.Close()

    End Sub

    ''' <summary>
    ''' Opens Frm_ManageSite without disabling or closing this form.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Frm_ManageSite.Show()
    End Sub
End Class
