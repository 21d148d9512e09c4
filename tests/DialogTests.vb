Imports System.IO
Imports Microsoft.Win32
Imports Skype_Call_Reminder

''' <summary>
''' Tests for the main window's menus and the small windows they open. Paths that end the process
''' run in a separate process through RunChild, and their effects are checked afterwards through
''' files and the commands log.
''' </summary>
Public Class DialogTests
    Inherits WindowTest

    ''' <summary>
    ''' The same prompt is shown for Exit and for closing the window; its lines are joined with CR
    ''' LF.
    ''' </summary>
    Private Const ExitPrompt As String = "Are you sure you want to exit?" & vbCrLf & "Scheduled calls can't be made if" & vbCrLf & "Skype Call Reminder isn't running."

    <Fact>
    Public Sub ExitAnsweredNoKeepsTheProgramRunning()
        Dim main As Form2 = MainWindow()
        ' When every box is answered No, neither Exit nor Close ends anything: the prompt appears
        ' once for each and the window stays visible.
        Boxes.Reply = Function(text) DialogResult.No
        main.ExitToolStripMenuItem.PerformClick()
        main.Close()
        Assert.Equal({ExitPrompt, ExitPrompt}, Boxes.Shown)
        Assert.True(main.Visible)
    End Sub

    <Fact>
    Public Sub ExitAnsweredYesSavesTheRemindersAndEnds()
        File.WriteAllLines(Folder & "Contact Calls.txt", {"1/5/2026 1:02:03 AM Call Phone Daily one Voice B0", "1/5/2026 1:02:04 AM Call Phone Daily two Voice B0"})
        ' The child deletes the first of the two reminders and then exits. Exit code 0 means the
        ' program ended itself, since a scenario that returns gives 3, and only the remaining
        ' reminder is written back.
        Assert.Equal(0, RunChild("ExitYes"))
        Assert.Equal({"1/5/2026 1:02:04 AM Call Phone Daily two Voice B0"}, File.ReadAllLines(Folder & "Contact Calls.txt"))
        ' With the last reminder deleted, neither Exit nor closing the window leaves it in the file.
        For Each scenario As String In {"ExitYes", "CloseYes"}
            ' When the deleted reminder was the only one, the file is gone afterwards, whether the
            ' program ends through Exit or by closing the window.
            File.WriteAllLines(Folder & "Contact Calls.txt", {"1/5/2026 1:02:04 AM Call Phone Daily two Voice B0"})
            Assert.Equal(0, RunChild(scenario))
            Assert.False(File.Exists(Folder & "Contact Calls.txt"), scenario)
        Next
    End Sub

    <Fact>
    Public Sub AutoStartTurnOnWritesTheRunValueAndTurnOffRemovesIt()
        Const run As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Run"
        ' The Run key may not exist yet; creating it first lets the later OpenSubKey calls return
        ' a key rather than Nothing.
        Registry.CurrentUser.CreateSubKey(run).Close()
        Dim main As Form2 = MainWindow()
        main.txtLode.Text = "7"
        ' Index 1 writes the Run value as the program folder plus the assembly's file name, and
        ' index 0 removes that value. Each change shows one message.
        main.autostrtComboBox.SelectedIndex = 1
        Assert.Equal("C:\Program Files\Skype Call Reminder\" & Path.GetFileName(GetType(Form2).Assembly.Location), Registry.CurrentUser.OpenSubKey(run).GetValue("Skype Call Reminder"))
        main.autostrtComboBox.SelectedIndex = 0
        Assert.Null(Registry.CurrentUser.OpenSubKey(run).GetValue("Skype Call Reminder"))
        Assert.Equal({"Auto-Start is on", "Auto-Start is off"}, Boxes.Shown)
    End Sub

    <Fact>
    Public Sub HelpShowsTheHelpTextAndAboutTheTitle()
        Dim main As Form2 = MainWindow()
        main.OpenHelpToolStripMenuItem.PerformClick()
        Dim help As zhelp = Application.OpenForms.OfType(Of zhelp).Single()
        ' Help closes through its own Exit item and About through OK; both windows end disposed,
        ' not merely hidden.
        Assert.Contains("Contacts > Import", help.RichTextBox1.Text)
        help.ExitToolStripMenuItem1.PerformClick()
        Assert.True(help.IsDisposed)

        main.ToolStripMenuItem3.PerformClick()
        Dim about As AboutBox1 = Application.OpenForms.OfType(Of AboutBox1).Single()
        Assert.Equal("Skype Call Reminder", about.LabelProductName.Text)
        about.OKButton.PerformClick()
        Assert.True(about.IsDisposed)
    End Sub

    <Fact>
    Public Sub ContactUsHandsTheMailLinkToTheSystemAndOrderNowShowsTheAddress()
        Dim main As Form2 = MainWindow()
        ' The Contact Us click must let a Win32Exception escape PerformClick. Order Now shows a
        ' single message holding the order address.
        Assert.Throws(Of ComponentModel.Win32Exception)(Sub() main.ContctUsMenuItem.PerformClick())
        main.OrderNowToolStripMenuItem.PerformClick()
        Assert.Equal({"To order please visit us online at:" & vbCr & "http://www.vendor.example/OrderSkypeCallReminder.html"}, Boxes.Shown)
    End Sub

    <Fact>
    Public Sub UnlockCountsAWrongCodeAndTheCodeWithTwoNamesStoresTheUserKey()
        ' The user key is removed before and after the test, so a name stored earlier cannot
        ' affect the check and none is left behind.
        Registry.CurrentUser.DeleteSubKeyTree(UserKey, False)
        Dim main As Form2 = MainWindow()
        main.UnlckMenuItem.PerformClick()
        Dim unlock As secure1 = Application.OpenForms.OfType(Of secure1).Single()
        unlock.codeentrybox.Text = "wrong"
        unlock.Button1.PerformClick()
        ' A wrong code raises counttries to "1" and writes nothing to the registry.
        Assert.Equal("1", unlock.counttries.Text)
        Assert.Null(Registry.CurrentUser.OpenSubKey(UserKey))
        Try
            unlock.firstnamebox.Text = "Jane"
            unlock.secndnambox.Text = "Doe"
            unlock.codeentrybox.Text = "56ioplQQ8#rRKl160Xx"
            unlock.Button1.PerformClick()
            ' The accepted code stores the first and second names joined without a space under
            ' theuseris, then shows the restart message.
            Assert.Equal("JaneDoe", Registry.CurrentUser.OpenSubKey(UserKey).GetValue("theuseris"))
            Assert.Equal({"Program unlocked. Congratulations" & vbCr & "Please restart the progam."}, Boxes.Shown)
        Finally
            Registry.CurrentUser.DeleteSubKeyTree(UserKey, False)
        End Try
    End Sub

    <Fact>
    Public Sub UnlockShowsAndCopiesTheAddressCancelHidesAndExitCloses()
        Dim main As Form2 = MainWindow()
        main.UnlckMenuItem.PerformClick()
        Dim unlock As secure1 = Application.OpenForms.OfType(Of secure1).Single()
        unlock.ShowToolStripMenuItem.PerformClick()
        ' Show displays the usrIPaddrssBox text in a box and also puts it on the clipboard.
        Assert.Equal({main.usrIPaddrssBox.Text}, Boxes.Shown)
        Assert.Equal(main.usrIPaddrssBox.Text, Clipboard.GetText())
        unlock.codeentrybox.Text = "half typed"
        ' Button2 hides the window without disposing it and clears the code box, so the same
        ' instance can be shown again. Its Exit item then disposes it.
        unlock.Button2.PerformClick()
        Assert.False(unlock.Visible)
        Assert.Equal("", unlock.codeentrybox.Text)
        unlock.Show()
        unlock.ExitToolStripMenuItem.PerformClick()
        Assert.True(unlock.IsDisposed)
    End Sub

    <Fact>
    Public Sub FifthWrongCodeLogsTheUserOffAndExits()
        ' The scenario returns normally (exit code 3), yet the fifth wrong code runs shutdown once
        ' with -l -t 00, which the commands log records.
        Assert.Equal(3, RunChild("FiveWrongCodes"))
        Assert.Equal({"shutdown -l -t 00"}, Ran("shutdown"))
    End Sub
End Class
