Public Class Frm_Main

    Private Sub Frm_Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Frm_Login.Show("智能文章采集系统", "1")
        loadlist()
    End Sub

    '任务列表
    Public Sub loadlist()
        On Error GoTo errr
        loadrows(ListView1, "select lanmu,bm,url,caijinum from lanmu", "任务名称", "网页编码", "分类页网址", "已采集")
errr:
    End Sub

    Public Sub loadlist2()
        loadlist()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Using task As New Frm_AddTask
            task.ShowDialog()
        End Using
    End Sub

    Private Sub Frm_Main_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        End
    End Sub
End Class
