Namespace My
    '启动时以 FormMainB 为主窗体
    Partial Friend Class MyApplication
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.PDFsizeAID.FormMainB
        End Sub
    End Class
End Namespace
