Imports Skype_Call_Reminder

''' <summary>
''' The paths that end the whole process (End, Application.Exit) run here, in a process of their
''' own: "mono SkypeCallReminder.Tests.exe Scenario". Exit code 0 is the program's own end; a
''' scenario that returns gives 3.
''' </summary>
Public Module ChildProcess

    Public Function Main(ByVal args() As String) As Integer
        Dim boxes As New Answerer
        GetType(ChildProcess).GetMethod(args(0)).Invoke(Nothing, {boxes})
        Return 3
    End Function

    Private Function Shown() As Form2
        Dim main As Form2 = Global.Skype_Call_Reminder.My.MyProject.Forms.Form2
        main.Show()
        Return main
    End Function

    ''' <summary>Deletes the first reminder, then Call > Exit, Yes.</summary>
    Public Sub ExitYes(ByVal boxes As Answerer)
        Dim main As Form2 = Shown()
        main.msgsListBox.SelectedIndex = 0
        main.DleteSlctdMouseMenu.PerformClick()
        main.ExitToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>Deletes the first reminder, then closes the window, Yes.</summary>
    Public Sub CloseYes(ByVal boxes As Answerer)
        Dim main As Form2 = Shown()
        main.msgsListBox.SelectedIndex = 0
        main.DleteSlctdMouseMenu.PerformClick()
        main.Close()
    End Sub

    ''' <summary>Unregistered, the count reaches 900 (the message) and then 930.</summary>
    Public Sub UnregisteredAt930(ByVal boxes As Answerer)
        Dim main As Form2 = Shown()
        main.txtTime.Text = "899"
        WindowTest.WaitFor(Function() False, 2)
        Assert.Equal("Sorry. Skype Call Reminder has to close now.", boxes.Shown.Last().Split(vbCr)(0))
        main.txtTime.Text = "928"
        WindowTest.WaitFor(Function() False, 4)
    End Sub

    ''' <summary>Five wrong codes in Unlock.</summary>
    Public Sub FiveWrongCodes(ByVal boxes As Answerer)
        Dim unlock As New secure1
        unlock.Show()
        unlock.codeentrybox.Text = "wrong"
        For i As Integer = 1 To 5
            unlock.Button1.PerformClick()
        Next
        WindowTest.WaitFor(Function() False, 1)
        Assert.Empty(Application.OpenForms.OfType(Of secure1))
    End Sub
End Module
