Imports System.Reflection

Public Class StartTests
    <Fact>
    Public Sub ApplicationOpensFormMainB()
        Dim app As New PDFsizeAID.My.MyApplication()
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
        ' OnCreateMainForm is not public, so it is invoked by reflection to check the startup form
        ' without running the application.
        GetType(PDFsizeAID.My.MyApplication).GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
        Dim mainForm = GetType(PDFsizeAID.My.MyApplication).GetProperty("MainForm", flags Or BindingFlags.Public).GetValue(app)
        Assert.Same(PDFsizeAID.My.MyProject.Forms.FormMainB, mainForm)
    End Sub

    <Fact>
    Public Sub MainWindowShowsAStable18CharacterMachineCodeEndingSize()
        Dim forms = PDFsizeAID.My.MyProject.Forms
        forms.FormMainB = Nothing   '重新创建主窗体，让 Load 再执行一次
        forms.FormMainB.Show()
        Dim code = forms.FormMainB.TextBox6.Text
        Assert.Equal(18, code.Length)
        Assert.EndsWith("Size", code)
        ' Generating again on the same machine must give the same code, so the code is not random.
        PDFsizeAID.Module1.GeneraterSN20200603()
        Assert.Equal(code, forms.FormMainB.TextBox6.Text)
    End Sub
End Class
