''' <summary>
''' Turns the result grid into a quote: each row's price becomes pages times unit price, and a
''' totals row is appended. Each unit price is saved to the ini file under the row's name. A menu
''' item or double-clicking the form copies the window's image to the clipboard.
''' </summary>
Public Class FormResult
    Private Sub FormResult_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Captions the top-left corner cell above the row-header column.
        DGV1.TopLeftHeaderCell.Value = "序号"
    End Sub

    '生成报价单：价格 = 页数 × 单价，末行合计；单价记入配置文件
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Commits a cell still being edited so its typed value is read below.
        DGV1.EndEdit()
        For Each row As DataGridViewRow In DGV1.Rows
            If CStr(row.Cells(0).Value) = "合计" Then
                DGV1.Rows.Remove(row)
                ' Leaves the loop as soon as the row is removed, so iteration never continues over
                ' the changed collection.
                Exit For
            End If
        Next
        For Each row As DataGridViewRow In DGV1.Rows
            ' Every price is checked before any price cell or ini entry is written.
            If Not IsNumeric(row.Cells(3).Value) Then
                MsgBox(row.Cells(0).Value & " 的单价为空或不是数字！")
                Exit Sub
            End If
        Next
        Dim pages As Integer = 0, total As Double = 0
        For Each row As DataGridViewRow In DGV1.Rows
            ' For example, 12 pages at 0.5 gives a price of 6.
            Dim count = CInt(row.Cells(2).Value), price = count * CDbl(row.Cells(3).Value)
            row.Cells(4).Value = price
            pages += count
            total += price
            WriteStrINI("单价", CStr(row.Cells(0).Value), CStr(row.Cells(3).Value), inifile)
        Next
        ' Add returns the new row's index, which is used to blank its header.
        Dim sum = DGV1.Rows.Add("合计", "", pages, "", total)
        DGV1.Rows(sum).HeaderCell.Value = ""
    End Sub

    '截屏：把窗口画面放到剪贴板（图片交给剪贴板，不释放）
    Private Sub 截屏ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 截屏ToolStripMenuItem.Click, MyBase.DoubleClick
        Dim picture As New Bitmap(Width, Height)
        DrawToBitmap(picture, New Rectangle(0, 0, Width, Height))
        Clipboard.SetImage(picture)
    End Sub
End Class
