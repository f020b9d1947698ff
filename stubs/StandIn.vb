' Part of the stand-ins under stubs/ for the suite's programs that are not in this repository:
' lays out a plain stand-in window.
Imports jp.pelrora.LabelPrintClient.Z01I01V01.Configuration

Friend Module StandIn

    ''' <summary>
    ''' Puts the caption, a text box for each label, and OK and Cancel buttons (closing with that
    ''' DialogResult) on the form; okClick runs before OK closes it. Answers the text boxes.</summary>
    Public Function Layout(form As Form, caption As String, okClick As EventHandler, ParamArray labels() As String) As TextBox()
        form.Text = caption & " (stand-in)"
        form.ClientSize = New Size(420, 90 + 30 * labels.Length)
        form.StartPosition = FormStartPosition.CenterScreen
        form.Controls.Add(New Label With {.Text = caption, .Location = New Point(10, 10), .AutoSize = True})
        Dim inputs(labels.Length - 1) As TextBox
        For i As Integer = 0 To labels.Length - 1
            form.Controls.Add(New Label With {.Text = labels(i), .Location = New Point(10, 43 + 30 * i), .AutoSize = True})
            inputs(i) = New TextBox With {.Name = "txt" & i, .Location = New Point(130, 40 + 30 * i), .Width = 280}
            form.Controls.Add(inputs(i))
        Next
        Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(230, form.ClientSize.Height - 40)}
        Dim cancel As New Button With {.Text = "キャンセル", .DialogResult = DialogResult.Cancel, .Location = New Point(320, form.ClientSize.Height - 40)}
        If okClick IsNot Nothing Then AddHandler ok.Click, okClick
        form.Controls.Add(ok)
        form.Controls.Add(cancel)
        form.AcceptButton = ok
        form.CancelButton = cancel
        Return inputs
    End Function

    ''' <summary>Shows on the form the yprins context that the wizard loaded into SystemContext.</summary>
    Public Sub ShowContext(form As Form)
        form.Controls.Add(New Label With {.Location = New Point(10, 30), .AutoSize = True,
                          .Text = "会員ID " & SystemContext.ComMemberID & " / PC ID " & SystemContext.ComPcID &
                                  " / ユーザー " & SystemContext.LoginUserID & " " & SystemContext.LoginUserNM})
    End Sub

End Module
