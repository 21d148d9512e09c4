Public Class aliasInfo

    ''' <summary>
    ''' Adds the Skype name or "+" number to the main window's handle list and the full name to its
    ''' name list, at one index, as Import does.
    ''' </summary>
    Private Sub adButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles adButton.Click
        If hndlTextBox.Text = "" Or fllnmeTextBox.Text = "" Then
            MsgBox("Enter a Skype name or number and a full name first!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Nothing)
            Exit Sub
        End If
        Form2.cntctnmbrListBox.Items.Add(hndlTextBox.Text)
        Form2.cntcListBox.Items.Add(fllnmeTextBox.Text)
        Me.Close()
    End Sub
End Class
