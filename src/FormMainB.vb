''' <summary>
''' Counts the pages of the listed PDF files by paper size, shows the totals in FormResult, and
''' opens FormPrint for printing. Load has to run first, because it points inifile at Setting.ini
''' beside the program, and the count reads unit prices from that file. Counting opens each file
''' with PdfPig and turns each page's size into millimetres, ignoring orientation. SizeName names
''' the size against the A0–A4 tables, and the page is tallied under a name-plus-size key; the
''' sorted tallies then become the grid rows. The module-level sumpage is overwritten by each opened
''' file, so it ends with the page count of the last readable file.
''' </summary>
Public Class FormMainB
    '标准规格：名称、短边、长边（毫米）
    Private ReadOnly sizeNames() As String = {"A0", "A1", "A2", "A3", "A4"}
    ''' <summary>
    ''' The three arrays share one index. Each size's long side equals the next larger size's short
    ''' side: A4's 297 is A3's short side.
    ''' </summary>
    Private ReadOnly shortSides() As Double = {841, 594, 420, 297, 210}
    Private ReadOnly longSides() As Double = {1189, 841, 594, 420, 297}

    Private Sub FormMainB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '配置文件放在程序所在目录
        inifile = IO.Path.Combine(Application.StartupPath, "Setting.ini")
        '显示机器码
        GeneraterSN20200603()
    End Sub

    Private Sub ButtonAddFiles_Click(sender As Object, e As EventArgs) Handles ButtonAddFiles.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' The names are appended with no duplicate check, so a file added twice is counted
            ' twice.
            ListBox1.Items.AddRange(OpenFileDialog1.FileNames)
        End If
    End Sub

    Private Sub ButtonCount_Click(sender As Object, e As EventArgs) Handles ButtonCount.Click
        If ListBox1.Items.Count = 0 Then
            MsgBox("请先添加PDF文件！")
            Exit Sub
        End If
        '键为 规格 & vbTab & 尺寸，值为页数
        Dim counts As New SortedDictionary(Of String, Integer)(StringComparer.Ordinal)
        For Each file As String In ListBox1.Items
            Try
                Using pdf = UglyToad.PdfPig.PdfDocument.Open(file)
                    sumpage = pdf.NumberOfPages
                    For Each page In pdf.GetPages()
                        '点转毫米，横竖页一样按短边、长边算
                        Dim a = page.Width * 25.4 / 72, b = page.Height * 25.4 / 72
                        Dim shortSide = Math.Min(a, b), longSide = Math.Max(a, b)
                        ' Sizes are rounded into the key, so pages with the same name but
                        ' different rounded sizes get separate rows. For example, 212.8×299.8
                        ' becomes A4 with 213×300.
                        Dim key = SizeName(shortSide, longSide) & vbTab & Math.Round(shortSide) & "×" & Math.Round(longSide)
                        counts(key) = If(counts.ContainsKey(key), counts(key), 0) + 1
                    Next
                End Using
            Catch ex As Exception
                ' Pages already tallied from a file that fails part way through stay counted.
                MsgBox(file & " 不是可读的PDF文件，已跳过。")
            End Try
        Next
        ' An empty list exits before this line, so the previous grid is kept. Any other click
        ' replaces all the rows.
        FormResult.DGV1.Rows.Clear()
        For Each item In counts
            Dim parts = item.Key.Split(vbTab)
            ' The columns are name, size, page count, the price stored under [单价] for that name
            ' (empty if none), and an empty amount column.
            Dim row = FormResult.DGV1.Rows.Add(parts(0), parts(1), item.Value, GetStrFromINI("单价", parts(0), "", inifile), "")
            FormResult.DGV1.Rows(row).HeaderCell.Value = CStr(row + 1)
        Next
        FormResult.Show()
    End Sub

    Private Sub ButtonPrint_Click(sender As Object, e As EventArgs) Handles ButtonPrint.Click
        FormPrint.Show()
    End Sub

    '两边都在 3 mm 内为标准规格；短边相同而长边更长为加长；其余为非标
    Private Function SizeName(shortSide As Double, longSide As Double) As String
        For i = 0 To sizeNames.Length - 1
            If Math.Abs(shortSide - shortSides(i)) <= 3 Then
                If Math.Abs(longSide - longSides(i)) <= 3 Then Return sizeNames(i)
                ' A shorter long side falls through to the next size. No other short side lies
                ' within 3 mm, so the page ends as 非标: 210×280 becomes 非标.
                If longSide > longSides(i) Then Return sizeNames(i) & "加长"
            End If
        Next
        Return "非标"
    End Function
End Class
