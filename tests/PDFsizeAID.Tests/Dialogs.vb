Imports System.Reflection

'测试辅助：对话框弹出时代替用户作答，并记下 MsgBox 的文字
Friend Module Dialogs
    '执行 action；其间每 50 ms 调用一次 answer（模态对话框的消息循环里也会调用）
    Sub Answering(answer As Action, action As Action)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub() answer()
        timer.Start()
        Try
            action()
        Finally
            ' Disposing in Finally stops the ticks even when action throws, so later tests are not
            ' answered by a leftover callback.
            timer.Dispose()
        End Try
    End Sub

    '执行 action，关掉其间弹出的 MsgBox，返回它们的文字
    Function MessagesOf(action As Action) As List(Of String)
        Dim texts As New List(Of String)
        Answering(Sub()
                      ' ToList takes a snapshot before closing, because Close changes OpenForms
                      ' while it is being enumerated.
                      For Each box In Application.OpenForms.OfType(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                          texts.Add(CStr(PrivateField(box, "msgbox_text")))
                          box.Close()
                      Next
                  End Sub, action)
        Return texts
    End Function

    Function PrivateField(target As Object, name As String) As Object
        Dim type = target.GetType()
        ' The walk goes up the base types because GetField does not return a base class's private
        ' fields. An unknown name runs past Object and ends in a NullReferenceException.
        While type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance) Is Nothing
            type = type.BaseType
        End While
        Return type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target)
    End Function
End Module
