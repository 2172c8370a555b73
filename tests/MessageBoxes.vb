Imports System.Reflection

' フォームのテストは一つずつ順に走らせる（メッセージボックスを取り違えないため）
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module MessageBoxes

    ' action の間に開いたメッセージボックス（MessageBox.Show / MsgBox）を閉じ、その本文を返す
    Function CloseBoxOf(ByVal action As Action) As String
        Dim text As String = Nothing
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick,
            Sub()
                Dim box As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                If box Is Nothing Then Return
                timer.Stop()
                ' Mono の MessageBoxForm は本文を msgbox_text に持つ
                text = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                box.Close()
            End Sub
        timer.Start()
        action()
        timer.Dispose()
        ' If no box ever opened, text is still Nothing.
        Return text
    End Function

End Module
