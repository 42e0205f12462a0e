''' <summary>
''' Controls and defaults live in the designer partial; copy count ranges 1–10000.
''' </summary>
Public Class FormPrint

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click, Label2.Click

    End Sub

    Private Sub ButtonPrint_Click(sender As Object, e As EventArgs) Handles ButtonPrint.Click

    End Sub
End Class
