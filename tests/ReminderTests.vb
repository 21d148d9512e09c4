Imports System.IO
Imports Skype_Call_Reminder

''' <summary>
''' Tests for the reminder list and the timer that fires due entries. An entry reads as date-time,
''' mode, the weekday for weekly mode, the message text or file path, Voice or Media, and B followed
''' by the handle-list index to call.
''' </summary>
Public Class ReminderTests
    Inherits WindowTest

    <Fact>
    Public Sub SetNeedsRegistrationAndEachFieldThenAddsVoiceMediaAndWeeklyReminders()
        Dim main As Form2 = WithContacts()
        ' Each Set click stops at the first missing requirement, in order: registration, a
        ' contact, a mode, the text, and then media once recorded is ticked. The five clicks give
        ' five messages and add no entry.
        main.SetButton.PerformClick()
        main.paidBox.Checked = True
        main.SetButton.PerformClick()
        Pick(main.cntctnmbrListBox, 0)
        main.SetButton.PerformClick()
        main.RmdrTypComboBox.SelectedItem = "Call Phone Daily"
        main.SetButton.PerformClick()
        main.recrdedCheckBox.Checked = True
        main.SetButton.PerformClick()
        Assert.Equal({"You must register to access this feature.", "No contact selected to call", "Please select reminder mode first under Remind Me.",
                      "Enter text message to read first!", "Select media to playback first!"}, Boxes.Shown)
        Assert.Empty(main.msgsListBox.Items)

        ' The picker's value is captured before any entry is added; each entry starts with that
        ' value's ToString.
        Dim at As String = main.DateTimePicker1.Value.ToString()
        ' A Media entry stores the file path where a Voice entry stores the text. Unticking
        ' recorded makes the next entries Voice entries that take the voicebox text.
        main.fleTextBox.Text = "/tmp/greeting.wav"
        main.SetButton.PerformClick()
        main.recrdedCheckBox.Checked = False
        main.voicebox.Text = "hello"
        main.SetButton.PerformClick()
        main.RmdrTypComboBox.SelectedItem = "Call Phone Weekly"
        main.SetButton.PerformClick()
        ' Weekly entries put the picker's weekday after the mode, so moving the picker one day
        ' ahead changes both the time and the weekday in the fourth entry.
        main.DateTimePicker1.Value = main.DateTimePicker1.Value.AddDays(1)
        Dim weekly As Date = main.DateTimePicker1.Value
        main.SetButton.PerformClick()

        Assert.Equal({at & " Call Phone Daily /tmp/greeting.wav Media B0",
                      at & " Call Phone Daily hello Voice B0",
                      at & " Call Phone Weekly " & CDate(at).DayOfWeek.ToString() & " hello Voice B0",
                      weekly.ToString() & " Call Phone Weekly " & weekly.DayOfWeek.ToString() & " hello Voice B0"}, Items(main.msgsListBox))
    End Sub

    <Fact>
    Public Sub DueReminderCallsForItsModeOnlyOnAFittingDayAndTheCallHearsItsOwnMessage()
        Dim main As Form2 = WithContacts()
        Dim today As DayOfWeek = Now.DayOfWeek
        ' Each case holds the mode, a weekday prefix, a day offset and whether a call is expected.
        ' A one-time entry dated a day back must not call, and neither may a weekly entry naming
        ' tomorrow's weekday. The range modes expect a call only on the days they name, counted
        ' from today.
        Dim cases = {("Call One Time Only", "", 0, True), ("Call One Time Only", "", -1, False),
                     ("Call Phone Daily", "", 0, True),
                     ("Call Phone Weekly", today.ToString() & " ", 0, True), ("Call Phone Weekly", Now.AddDays(1).DayOfWeek.ToString() & " ", 0, False),
                     ("Monday-Friday", "", 0, today >= DayOfWeek.Monday And today <= DayOfWeek.Friday),
                     ("Monday-Saturday", "", 0, today <> DayOfWeek.Sunday),
                     ("Saturday-Sunday", "", 0, today = DayOfWeek.Saturday Or today = DayOfWeek.Sunday)}
        ' The answered call takes seconds, so it is heard out for a daily, a weekly and one range entry.
        Dim heard As String() = {"Call Phone Daily", "Call Phone Weekly", cases.Skip(5).First(Function(c) c.Item4).Item1}
        ' Several ticks fall within each due second, and only the first may fire.
        main.sndTimer.Interval = 100
        For Each reminder In cases
            ' Each entry carries its own message, "reminder N", while voicebox holds other text. A
            ' firing entry must therefore load its own message into voicebox.
            Dim message As String = "reminder " & Array.IndexOf(cases, reminder)
            main.voicebox.Text = "the Voice Message box"
            ' Said holds all output since the test began, so calls are counted before and after
            ' each case.
            Dim calls As Integer = Said().Count(Function(l) l = "[Skype stand-in] call placed to alice.k")
            ' The entry falls due at the next whole second and the wait runs one second past it,
            ' covering about ten 100 ms ticks. Exactly one new call for a fitting case shows that
            ' only the first tick fires.
            Dim due As Date = NextSecond()
            main.msgsListBox.Items.Add(due.AddDays(reminder.Item3).ToString() & " " & reminder.Item1 & " " & reminder.Item2 & message & " Voice B0")
            WaitFor(Function() Now >= due.AddSeconds(1))
            Assert.True(Said().Count(Function(l) l = "[Skype stand-in] call placed to alice.k") - calls = If(reminder.Item4, 1, 0), reminder.ToString())
            Assert.DoesNotContain("Their appears to already be an active call.", Boxes.Shown)
            If reminder.Item4 Then Assert.Equal(message, main.voicebox.Text)
            If reminder.Item4 AndAlso heard.Contains(reminder.Item1) Then Assert.True(WaitFor(Function() Ran("espeak-ng").Contains("espeak-ng -v gmw/en " & message), 20), message)
            ' Finishing the calls and clearing the list lets the next case start with no active
            ' call, so the active-call message must not appear.
            FinishCalls(main)
            main.msgsListBox.Items.Clear()
        Next

        ' An index past 9, and a number stored from the handle list after a click in the name list.
        For i As Integer = 3 To 11
            main.cntctnmbrListBox.Items.Add("friend" & i)
            main.cntcListBox.Items.Add("Friend " & i)
        Next
        ' The name list is clicked at index 0, but each entry must call the handle at its own B
        ' index: B11 is friend11 and B1 is +12025550123. Each message equals its handle, so
        ' voicebox must then hold the called handle.
        Pick(main.cntcListBox, 0)
        For Each entry As String In {"friend11 Voice B11", "+12025550123 Voice B1"}
            Dim called As String = entry.Split(" "c)(0)
            main.msgsListBox.Items.Add(NextSecond().ToString() & " Call Phone Daily " & entry)
            Assert.True(WaitFor(Function() Said().Contains("[Skype stand-in] call placed to " & called)), entry)
            Assert.Equal(called, main.voicebox.Text)
            FinishCalls(main)
            main.msgsListBox.Items.Clear()
        Next

        File.WriteAllText("own.wav", "")
        main.fleTextBox.Text = "other.wav"
        Dim at As Date = NextSecond()
        ' The entry due an hour later comes first in the list. Only the due Media entry plays, and
        ' it plays its own path, not fleTextBox's other.wav.
        main.msgsListBox.Items.AddRange({at.AddHours(1).ToString() & " Call Phone Daily later Voice B0", at.ToString() & " Call Phone Daily " & Path.GetFullPath("own.wav") & " Media B0"})
        Assert.True(WaitFor(Function() File.Exists("wmplayer.log"), 20))
        Assert.Equal({"[Windows Media Player stand-in] asked to play: " & Path.GetFullPath("own.wav") & " /normal"}, File.ReadAllLines("wmplayer.log"))
    End Sub

    ''' <summary>The start of the next whole second.</summary>
    Private Shared Function NextSecond() As Date
        ' For example, at 10:00:00.700 adding a second gives 10:00:01.700, and removing the 700 ms
        ' gives 10:00:01.000.
        Dim at As Date = Now.AddSeconds(1)
        Return at.AddMilliseconds(-at.Millisecond)
    End Function

    <Fact>
    Public Sub UseRecordedMessageStaysTickedWhileAVoiceReminderWaits()
        Dim main As Form2 = MainWindow()
        ' With a Voice entry an hour away, about 2.5 seconds of timer ticks must leave the
        ' recorded box ticked.
        main.msgsListBox.Items.Add(Now.AddHours(1).ToString() & " Call Phone Daily later Voice B0")
        main.recrdedCheckBox.Checked = True
        WaitFor(Function() False, 2.5)
        Assert.True(main.recrdedCheckBox.Checked)
    End Sub

    <Fact>
    Public Sub DeleteSelectedAndDeleteAllRemindersWithTheirMessages()
        Dim main As Form2 = MainWindow()
        ' Both delete items warn on an empty list, and Delete Selected warns again when entries
        ' exist but none is selected. With index 1 selected, only the middle entry goes.
        main.DaleteAllMouseMenu.PerformClick()
        main.DleteSlctdMouseMenu.PerformClick()
        main.msgsListBox.Items.AddRange({"1/5/2026 1:02:03 AM Call Phone Daily one Voice B0", "1/5/2026 1:02:04 AM Call Phone Daily two Voice B0", "1/5/2026 1:02:05 AM Call Phone Daily three Voice B0"})
        main.DleteSlctdMouseMenu.PerformClick()
        main.msgsListBox.SelectedIndex = 1
        main.DleteSlctdMouseMenu.PerformClick()
        Assert.Equal({"1/5/2026 1:02:03 AM Call Phone Daily one Voice B0", "1/5/2026 1:02:05 AM Call Phone Daily three Voice B0"}, Items(main.msgsListBox))
        main.DaleteAllMouseMenu.PerformClick()
        Assert.Empty(main.msgsListBox.Items)
        Assert.Equal({"Can't delete items from an empty list!", "Nothing selected to delete!", "Nothing selected to delete!"}, Boxes.Shown)
    End Sub

    <Fact>
    Public Sub PickingAnotherDayShowsTheDateTimeAndKeepsItsWeekday()
        Dim main As Form2 = MainWindow()
        ' Moving the picker to 9:00 on the same day shows nothing. Moving it two days ahead shows
        ' the current date and time and updates the weekday box to match.
        main.DateTimePicker1.Value = main.DateTimePicker1.Value.Date.AddHours(9)
        Assert.Empty(Boxes.Shown)
        main.DateTimePicker1.Value = main.DateTimePicker1.Value.AddDays(2)
        Assert.Equal({"Date time currently:" & vbCrLf & main.DateTimePicker1.Value.ToString()}, Boxes.Shown)
        Assert.Equal(main.DateTimePicker1.Value.DayOfWeek.ToString(), main.DyOfweekTextBox.Text)
    End Sub
End Class
