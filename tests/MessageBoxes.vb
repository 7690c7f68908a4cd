Imports System.Reflection

''' <summary>
''' Answers the modal message boxes that the forms' MsgBox calls open, from a timer on the test's thread.
''' </summary>
Module MessageBoxes
    ''' <summary>Runs action, closes each message box it opens with answer, and returns their texts in order.</summary>
    Function Answering(answer As DialogResult, action As Action) As List(Of String)
        Dim texts As New List(Of String)
        Dim timer As New Timer With {.Interval = 20}
        AddHandler timer.Tick,
            Sub()
                For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f.GetType().Name = "MessageBoxForm" AndAlso f.DialogResult = DialogResult.None).ToArray()
                    texts.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                    box.DialogResult = answer
                Next
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return texts
    End Function
End Module
