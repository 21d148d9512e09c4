Imports System.IO
Imports SKYPE4COMLib
Imports Skype_Call_Reminder

Public Class CallTests
    Inherits WindowTest

    <Fact>
    Public Sub CallOnSkypeNamePlacesTheCallFromEachDoor()
        ' Calls the same contact three times, once from each door, and cancels between them, so
        ' each cancel must remove the call the door before it placed.
        Dim main As Form2 = WithContacts()
        Pick(main.cntctnmbrListBox, 0)
        main.CaulButton.PerformClick()
        Assert.Equal(1, main.Skype.ActiveCalls.Count)
        main.CanButton.PerformClick()
        main.CaullMenuItem.PerformClick()
        main.CanButton.PerformClick()
        main.CaulContactMowseMenu.PerformClick()
        Assert.Equal(3, Said().Count(Function(l) l = "[Skype stand-in] call placed to alice.k"))
        ' Three calls were placed but two were cancelled, so only the last is still active.
        Assert.Equal(1, main.Skype.ActiveCalls.Count)
    End Sub

    <Fact>
    Public Sub CallOnPlusNumberTypesItOnTheDialPadAndSendsItWithYes()
        Dim main As Form2 = WithContacts()
        Pick(main.cntctnmbrListBox, 1)
        main.CaullMenuItem.PerformClick()
        Dim keys As String() = Said().Where(Function(l) l.StartsWith("[Skype stand-in] key typed: ")).Select(Function(l) l.Substring(28)).ToArray()
        ' The stub's ButtonPressed appends each key to the dialled number and places the call on
        ' "YES", so these keys yield the "+12025550123" checked next.
        Assert.Equal({"+", "1", "2", "0", "2", "5", "5", "5", "0", "1", "2", "3", "YES"}, keys)
        Assert.Contains("[Skype stand-in] call placed to +12025550123", Said())
        Assert.True(main.sttusTimer.Enabled)
    End Sub

    <Fact>
    Public Sub CallIsRefusedWithNothingPickedAWrongLengthOrAnActiveCall()
        Dim main As Form2 = WithContacts()
        main.CaulButton.PerformClick()
        main.CaullMenuItem.PerformClick()
        Pick(main.cntctnmbrListBox, 2)
        main.CaulButton.PerformClick()
        main.CaullMenuItem.PerformClick()
        main.CaulContactMowseMenu.PerformClick()
        Assert.Equal(0, main.Skype.ActiveCalls.Count)
        Pick(main.cntctnmbrListBox, 0)
        main.CaulButton.PerformClick()
        main.CaulButton.PerformClick()
        Dim wrongLength As String = "Phone number should start with plus followed by 11 digits" & vbNewLine & "Example:+1(123)123-4567"
        Assert.Equal({"You must select a contact first.", "You must select a contact first.", wrongLength, wrongLength, wrongLength,
                      "Their appears to already be an active call."}, Boxes.Shown)
        Assert.Equal(1, main.Skype.ActiveCalls.Count)
    End Sub

    <Fact>
    Public Sub EndCallFinishesTheActiveCallFromEachDoorAndIsHarmlessWithNone()
        Dim main As Form2 = WithContacts()
        main.CanButton.PerformClick()
        main.NdCallMowseMenu.PerformClick()
        For Each door As Action In {New Action(AddressOf main.CanButton.PerformClick), AddressOf main.NdCallMowseMenu.PerformClick, AddressOf main.EndCallMenu.PerformClick}
            main.Skype.PlaceCall("alice.k", "", "", "")
            door()
            Assert.Equal(0, main.Skype.ActiveCalls.Count)
        Next
        ' Each Finish raises clsFinished through ChangeStatus, which writes one such line, so
        ' three doors give three lines.
        Assert.Equal(3, Said().Count(Function(l) l = "[Skype stand-in] call to alice.k: clsFinished"))
        Assert.Empty(Boxes.Shown)
    End Sub

    <Fact>
    Public Sub HangUpStatusesEndTheActiveCallThroughEndCall()
        Dim main As Form2 = WithContacts()
        ' Every status but clsRinging and clsInProgress, handed straight to the handler without
        ' waiting on the stub's timer, must end the call.
        For Each status As TCallStatus In {TCallStatus.clsBusy, TCallStatus.clsFinished, TCallStatus.clsRefused, TCallStatus.clsCancelled, TCallStatus.clsFailed, TCallStatus.clsRemoteHold}
            Dim placed As [Call] = main.Skype.PlaceCall("alice.k", "", "", "")
            main.Skype_CallStatus(placed, status)
            Assert.Equal(0, main.Skype.ActiveCalls.Count)
        Next
    End Sub

    <Fact>
    Public Sub RingingStartsTheOverLimitCountAndAnAnsweredCallHearsTheVoiceMessage()
        Dim main As Form2 = WithContacts()
        main.voicebox.Text = "Your appointment is at noon"
        main.Skype.PlaceCall("alice.k", "", "", "")
        ' The stub's call timer reports clsRinging at its first one-second tick, which should
        ' start the over-limit timer. It reports clsInProgress at the second tick, which triggers
        ' the spoken message checked next.
        Assert.True(WaitFor(Function() main.ovrlimitTimer.Enabled, 10))
        Assert.True(WaitFor(Function() Ran("espeak-ng").Any(Function(l) l.EndsWith("Your appointment is at noon")), 15))
        Assert.Equal("English_(Great_Britain)", main.VoisisComboBox.Text)
        Assert.Equal("espeak-ng -v gmw/en Your appointment is at noon", Ran("espeak-ng").Last())
    End Sub

    <Fact>
    Public Sub AnsweredCallWithRecordedMessagePlaysTheFile()
        Dim main As Form2 = WithContacts()
        ' The file is left empty, because only its path is checked in the player's log.
        File.WriteAllText("greeting.wav", "")
        main.fleTextBox.Text = Path.GetFullPath("greeting.wav")
        main.recrdedCheckBox.Checked = True
        main.Skype_CallStatus(main.Skype.PlaceCall("alice.k", "", "", ""), TCallStatus.clsInProgress)
        Assert.True(Threading.SpinWait.SpinUntil(Function() File.Exists("wmplayer.log"), 5000))
        Assert.Equal({"[Windows Media Player stand-in] asked to play: " & Path.GetFullPath("greeting.wav") & " /normal"}, File.ReadAllLines("wmplayer.log"))
        Assert.Empty(Ran("espeak-ng"))
    End Sub

    <Fact>
    Public Sub AtSixtySecondsTheCallEndsAndTheRestartNoticeShows()
        Dim main As Form2 = WithContacts()
        main.txtLode.Text = "7"
        Pick(main.cntctnmbrListBox, 0)
        main.CaulButton.PerformClick()
        ' Putting the over-limit count at 59 lets the test reach sixty seconds without waiting a
        ' minute.
        main.OvrtxtTime.Text = "59"
        Assert.True(WaitFor(Function() Application.OpenForms.OfType(Of msgForm).Any(), 3))
        Assert.Equal(0, main.Skype.ActiveCalls.Count)
        Assert.False(main.ovrlimitTimer.Enabled)
        ' After the call ends, the notice form opens, no call is left, the over-limit timer is
        ' stopped and ndCheckBox is checked.
        Assert.True(main.ndCheckBox.Checked)
    End Sub
End Class
