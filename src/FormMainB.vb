Public Class FormMainB
    Private Sub FormMainB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '显示机器码
        GeneraterSN20200603()
    End Sub
End Class
