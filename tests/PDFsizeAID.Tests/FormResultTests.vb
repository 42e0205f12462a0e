Imports System.Reflection
Imports PDFsizeAID

Public Class FormResultTests
    '统计一个 A4×2、A3×1 的文件，填入单价后按生成报价单，返回弹出的消息
    Private Shared Function Quote(a3Price As String, a4Price As String) As List(Of String)
        ' The pages are A4, A3, A4. Rows sort A3 first (row 0), then A4 with two pages (row 1).
        CountTests.Count(CountTests.MakePdf({210, 297}, {297, 420}, {297, 210}))
        Dim result = PDFsizeAID.My.MyProject.Forms.FormResult
        result.DGV1.Rows(0).Cells(3).Value = a3Price
        result.DGV1.Rows(1).Cells(3).Value = a4Price
        Return MessagesOf(Sub() result.Button3.PerformClick())
    End Function

    <Fact>
    Public Sub QuotationPricesEachRowAddsOneTotalAndKeepsUnitPrices()
        Assert.Empty(Quote("2", "0.5"))
        ' A second click still leaves exactly one 合计 row. The amounts are 1×2=2 and 2×0.5=1, for 3
        ' pages and 3 in total.
        Assert.Empty(MessagesOf(Sub() PDFsizeAID.My.MyProject.Forms.FormResult.Button3.PerformClick()))
        Assert.Equal({"1:A3|297×420|1|2|2", "2:A4|210×297|2|0.5|1", ":合计||3||3"}, CountTests.ResultRows())
        ' The entered prices are written back to [单价], keyed by size name.
        Assert.Equal("2", Module1.GetStrFromINI("单价", "A3", "", Module1.inifile))
        Assert.Equal("0.5", Module1.GetStrFromINI("单价", "A4", "", Module1.inifile))
    End Sub

    <Fact>
    Public Sub EmptyOrNonNumericUnitPriceNamesTheRowAndComputesNothing()
        Assert.Equal({"A4 的单价为空或不是数字！"}, Quote("2", "abc"))
        Assert.Equal({"A3 的单价为空或不是数字！"}, Quote("", "1"))
        ' After a rejected price no amount is filled in. This grid is the one from the second
        ' Quote.
        Assert.Equal({"1:A3|297×420|1||", "2:A4|210×297|2|1|"}, CountTests.ResultRows())
    End Sub

    <Fact>
    Public Sub ScreenshotPutsThePictureOfTheWindowOnTheClipboard()
        CountTests.Count(CountTests.MakePdf({210, 297}))
        Dim result = PDFsizeAID.My.MyProject.Forms.FormResult
        Clipboard.Clear()
        result.截屏ToolStripMenuItem.PerformClick()
        Assert.True(Clipboard.ContainsImage())
        'Mono 的 X11 剪贴板只把文字交回（GetImage 为 Nothing）：图片从它的剪贴板记录里取
        Dim record = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUIX11").GetField("Clipboard", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Assert.Equal(result.Size, CType(PrivateField(record, "image_source"), Image).Size)
    End Sub
End Class
