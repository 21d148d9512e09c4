' Drives calls through a Skype client from a Windows form: it lists the user's friends into two
' parallel list boxes, places a call to the selected entry, and reacts to call status changes.
' Skype names are called directly with PlaceCall, while numbers beginning with "+" are keyed digit
' by digit into the client's dial pad. Skype_CallStatus ends the call through CanButton on
' terminal or hold statuses, or, once the call is past ringing, plays a voice or a file through
' the form's play buttons. sttusTimer increments StatxtTime after dialing, and ovrlimitTimer is
' started when a call attempt passes its checks and while ringing. Both are reset when a status
' arrives with no active call, and kllwmv then stops Windows Media Player processes.
Imports SKYPE4COMLib
Imports Microsoft.Win32
Imports System.Security.Permissions
Imports System.Security.Principal
Imports System.Runtime.InteropServices
Imports System.Threading

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clicks adcntctsButton to load contacts only when a process named "Skype" is found. If none
    ''' is found, CheckBox1 is checked instead.
    ''' </summary>
    Public Sub Clikadcontacts()
        Dim myProcess() As Process = Process.GetProcesses
        For Each proc As Process In myProcess
            If proc.ProcessName = "Skype" Then
                adcntctsButton.PerformClick()
                Exit Sub

            End If
        Next
        CheckBox1.CheckState = CheckState.Checked
    End Sub

    ''' <summary>
    ''' Starts the Skype client only when it is not yet running, so a client that is already open is
    ''' left as it is.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not Skype.Client.IsRunning Then
            Skype.Client.Start(False, False)

        Else

        End If

    End Sub

    ''' <summary>
    ''' Counts friends with a non-empty handle and shows the count in a message box.
    ''' </summary>
    Public Sub lodecntcts()
        Dim i As Integer = 0
        Dim j As User
        For Each j In Skype.Friends

            ' The count shown is one more than the non-empty handles: three friends display 4.
            If j.Handle.ToString <> "" Then
                i = i + 1
            End If
        Next
        i = i + 1
        MsgBox(i.ToString)


    End Sub

    Public Sub chkonlinestatus()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Fills the two list boxes side by side from AxSkype1.Friends, with the handle in
    ''' cntctnmbrListBox and the full name in cntcListBox, so the same index in both refers to the
    ''' same friend. Items are appended, so clicking again adds duplicates. Setting use to Nothing
    ''' only clears the loop variable.
    ''' </summary>
    Private Sub adcntctsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles adcntctsButton.Click
        For Each use As User In AxSkype1.Friends

            cntctnmbrListBox.Items.Add(use.Handle.ToString)
            cntcListBox.Items.Add(use.FullName.ToString)
            use = Nothing
        Next
    End Sub
    ''' <summary>
    ''' Kills Windows Media Player processes, looked up by the names "wmplayer" and "Windows Media
    ''' Player". Any wmplayer process that reports HasExited ends the whole method at once and skips
    ''' the later passes.
    ''' </summary>
    Public Sub kllwmv()

        Dim mediaprocess() As Process = Process.GetProcesses
        For Each proc As Process In mediaprocess

            If proc.ProcessName = "wmplayer" Then
                If proc.HasExited = True Then
                    Exit Sub
                Else
                    proc.Kill()
                End If
            End If

        Next
        Dim mediaprocess2() As Process = Process.GetProcesses
        For Each proc As Process In mediaprocess2
            If proc.ProcessName = "Windows Media Player" Then
                proc.Kill()
            End If
        Next
        Dim mediaprocess3() As Process = Process.GetProcesses
        For Each proc As Process In mediaprocess3
            If proc.ProcessName = "Windows Media Player" Then
                proc.Kill()
            End If
        Next
' The scan below kills the remaining wmplayer processes. The next scan jumps back here while any
' process with that name is still listed, so the method loops until a scan finds none or meets an
' exited one.
NextCheck:
        Dim mediaprocess4() As Process = Process.GetProcesses
        For Each proc As Process In mediaprocess4
            If proc.ProcessName = "wmplayer" Then
                If proc.HasExited = True Then
                    Exit Sub
                Else
                    proc.Kill()
                End If
            End If
        Next
        Dim mediaprocess5() As Process = Process.GetProcesses
        For Each proc As Process In mediaprocess5
            If proc.ProcessName = "wmplayer" Then
                GoTo NextCheck
            End If
        Next
    End Sub
    ''' <summary>
    ''' Runs for every status change of any call. Busy, finished, refused, cancelled, failed and
    ''' remote hold all end the call through CanButton. Every other status falls through to the
    ''' timer and playback logic below.
    ''' </summary>
    Public Sub Skype_CallStatus(ByVal pCall As SKYPE4COMLib.Call, ByVal Status As SKYPE4COMLib.TCallStatus) Handles Skype.CallStatus

        If Status = TCallStatus.clsBusy Then
            CanButton.PerformClick()
        Else
            If Status = TCallStatus.clsFinished Then
                CanButton.PerformClick()

            Else
                If Status = TCallStatus.clsRefused Then
                    CanButton.PerformClick()

                Else
                    If Status = TCallStatus.clsCancelled Then
                        CanButton.PerformClick()
                    Else
                        If Status = TCallStatus.clsFailed Then
                            CanButton.PerformClick()
                        Else
                            If Status = TCallStatus.clsRemoteHold Then
                                CanButton.PerformClick()
                            Else
                                ' With no active call left, Media Player is stopped, and both
                                ' counters and their timers are reset to "0".
                                If Skype.ActiveCalls.Count = 0 Then
                                    kllwmv()
                                    sttusTimer.Enabled = False
                                    StatxtTime.Text = "0"
                                    ovrlimitTimer.Enabled = False
                                    ovrlimitTimer.Stop()
                                    OvrtxtTime.Text = "0"
                                Else
                                End If
                                ' Blocks the UI thread for five seconds before acting on the
                                ' status. Status is the event argument, so it does not change
                                ' during the wait.
                                Thread.Sleep(5000)
                                ' A ringing call skips playback and goes on to make sure
                                ' ovrlimitTimer is running.
                                If Status = TCallStatus.clsRinging Then

                                Else
                                    If Status = TCallStatus.clsRinging Then


                                    Else
                                        ' Any status not handled above and not ringing enables
                                        ' playback. The voice is played when recrdedCheckBox is
                                        ' unchecked, or the file when it is checked and fleTextBox
                                        ' holds a path. When it is checked and the path is empty,
                                        ' nothing plays.
                                        PlyvoiceButton.Enabled = True
                                        If recrdedCheckBox.CheckState = CheckState.Unchecked Then
                                            PlyvoiceButton.PerformClick()
                                        End If
                                        If recrdedCheckBox.CheckState = CheckState.Checked And fleTextBox.Text <> "" Then
                                            PlyfileButton.PerformClick()
                                        End If


                                    End If


                                    ' Returning here means this handler starts ovrlimitTimer only
                                    ' for ringing calls.
                                    Exit Sub
                                End If

                                ' The timer is started only when it is stopped, so a second
                                ' ringing event does not restart it.
                                If Not ovrlimitTimer.Enabled Then
                                    ovrlimitTimer.Enabled = True
                                    ovrlimitTimer.Start()
                                Else
                                End If

                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Places a call to the entry selected in cntctnmbrListBox, either by Skype name or by keying a
    ''' phone number into the client's dial pad.
    ''' </summary>
    Private Sub CaulButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CaulButton.Click


        ' A new call is refused when exactly one call is active, or when no handle is selected.
        If Skype.ActiveCalls.Count = 1 Then
            MsgBox("Their appears to already be an active call.", MsgBoxStyle.Information)
        ElseIf cntctnmbrListBox.SelectedIndex = -1 Then
            MsgBox("You must select a contact first.", vbInformation)
        Else
            ' The over-limit counter is reset and its timer started before dialing. The length
            ' check below stops the timer again if the number is rejected.
            OvrtxtTime.Text = "0"
            ovrlimitTimer.Enabled = True
            ovrlimitTimer.Start()


            Dim selectedHandle As String
            selectedHandle = cntctnmbrListBox.SelectedItem.ToString
            ' Entries without a leading "+" are Skype names, called by PlaceCall; UsrBox shows the
            ' entry at the same index in the name list. Numbers are dialed from UsrBox, which must
            ' already hold the number.
            If Microsoft.VisualBasic.Left(selectedHandle, 1) <> "+" Then
                UsrBox.Text = cntcListBox.SelectedItem.ToString
                GoTo PlaceByName
            Else

            End If

            ' Only the length is checked: twelve characters, meant as "+" and eleven digits. A
            ' number written with brackets or dashes, like the example in the message, has 15
            ' characters and is rejected.
            If Len(UsrBox.Text) <> 12 Then
                MsgBox("Phone number should start with plus followed by 11 digits" & vbNewLine & "Example:+1(123)123-4567", MsgBoxStyle.Critical)
                ovrlimitTimer.Enabled = False
                Exit Sub
            End If
            ' The "+" is pressed on the dial pad directly, so the first character of UsrBox is
            ' dropped below whatever it is.
            Skype.Client.OpenDialpadTab()
            Skype.Client.ButtonPressed("+")
            Skype.Client.ButtonReleased("+")
            ' Each key press is followed by a 300 ms pause on the UI thread. Twelve pauses (the
            ' "+" and eleven digits) add up to 3.6 seconds, and the 2-second wait after YES
            ' follows.
            Thread.Sleep(300)

            Dim str As String

            str = UsrBox.Text


            Dim lgthusrbox As Integer = Len(UsrBox.Text)

            ' Every step below takes the first remaining character with Left and keeps the rest
            ' with Right(str, lgthusrbox - k). For "+11231234567", lgthusrbox is 12, and str goes
            ' from 11 characters down to 2, so eleven digits are pressed in order.
            str = Microsoft.VisualBasic.Right(str, lgthusrbox - 1)

            Dim myDigit1 As String
            myDigit1 = Microsoft.VisualBasic.Left(str, 1)
            Skype.Client.ButtonPressed(myDigit1)
            Skype.Client.ButtonReleased(myDigit1)
            Thread.Sleep(300)
            str = Microsoft.VisualBasic.Right(str, lgthusrbox - 2)

            Dim myDigit2 As String
            myDigit2 = Microsoft.VisualBasic.Left(str, 1)

            Skype.Client.ButtonPressed(myDigit2)
            Skype.Client.ButtonReleased(myDigit2)
            Thread.Sleep(300)
            str = Microsoft.VisualBasic.Right(str, lgthusrbox - 3)

            Dim myDigit3 As String
            myDigit3 = Microsoft.VisualBasic.Left(str, 1)
            Skype.Client.ButtonPressed(myDigit3)
            Skype.Client.ButtonReleased(myDigit3)
            Thread.Sleep(300)
            str = Microsoft.VisualBasic.Right(str, lgthusrbox - 4)

            Dim myDigit4 As String
            myDigit4 = Microsoft.VisualBasic.Left(str, 1)
            Skype.Client.ButtonPressed(myDigit4)
            Skype.Client.ButtonReleased(myDigit4)
            Thread.Sleep(300)
            str = Microsoft.VisualBasic.Right(str, lgthusrbox - 5)

            Dim myDigit5 As String
            myDigit5 = Microsoft.VisualBasic.Left(str, 1)
            Skype.Client.ButtonPressed(myDigit5)
            Skype.Client.ButtonReleased(myDigit5)
            Thread.Sleep(300)
            str = Microsoft.VisualBasic.Right(str, lgthusrbox - 6)

            Dim myDigit6 As String
            myDigit6 = Microsoft.VisualBasic.Left(str, 1)
            Skype.Client.ButtonPressed(myDigit6)
            Skype.Client.ButtonReleased(myDigit6)
            Thread.Sleep(300)
            str = Microsoft.VisualBasic.Right(str, lgthusrbox - 7)

            Dim myDigit7 As String
            myDigit7 = Microsoft.VisualBasic.Left(str, 1)
            Skype.Client.ButtonPressed(myDigit7)
            Skype.Client.ButtonReleased(myDigit7)
            Thread.Sleep(300)
            str = Microsoft.VisualBasic.Right(str, lgthusrbox - 8)

            Dim myDigit8 As String
            myDigit8 = Microsoft.VisualBasic.Left(str, 1)
            Skype.Client.ButtonPressed(myDigit8)
            Skype.Client.ButtonReleased(myDigit8)
            Thread.Sleep(300)
            str = Microsoft.VisualBasic.Right(str, lgthusrbox - 9)

            Dim myDigit9 As String
            myDigit9 = Microsoft.VisualBasic.Left(str, 1)
            Skype.Client.ButtonPressed(myDigit9)
            Skype.Client.ButtonReleased(myDigit9)
            Thread.Sleep(300)
            str = Microsoft.VisualBasic.Right(str, lgthusrbox - 10)

            Dim myDigit10 As String
            myDigit10 = Microsoft.VisualBasic.Left(str, 1)
            Skype.Client.ButtonPressed(myDigit10)
            Skype.Client.ButtonReleased(myDigit10)
            Thread.Sleep(300)
            Dim myDigit11 As String
            ' After the tenth digit, str holds exactly two characters, so Right(str, 1) is the
            ' eleventh and last digit.
            myDigit11 = Microsoft.VisualBasic.Right(str, 1)
            Skype.Client.ButtonPressed(myDigit11)
            Skype.Client.ButtonReleased(myDigit11)
            Thread.Sleep(300)
            ' "YES" is sent to the client as a key name to start the call. The 2-second wait comes
            ' before sttusTimer starts counting.
            Skype.Client.ButtonPressed("YES")
            Skype.Client.ButtonReleased("YES")
            Thread.Sleep(2000)
            sttusTimer.Enabled = True

            sttusTimer.Start()
            CaulButton.Enabled = True
            Exit Sub

