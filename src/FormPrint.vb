''' <summary>
''' Controls and defaults live in the designer partial; copy count ranges 1–10000.
''' </summary>
Public Class FormPrint

    '列出已安装的打印机，选中默认打印机
    Private Sub FormPrint_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each printer As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            ComboBoxPrint.Items.Add(printer)
        Next
        ' A fresh PrinterSettings starts on the system default printer, so its name preselects
        ' that entry.
        ComboBoxPrint.Text = New System.Drawing.Printing.PrinterSettings().PrinterName
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click, Label2.Click

    End Sub

    '经 Acrobat DC 打印主窗体列表中的全部或所选文件
    Private Sub ButtonPrint_Click(sender As Object, e As EventArgs) Handles ButtonPrint.Click
        ' Printing covers the main form's selected items, or every item when the print-all option
        ' is checked.
        Dim files As IList = FormMainB.ListBox1.SelectedItems
        If RadioPrintAll.Checked Then files = FormMainB.ListBox1.Items
        ' With nothing to print, this stops before any automation object is created.
        If files.Count = 0 Then
            MsgBox("没有要打印的文件！")
            Exit Sub
        End If
        Dim avDoc As Object
        Try
            ' CreateObject throws if the COM class is not registered; Label18's text is then shown
            ' and nothing prints.
            avDoc = CreateObject("AcroExch.AVDoc")
        Catch ex As Exception
            MsgBox(Label18.Text)
            Exit Sub
        End Try
        For Each file As String In files
            ' Files that fail to open are skipped without notice, and one document object is
            ' reused for every file.
            If avDoc.Open(file, "") Then
                '用文档的 JavaScript 打印参数，打印机、份数、双面、逆序、缩放都能带上
                Dim jso = avDoc.GetPDDoc().GetJSObject()
                Dim pp = jso.getPrintParams()
                pp.printerName = ComboBoxPrint.Text
                pp.NumCopies = CInt(NumericUpDown1.Value)
                pp.DuplexType = If(CheckBox1.Checked, pp.constants.duplexTypes.DuplexFlipLongEdge, pp.constants.duplexTypes.Simplex)
                pp.reversePages = CheckBox7.Checked
                pp.pageHandling = If(CheckBox13.Checked, pp.constants.handling.fit, pp.constants.handling.none)
                ' Silent interaction prints without showing a dialog, so only the settings set
                ' here apply.
                pp.interactive = pp.constants.interactionLevel.silent
                jso.print(pp)
                ' Closing with True discards changes so that the next file can open in the same
                ' object.
                avDoc.Close(True)
            End If
        Next
    End Sub

    '打印机属性：所选打印机的打印对话框，选定的打印机带回列表
    Private Sub ButtonPrinterproperties_Click(sender As Object, e As EventArgs) Handles ButtonPrinterproperties.Click
        Using dialog As New PrintDialog()
            dialog.PrinterSettings.PrinterName = ComboBoxPrint.Text
            ' Only an OK result copies the chosen printer back, and cancelling keeps the current
            ' name.
            If dialog.ShowDialog() = DialogResult.OK Then ComboBoxPrint.Text = dialog.PrinterSettings.PrinterName
        End Using
    End Sub

    Private Sub ButtonConcel_Click(sender As Object, e As EventArgs) Handles ButtonConcel.Click
        Close()
    End Sub
End Class
