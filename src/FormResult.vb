Public Class FormResult
    Private Sub FormResult_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Captions the top-left corner cell above the row-header column.
        DGV1.TopLeftHeaderCell.Value = "序号"
    End Sub
End Class
