Public Class msgForm

    Private Sub msgForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Color.AntiqueWhite
    End Sub

    Private Sub finshdTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles finshdTimer.Tick
        Dim processgroup As Process()
        Dim proc As Process
        processgroup = Process.GetProcesses()
        For Each proc In processgroup
            Select Case proc.ProcessName
                Case "Skype"
                    proc.Kill()
                    Exit Sub
            End Select
        Next
        finshdTimer.Stop()
        finshdTimer.Enabled = False
        Application.Restart()
    End Sub
End Class
