Imports System.IO
Imports PDFsizeAID

Public Class PrintTests
    ''' <summary>
    ''' The Acrobat stub writes one tab-separated line per print call to this file, beside the test
    ''' binaries.
    ''' </summary>
    Private Shared ReadOnly LogFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "AcrobatStub.log")

    '主窗体列表放入 files（选中 selected），按打印文件，返回打开的 FormPrint
    Private Shared Function OpenPrintForm(files As String(), ParamArray selected As Integer()) As FormPrint
        Dim main = PDFsizeAID.My.MyProject.Forms.FormMainB
        main.Show()
        main.ListBox1.Items.Clear()
        main.ListBox1.Items.AddRange(files)
        For Each index In selected
            main.ListBox1.SetSelected(index, True)
        Next
        main.ButtonPrint.PerformClick()
        ' The log is deleted after the form opens, so each check sees only its own print calls.
        File.Delete(LogFile)
        Return PDFsizeAID.My.MyProject.Forms.FormPrint
    End Function

    <Fact>
    Public Sub StartPrintingSendsTheChosenFilesWithTheFormsOptionsToAcrobat()
        Dim first = CountTests.MakePdf({210, 297}), second = CountTests.MakePdf({297, 420})
        Dim print = OpenPrintForm({first, second}, 1)
        Assert.True(print.Visible)
        ' The printer list is filled with the installed printers, and the default printer is
        ' preselected.
        Assert.Equal(Drawing.Printing.PrinterSettings.InstalledPrinters.Cast(Of String)(), print.ComboBoxPrint.Items.Cast(Of String)())
        Assert.Equal(New Drawing.Printing.PrinterSettings().PrinterName, print.ComboBoxPrint.Text)
        ' A typed name that is not an installed printer is passed through unchanged to the print
        ' call.
        print.ComboBoxPrint.Text = "前台打印机"
        print.NumericUpDown1.Value = 3
        print.CheckBox1.Checked = True
        print.CheckBox7.Checked = True
        print.CheckBox13.Checked = True
        ' Only the selected item, index 1, is printed, so the log names only the second file.
        print.RadioPrintSeleted.Checked = True
        Assert.Empty(MessagesOf(Sub() print.ButtonPrint.PerformClick()))
        ' The fields are file, printer, copies, duplex, reverse order and page handling. The three
        ' checked boxes produce DuplexFlipLongEdge, True and fit.
        Assert.Equal({second & vbTab & "前台打印机" & vbTab & "3" & vbTab & "DuplexFlipLongEdge" & vbTab & "True" & vbTab & "fit"}, File.ReadAllLines(LogFile))

        File.Delete(LogFile)
        print.NumericUpDown1.Value = 1
        print.CheckBox1.Checked = False
        print.CheckBox7.Checked = False
        print.CheckBox13.Checked = False
        print.RadioPrintAll.Checked = True
        Assert.Empty(MessagesOf(Sub() print.ButtonPrint.PerformClick()))
        ' With every box cleared, each item is printed in list order as its own call. Handling is
        ' "none", not the stub's default "shrink", so the form sets it itself.
        Assert.Equal({first & vbTab & "前台打印机" & vbTab & "1" & vbTab & "Simplex" & vbTab & "False" & vbTab & "none",
                      second & vbTab & "前台打印机" & vbTab & "1" & vbTab & "Simplex" & vbTab & "False" & vbTab & "none"}, File.ReadAllLines(LogFile))
    End Sub

    <Fact>
    Public Sub NoFileChosenOrNoAcrobatGivesAMessageAndPrintsNothing()
        Dim print = OpenPrintForm({CountTests.MakePdf({210, 297})})
        print.RadioPrintSeleted.Checked = True
        ' With nothing selected, printing only the selection gives this message.
        Assert.Equal({"没有要打印的文件！"}, MessagesOf(Sub() print.ButtonPrint.PerformClick()))
        '没有 Acrobat：CreateObject 在程序目录里找不到它
        Dim acrobat = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Acrobat.dll")
        ' With Acrobat.dll renamed, CreateObject cannot find the classes, and the form shows
        ' Label18's text instead. Restoring it in Finally keeps it available for other tests.
        File.Move(acrobat, acrobat & ".off")
        Try
            print.RadioPrintAll.Checked = True
            Assert.Equal({print.Label18.Text}, MessagesOf(Sub() print.ButtonPrint.PerformClick()))
        Finally
            File.Move(acrobat & ".off", acrobat)
        End Try
        ' Neither attempt printed, so no log was written.
        Assert.False(File.Exists(LogFile))
    End Sub

    <Fact>
    Public Sub PrinterPropertiesBringsThePickedPrinterBackAndCancelCloses()
        Dim print = OpenPrintForm({})
        Dim picked = Drawing.Printing.PrinterSettings.InstalledPrinters.Cast(Of String)().Last()
        ' Blanking the text first shows that the dialog's choice was copied back, even when picked
        ' is the default printer.
        print.ComboBoxPrint.Text = ""
        '在打印对话框里选 picked，按确定
        Answering(Sub()
                      For Each form In Application.OpenForms.OfType(Of Form)().Where(Function(f) f.GetType().Name = "DialogForm").ToList()
                          Dim dialog = PrivateField(form, "owner")
                          ' The printer is chosen through the private controls of Mono's print
                          ' dialog form.
                          CType(PrivateField(dialog, "printer_combo"), ComboBox).SelectedItem = picked
                          CType(PrivateField(dialog, "accept_button"), Button).PerformClick()
                      Next
                  End Sub, Sub() print.ButtonPrinterproperties.PerformClick())
        Assert.Equal(picked, print.ComboBoxPrint.Text)
        print.ButtonConcel.PerformClick()
        ' Cancel closes the modeless form, which disposes it.
        Assert.True(print.IsDisposed)
    End Sub
End Class
