Imports System.IO
Imports Microsoft.Win32
Imports Skype_Call_Reminder

''' <summary>
''' xUnit tests that start the reminder program through its real entry point and check what Form2
''' shows, with message boxes caught by Boxes instead of being displayed. Files written to Folder
''' before startup act as saved data, and a registry value under UserKey decides which registration
''' path startup takes. The last test runs its scenario in a child process and checks only the exit
''' code.
''' </summary>
Public Class StartTests
    Inherits WindowTest

    <Fact>
    Public Sub StartOpensMainWindowWithSavedRemindersContactsAndVoices()
        ' Startup reads these seed files: per the assertions below, List1 lines fill
        ' cntctnmbrListBox and List2 lines fill cntcListBox.
        File.WriteAllLines(Folder & "Contact Calls.txt", {"12/15/2026 3:38:30 PM Call Phone Daily hello Voice B0"})
        File.WriteAllLines(Folder & "List1.txt", {"alice.k", "+12025550123"})
        File.WriteAllLines(Folder & "List2.txt", {"Alice Kay", "Bob Phone"})
        Dim seen As Form2 = Nothing
        Dim reminders, numbers, names, voices As String()
        Dim address As String = Nothing
        ' The hook runs when the first message box appears, while Form2 is still open, so it
        ' copies the lists from there and returns OK to dismiss the box.
        Boxes.Reply = Function(text)
                          seen = Global.Skype_Call_Reminder.My.MyProject.Forms.Form2
                          reminders = seen.msgsListBox.Items.Cast(Of String).ToArray()
                          numbers = seen.cntctnmbrListBox.Items.Cast(Of String).ToArray()
                          names = seen.cntcListBox.Items.Cast(Of String).ToArray()
                          voices = seen.VoisisComboBox.Items.Cast(Of String).ToArray()
                          address = seen.usrIPaddrssBox.Text
                          seen.ndCheckBox.Checked = True
                          ' Main does not return while the form is open, so this half-second timer
                          ' closes it and lets the assertions below run.
                          Dim closer As New Timer With {.Interval = 500, .Enabled = True}
                          AddHandler closer.Tick, Sub()
                                                      closer.Dispose()
                                                      seen.Close()
                                                  End Sub
                          Return DialogResult.OK
                      End Function

        Global.Skype_Call_Reminder.My.MyApplication.Main(New String() {})

        Assert.Equal({"Skype will be started automatically for you."}, Boxes.Shown)
        Assert.True(seen.Skype.Client.IsRunning)
        Assert.Equal({"12/15/2026 3:38:30 PM Call Phone Daily hello Voice B0"}, reminders)
        Assert.Equal({"alice.k", "+12025550123"}, numbers)
        Assert.Equal({"Alice Kay", "Bob Phone"}, names)
        Assert.Contains("English_(America)", voices)
        ' The expected value is the first address that DNS reports for this machine's host name.
        Assert.Equal(Net.Dns.GetHostByName(Net.Dns.GetHostName()).AddressList(0).ToString(), address)
    End Sub

    <Fact>
    Public Sub WithoutAUserKeyTheProgramAsksToContinueUnregistered()
        ' Passing False means no error is raised if the key is already absent.
        Registry.CurrentUser.DeleteSubKeyTree(UserKey, False)
        Dim main As Form2 = MainWindow()
        main.txtTime.Text = "4"
        ' WaitFor polls until a message box has been recorded, using 3 as its limit.
        Assert.True(WaitFor(Function() Boxes.Shown.Any(), 3))
        Assert.Equal({"No program key found! Are you sure you want to" & vbCr & "continue unregistered? You can register online instantly."}, Boxes.Shown)
    End Sub

    <Fact>
    Public Sub WithAUserKeyTheLicenceLookupRefusesAndRegisteredFeaturesStayLocked()
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(UserKey)
            key.SetValue("theuseris", "JaneDoe")
        End Using
        ' Finally removes the key even when an assertion fails, so later tests start without a
        ' user key.
        Try
            Dim main As Form2 = MainWindow()
            main.txtTime.Text = "4"
            Assert.True(WaitFor(Function() Boxes.Shown.Any(), 3))
            ' localregval holds the stored user name with ".txt" appended.
            Assert.Equal("JaneDoe.txt", main.localregval.Text)
            Assert.False(main.paidBox.Checked)
            ' Without registration, clicking this menu item records an error title followed by the
            ' message.
            main.SavCrrntMenu.PerformClick()
            Assert.Equal({"Error", "You must register to access this feature."}, Boxes.Shown)
        Finally
            Registry.CurrentUser.DeleteSubKeyTree(UserKey, False)
        End Try
    End Sub

    <Fact>
    Public Sub UnregisteredProgramSaysAt900ThatItClosesAndEndsAt930()
        ' A zero exit code from the child process means that scenario passed.
        Assert.Equal(0, RunChild("UnregisteredAt930"))
    End Sub
End Class
