Public Class EdtNtry

    ''' <summary>
    ''' Puts the new text in place of the entry at ndxBox, in the main window's list that abBox
    ''' names: "A" the name list, "B" the handle list.
    ''' </summary>
    Private Sub svButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles svButton.Click
        Dim ndx As Integer = CInt(ndxBox.Text)
        If Form2.abBox.Text = "A" Then
            Form2.cntcListBox.Items(ndx) = thenewntryTextBox.Text
        End If
        If Form2.abBox.Text = "B" Then
            Form2.cntctnmbrListBox.Items(ndx) = thenewntryTextBox.Text
        End If
        Me.Close()
    End Sub
End Class
