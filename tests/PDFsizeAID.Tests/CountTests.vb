Imports System.IO
Imports PDFsizeAID
Imports UglyToad.PdfPig.Writer

''' <summary>
''' MakePdf, Count and ResultRows are shared with FormResultTests and PrintTests.
''' </summary>
Public Class CountTests
    '生成 PDF：每页给出宽、高（毫米）
    Friend Shared Function MakePdf(ParamArray pagesMm As Double()()) As String
        Dim builder As New PdfDocumentBuilder()
        For Each page In pagesMm
            ' This is the inverse of the form's conversion: 210 mm becomes about 595.3 pt, which
            ' the form reads back as 210.
            builder.AddPage(page(0) * 72 / 25.4, page(1) * 72 / 25.4)
        Next
        ' A GUID name keeps every generated file distinct within the test output folder.
        Dim file = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Guid.NewGuid().ToString() & ".pdf")
        IO.File.WriteAllBytes(file, builder.Build())
        Return file
    End Function

    '打开主窗体，清空文件列表，加入 files 后按统计页数，返回弹出的消息
    Friend Shared Function Count(ParamArray files As String()) As List(Of String)
        ' The default form instance is shared by all tests, so the list is cleared to drop files
        ' left by earlier tests.
        Dim main = PDFsizeAID.My.MyProject.Forms.FormMainB
        main.Show()
        main.ListBox1.Items.Clear()
        main.ListBox1.Items.AddRange(files)
        Return MessagesOf(Sub() main.ButtonCount.PerformClick())
    End Function

    Friend Shared Function ResultRows() As String()
        ' Each row becomes "header:cell|cell|…", for example "3:A4|210×297|2|0.5|". Empty cells
        ' give empty text.
        Return PDFsizeAID.My.MyProject.Forms.FormResult.DGV1.Rows.Cast(Of DataGridViewRow)().
            Select(Function(r) CStr(r.HeaderCell.Value) & ":" & String.Join("|", r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) CStr(c.Value)))).ToArray()
    End Function

    <Fact>
    Public Sub AddFilesPutsTheChosenPdfsInTheList()
        Dim first = MakePdf({210, 297}), second = MakePdf({297, 420})
        Dim main = PDFsizeAID.My.MyProject.Forms.FormMainB
        main.Show()
        main.ListBox1.Items.Clear()
        Dim dialog = main.OpenFileDialog1
        Answering(Sub()
                      Dim open = CType(PrivateField(dialog, "openSaveButton"), Button)
                      ' The timer also ticks before the dialog is open, so it acts only once the
                      ' dialog's open button is visible.
                      If Not open.Visible Then Exit Sub
                      ' Quoted names separated by a space select both files at once.
                      CType(PrivateField(dialog, "fileNameComboBox"), ComboBox).Text = """" & first & """ """ & second & """"
                      open.PerformClick()
                  End Sub, Sub() main.ButtonAddFiles.PerformClick())
        Assert.Equal({first, second}, main.ListBox1.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub CountShowsOneRowPerSizeWithKeptUnitPrice()
        ' A4 portrait and landscape both count as A4 (2). 297×800 becomes A3加长 and 100×100 becomes
        ' 非标.
        Dim pdf = MakePdf({210, 297}, {297, 210}, {297, 420}, {297, 800}, {100, 100})
        PDFsizeAID.My.MyProject.Forms.FormMainB.Show()
        ' Deleting the INI leaves only the A4 price, so every other row shows an empty price.
        File.Delete(Module1.inifile)
        Module1.WriteStrINI("单价", "A4", "0.5", Module1.inifile)
        Assert.Empty(Count(pdf))
        Assert.Equal({"1:A3|297×420|1||", "2:A3加长|297×800|1||", "3:A4|210×297|2|0.5|", "4:非标|100×100|1||"}, ResultRows())
        Assert.Equal(5, Module1.sumpage)
        Assert.True(PDFsizeAID.My.MyProject.Forms.FormResult.Visible)
    End Sub

    <Fact>
    Public Sub SizesWithin3mmAreStandardAndLongerShortSideMatchesAreLengthened()
        ' Within 3 mm on both sides is standard, so 212.8×299.8 gives A4. A short side 3.2 mm off
        ' (213.2) gives 非标, and a long side 3.5 mm over A3 gives A3加长.
        Dim pdf = MakePdf({212.8, 299.8}, {213.2, 297}, {210, 280}, {420, 596.8}, {297, 423.5}, {841, 1500})
        PDFsizeAID.My.MyProject.Forms.FormMainB.Show()
        File.Delete(Module1.inifile)
        Assert.Empty(Count(pdf))
        Assert.Equal({"1:A0加长|841×1500|1||", "2:A2|420×597|1||", "3:A3加长|297×424|1||", "4:A4|213×300|1||", "5:非标|210×280|1||", "6:非标|213×297|1||"}, ResultRows())
    End Sub

    <Fact>
    Public Sub EmptyListOrUnreadableFileGiveAMessage()
        Dim before = ResultRows()
        Assert.Equal({"请先添加PDF文件！"}, Count())
        ' The grid is unchanged because an empty list returns before the rows are cleared.
        Assert.Equal(before, ResultRows())
        Dim broken = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Guid.NewGuid().ToString() & ".pdf")
        File.WriteAllText(broken, "no pdf")
        ' The broken file is skipped with a message that names it, and the good file is still
        ' counted.
        Dim messages = Count(broken, MakePdf({100, 100}))
        Assert.Equal({broken & " 不是可读的PDF文件，已跳过。"}, messages)
        Assert.Equal({"1:非标|100×100|1||"}, ResultRows())
    End Sub
End Class
