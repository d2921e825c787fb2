Public Class Frm_ManageSite

    Private Sub Frm_ManageSite_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo errr
        loadrows(ListView1, "select lburl,lanmu,ndate,status from liebiao", "分类页网址", "所属分类", "加入时间", "状态")
errr:
    End Sub
End Class