' Calls by Skype name go through PlaceCall with only the first target set. Attach is then called
' with protocol 5 and its wait flag set. sttusTimer is not started on this path.
PlaceByName:

            Skype.Client.OpenContactsTab()


            Skype.PlaceCall(selectedHandle, "", "", "")
            Skype.Attach(5, True)

        End If

    End Sub


    ''' <summary>
    ''' Reports the trimmed name in UsrBox in a message box only when its status is away, do not
    ''' disturb or not available; any other status shows nothing. Each check queries Skype.User
    ''' again.
    ''' </summary>
    Public Sub getuserstatus()
        If UsrBox.Text = "" Then
            MsgBox("No contact selected")
            Exit Sub
        Else

        End If

        Dim f As String = Trim(UsrBox.Text)
        If Skype.User(f).OnlineStatus = TOnlineStatus.olsAway Then
            MsgBox(f & "  status is away")

        End If
        If Skype.User(f).OnlineStatus = TOnlineStatus.olsDoNotDisturb Then

            MsgBox(f & " status is do not disturb")
        End If
        If Skype.User(f).OnlineStatus = TOnlineStatus.olsNotAvailable Then

            MsgBox(f & "  status is not available")

            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Ends the first call in AxSkype1.ActiveCalls. Any error from the lookup or from Finish jumps
    ''' to CancelPress and is cleared, so the click never raises.
    ''' </summary>
    Private Sub CanButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CanButton.Click


        On Error GoTo CancelPress

        AxSkype1.ActiveCalls.Item(1).Finish()
        Exit Sub
CancelPress:

        Err.Clear()

        Exit Sub

    End Sub

    ''' <summary>
    ''' Ignores changes while sttusTimer is off, such as the reset to "0" that follows disabling it.
    ''' On Error Resume Next lets the CInt below fail on non-numeric text without raising.
    ''' </summary>
    Private Sub StatxtTime_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatxtTime.TextChanged
        If sttusTimer.Enabled = False Then
            Exit Sub
        End If
        On Error Resume Next
        If Err.Number = 0 Then

            Err.Clear()
        End If

        Dim H As Integer = 0
        Dim HH As String
        HH = StatxtTime.Text
        H = CInt(HH)

    End Sub

    ''' <summary>
    ''' Adds one to the number in StatxtTime on each tick, so "7" becomes "8". Each change also
    ''' raises StatxtTime_TextChanged.
    ''' </summary>
    Private Sub sttusTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sttusTimer.Tick

        StatxtTime.Text = CStr(CInt(StatxtTime.Text) + 1)

    End Sub

End Class
