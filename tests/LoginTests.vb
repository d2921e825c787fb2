Public Class LoginTests
    Private ReadOnly ini As String = IO.Path.Combine(Application.StartupPath, "ini.dat")

    ''' <summary>Shows a new login dialog as Frm_Main does, by default without the 30 s check, and acts on it while it is up.</summary>
    Private Sub ShowLogin(ByVal whileShown As Action(Of Frm_Login), Optional ByVal check As Boolean = False)
        Dim login As Frm_Login = Nothing
        OnUI(Sub()
                 login = New Frm_Login()
                 login.Show("智能文章采集系统", "1", check)
             End Sub,
             Sub()
                 whileShown(login)
                 login.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub Dialog_shows_the_wechat_panel_and_switches_to_the_account_panel_and_back()
        IO.File.Delete(ini)
        ShowLogin(Sub(login)
                      Assert.Equal("智能文章采集系统-登录", login.Lab_Caption.Text)
                      Assert.Matches("^[1-8]{8}$", login.StrRandom)
                      Assert.True(login.Pnl_WeChat.Visible)
                      Raise(login.Pic_ChangeWc, "OnClick")
                      Assert.True(login.Pnl_Account.Visible)
                      Assert.False(login.Pnl_WeChat.Visible)
                      Raise(login.Pic_ChangeAc, "OnClick")
                      Assert.True(login.Pnl_WeChat.Visible)
                      Assert.False(login.Pnl_Account.Visible)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Login_is_refused_by_the_vendor_and_needs_both_fields()
        Dim shown As New List(Of String)
        ShowLogin(Sub(login)
                      login.Txt_Username.Text = "alice"
                      login.Txt_Password.Text = ""
                      Raise(login.Pic_Login, "OnClick")
                      shown.Add(login.Lab_Message.Text)
                      login.Txt_Password.Text = "secret"
                      Raise(login.Pic_Login, "OnClick")
                      shown.Add(login.Lab_Message.Text)
                  End Sub)
        Assert.Equal({"请填写完整再提交", "您的授权数不足，请先联系客服开通授权!"}, shown)
        Assert.Contains("GET http://www.vendor.example/softlogin.php?UserName=alice&Password=secret&step=1&", VendorLog.ToString())
    End Sub

    <Fact>
    Public Sub Remembered_password_fills_the_next_dialog()
        ShowLogin(Sub(login)
                      login.Txt_Username.Text = "alice"
                      login.Txt_Password.Text = "secret"
                      login.Chk_RememberPassword.Checked = True
                      Raise(login.Pic_Login, "OnClick")
                  End Sub)
        Assert.Equal("alice|secret|True", IO.File.ReadAllText(ini))
        ShowLogin(Sub(login)
                      Assert.Equal("alice", login.Txt_Username.Text)
                      Assert.Equal("secret", login.Txt_Password.Text)
                      Assert.True(login.Pnl_Account.Visible)
                  End Sub)
        IO.File.Delete(ini)
    End Sub

    <Fact>
    Public Sub Command_line_login_is_refused_and_ends_the_program()
        Dim start As New ProcessStartInfo("mono", """" & IO.Path.Combine(Application.StartupPath, "part.exe") & """ ""bob||pw""") With {.UseShellExecute = False}
        start.EnvironmentVariables("http_proxy") = "http://127.0.0.1:" & VendorPort
        start.EnvironmentVariables("MONO_IOMAP") = "all"
        Using program = Process.Start(start)
            Assert.True(program.WaitForExit(60000))
        End Using
        Assert.Contains("GET http://www.vendor.example/softlogin.php?UserName=bob&Password=pw&step=1&", VendorLog.ToString())
    End Sub

    <Fact>
    Public Sub Dialog_drags_and_hands_its_links_to_Process_Start()
        Dim moved As Point
        Dim failures As New List(Of Exception)
        ShowLogin(Sub(login)
                      Dim start = login.Location
                      Raise(login, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
                      Raise(login, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 17, 13, 0))
                      moved = login.Location - New Size(start)
                      For Each link In {login.Lab_Link_RegisteWc, login.Lab_ForgetPassword}
                          failures.Add(Record.Exception(Sub() Raise(link, "OnClick")).InnerException)
                      Next
                  End Sub)
        Assert.Equal(New Point(7, 3), moved)
        ' An address reached Process.Start, which finds no browser on this machine; without one it would refuse the call.
        Assert.All(failures, Sub(ex) Assert.IsType(Of ComponentModel.Win32Exception)(ex))
    End Sub

    <Fact>
    Public Sub CheckThread_asks_the_vendor_every_30_seconds_once_a_name_is_set()
        ShowLogin(Sub(login) UserInfo.UserName = "carol", check:=True)
        Dim asked = "GET http://www.softvendor.example/softlogin.php?Version=%E6%99%BA%E8%83%BD%E6%96%87%E7%AB%A0%E9%87%87%E9%9B%86%E7%B3%BB%E7%BB%9F&UserName=carol&"
        For wait = 1 To 35
            If VendorLog.ToString().Contains(asked) Then Exit For
            Threading.Thread.Sleep(1000)
        Next
        Assert.Contains(asked, VendorLog.ToString())
    End Sub
End Class
