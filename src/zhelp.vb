''' <summary>
''' Help window; its only handler closes it from the menu.
''' </summary>
Public Class zhelp

    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        Me.Close()
    End Sub
End Class
