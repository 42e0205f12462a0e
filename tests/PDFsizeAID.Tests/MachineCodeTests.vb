Public Class MachineCodeTests
    <Fact>
    Public Sub MachineCodeIs18CharactersEndingSizeAndStable()
        PDFsizeAID.Module1.GeneraterSN20200603()
        Dim first = PDFsizeAID.My.MyProject.Forms.FormMainB.TextBox6.Text
        PDFsizeAID.Module1.GeneraterSN20200603()
        Assert.Equal(18, first.Length)
        Assert.EndsWith("Size", first)
        Assert.Equal(first, PDFsizeAID.My.MyProject.Forms.FormMainB.TextBox6.Text)
    End Sub
End Class
