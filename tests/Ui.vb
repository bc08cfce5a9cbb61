' Drives a form's controls as a person would: fills text boxes, clicks a button and lets the form handle it.
Module Ui
    ' Fill holds pairs of a TextBox and its new text; returns the text of Result after the click.
    Function Press(ByVal Button As Button, ByVal Result As Label, ByVal ParamArray Fill() As Object) As String
        For i As Integer = 0 To Fill.Length - 1 Step 2
            CType(Fill(i), TextBox).Text = CStr(Fill(i + 1))
        Next
        Button.PerformClick()
        Return Result.Text
    End Function

    ' Lets the forms' timers tick a few times.
    Sub Settle()
        For i As Integer = 1 To 5
            Threading.Thread.Sleep(100)
            Application.DoEvents()
        Next
    End Sub
End Module
