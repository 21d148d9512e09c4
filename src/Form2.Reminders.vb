' Handles the menus, buttons and timers of a form that places reminder calls through Skype.
' Contacts live in two list boxes that are kept row for row and saved one item per line to two
' text files. SetButton_Click turns the picked date-time, reminder mode, message or media file,
' and contact (as a list letter plus row index) into one string entry in msgsListBox. On each
' tick, sndTimer_Tick reparses every entry. When an entry's time and day match now, it writes the
' parsed parts into hidden text boxes, clicks CaulButton and calls callfone, which moves the
' message to where the call reads it and starts sttusTimer. Handlers pass state to each other
' through control text such as abBox, dtTimeTextBox and DyOfweekTextBox, and timers drive counters
' held as text: txtLode starts Skype at 6, and OvrtxtTime cancels the call at 60.
Imports System.IO
Imports System.Collections.Specialized
Imports System.Speech.Synthesis
Imports SKYPE4COMLib
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ends the call at Item(1) of AxSkype1.ActiveCalls; any error raised, for instance when there
    ''' is no such call, jumps to Err2 and is cleared, so the menu does nothing instead of failing.
    ''' </summary>
    Private Sub NdCallMowseMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NdCallMowseMenu.Click
        On Error GoTo Err2
        AxSkype1.ActiveCalls.Item(1).Finish()
        Exit Sub
Err2:
        Err.Clear()   'Remove outstanding error
    End Sub

    Private Sub DaleteMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DaleteMenu.Click
        If cntctnmbrListBox.SelectedIndex = -1 Then
            MsgBox("You must select a contact first.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Nothing)
            Exit Sub
        Else

            ' The selected row of the number list picks the row removed from both lists, so the
            ' two lists must hold the same number of items in the same order; the name is read
            ' first because it titles the prompt.
            Dim Slctindx As Integer = cntctnmbrListBox.SelectedIndex
            Dim cntctName As Object = cntcListBox.Items(Slctindx)
            ' Rows leave both list boxes before the prompt, so answering No keeps them off screen
            ' while the files still hold them.
            cntctnmbrListBox.Items.RemoveAt(Slctindx)
            cntcListBox.Items.RemoveAt(Slctindx)

            Dim msgbxmsg As String = "Delete this contact from file?" & vbCr & "This won't affect your online Skype list" & vbCr & "and will only change the contact lists" & vbCr & "shown when the program first starts."
            Dim response As MsgBoxResult
            response = MsgBox(msgbxmsg, MsgBoxStyle.YesNo, "Delete contact? " & cntctName)

            If response = MsgBoxResult.No Then Exit Sub
            If response = MsgBoxResult.Yes Then
                'save new list to file
                Dim FileCount As Integer
                FileCount = FreeFile()
                ' OpenMode.Output replaces the whole file, writing each remaining item on its own
                ' line; List2.txt mirrors cntcListBox and List1.txt mirrors cntctnmbrListBox.
                FileOpen(FileCount, "C:\Program Files\Skype Call Reminder\List2.txt", OpenMode.Output)
                For Each listitem As Object In cntcListBox.Items
                    PrintLine(FileCount, listitem.ToString())
                Next
                FileClose(FileCount)

                Dim FileCntNo As Integer
                FileCntNo = FreeFile()
                FileOpen(FileCntNo, "C:\Program Files\Skype Call Reminder\List1.txt", OpenMode.Output)
                For Each listitem As Object In cntctnmbrListBox.Items
                    PrintLine(FileCntNo, listitem.ToString())
                Next
                FileClose(FileCntNo)
                MsgBox("Change saved!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Nothing)
            End If
        End If
    End Sub

    Private Sub AdContctMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdContctMenuItem.Click
        ' Opens a new aliasInfo form without waiting for it to close.
        Dim newddcontct As New aliasInfo
        newddcontct.Show()
    End Sub

    Private Sub EdtLstMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EdtLstMenu.Click
        ' "0" in abBox means no entry is chosen; "A" and "B" name the list being edited.
        If abBox.Text = "0" Then
            MsgBox("You must select a entry to edit first!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Nothing)
            Exit Sub
        End If
        ' The edit form is shown before its boxes are filled; it gets the old entry text and that
        ' entry's row index as a string, both from the list that abBox names.
        Dim editntry As New EdtNtry
        editntry.Show()
        If abBox.Text = "A" Then
            editntry.theoldntryTextBox.Text = CStr(cntcListBox.Items.Item(cntcListBox.SelectedIndex))
            editntry.ndxBox.Text = cntcListBox.SelectedIndex.ToString()
        End If
        If abBox.Text = "B" Then
            editntry.theoldntryTextBox.Text = CStr(cntctnmbrListBox.Items.Item(cntctnmbrListBox.SelectedIndex))
            editntry.ndxBox.Text = cntctnmbrListBox.SelectedIndex.ToString()
        End If
    End Sub

    Private Sub SetButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetButton.Click
        ' Checks run in order, and each failing one stops the sub with a message: registration,
        ' then any active call is cancelled through CanButton, then a contact, a reminder mode,
        ' and text or a file to match recrdedCheckBox.
        If Me.paidBox.CheckState = CheckState.Unchecked Then
            MsgBox("You must register to access this feature.")
            Exit Sub
        End If
        If Me.Skype.ActiveCalls.Count > 0 Then
            Me.CanButton.PerformClick()
        End If
        Dim cntcindx As String
        If Me.cntcListBox.SelectedIndex = -1 And Me.cntctnmbrListBox.SelectedIndex = -1 Then
            MsgBox("No contact selected to call")
            Exit Sub
        End If
        If Me.RmdrTypComboBox.SelectedIndex = -1 Then
            MsgBox("Please select reminder mode first under Remind Me.")
            Exit Sub
        End If
        If Me.recrdedCheckBox.CheckState = CheckState.Unchecked And voicebox.Text = "" Then
            MsgBox("Enter text message to read first!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Nothing)
            Exit Sub
        End If
        If Me.recrdedCheckBox.CheckState = CheckState.Checked And fleTextBox.Text = "" Then
            MsgBox("Select media to playback first!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Nothing)
            Exit Sub
        End If

        ' cntcindx is the list letter followed by the selected row, such as "A2" for row 2 of
        ' cntcListBox; sndTimer_Tick reads it back from the end of the entry.
        If Me.abBox.Text = "A" Then
            cntcindx = "A" & Me.cntcListBox.SelectedIndex
        End If
        If Me.abBox.Text = "B" Then
            cntcindx = "B" & Me.cntctnmbrListBox.SelectedIndex
        End If
        ' Weekly entries take an extra day-of-week field, so they are built at weekly.
        If Me.RmdrTypComboBox.Text = "Call Phone Weekly" Then GoTo weekly
        If Me.recrdedCheckBox.CheckState = CheckState.Unchecked Then
            ' Entry layout is picker value, space, mode, space, message, " Voice " and cntcindx,
            ' for example a stamp followed by " Call Phone Daily Hello Voice A2"; the message may
            ' contain spaces, since sndTimer_Tick cuts it between the mode's end and the last
            ' space.
            Me.msgsListBox.Items.Add(Me.DateTimePicker1.Value.ToString() & " " & Me.RmdrTypComboBox.Text & " " & voicebox.Text & " Voice " & cntcindx.ToString)
        End If
        If Me.recrdedCheckBox.CheckState = CheckState.Checked Then
            Me.msgsListBox.Items.Add(Me.DateTimePicker1.Value.ToString() & " " & Me.RmdrTypComboBox.Text & " " & fleTextBox.Text & " Media " & cntcindx.ToString)
        End If
        Exit Sub
' The weekday of the picked date, as DateTimePicker1_ValueChanged shows it in DyOfweekTextBox.
weekly:    Dim dyOfwk As String = DateTimePicker1.Value.DayOfWeek.ToString()
        If Me.recrdedCheckBox.CheckState = CheckState.Unchecked Then
            ' The weekly layout puts the weekday name between mode and message, as in " Call Phone
            ' Weekly Tuesday Hello Voice A2".
            Me.msgsListBox.Items.Add(Me.DateTimePicker1.Value.ToString() & " " & Me.RmdrTypComboBox.Text & " " & dyOfwk & " " & voicebox.Text & " Voice " & cntcindx.ToString)
        End If
        If Me.recrdedCheckBox.CheckState = CheckState.Checked Then
            Me.msgsListBox.Items.Add(Me.DateTimePicker1.Value.ToString() & " " & Me.RmdrTypComboBox.Text & " " & dyOfwk & " " & fleTextBox.Text & " Media " & cntcindx.ToString)
        End If
    End Sub

    Private Sub BrwseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrwseButton.Click
        Dim iopndialog As New OpenFileDialog
        iopndialog.Title = "Sound File for playback"
        If iopndialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.fleTextBox.Text = iopndialog.FileName
            ' Picking a file switches the reminder to media, so SetButton_Click then stores a
            ' Media entry and requires fleTextBox.
            Me.recrdedCheckBox.CheckState = CheckState.Checked
        End If
    End Sub

    Private Sub PlyfileButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlyfileButton.Click
        On Error GoTo Err3
        If File.Exists(fleTextBox.Text) Then
            Dim player As String = "C:\Program Files\Windows Media Player\wmplayer.exe"
            ' The path is wrapped in quotes so that a path containing spaces reaches the player as
            ' a single argument; any error from starting the player goes to Err3 and is cleared.
            Dim text As String = """" & fleTextBox.Text & """"
            System.Diagnostics.Process.Start(player, text & " /normal")
        End If
        Exit Sub
Err3:
        Err.Clear()   'Remove outstanding error 
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' Shows a new About box each time, without waiting for it.
        Dim aboutbxFrm As New AboutBox1
        aboutbxFrm.Show()
    End Sub

    Private Sub lodeTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lodeTimer.Tick
        ' txtLode is a tick counter kept as text; each increment raises txtLode_TextChanged, which
        ' acts at 6 and 7.
        txtLode.Text = CStr(CInt(txtLode.Text) + 1)
    End Sub

    Private Sub txtLode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLode.TextChanged
        Dim timevlue As Integer = CInt(txtLode.Text)
        ' At the sixth count the Skype client is started, but only if it is not already running.
        If timevlue = 6 Then
            If Me.Skype.Client.IsRunning = False Then
                Me.Skype.Client.Start(False, False)
                MsgBox("Skype will be started automatically for you.")
            End If
        End If
        ' At 7 the timer stops and the count returns to "0", which raises this handler again with
        ' a value that matches neither branch.
        If timevlue = 7 Then
            lodeTimer.Stop()
            lodeTimer.Enabled = False
            txtLode.Text = "0"
        End If
    End Sub

    Private Sub sndTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sndTimer.Tick
        If Me.msgsListBox.Items.Count = 0 Then
        Else
            ' Taken once before the loop for the one-time comparison; CurrTime is read again for
            ' each entry. dtTimeTextBox holds the xt of the last tick that found an entry's second.
            Dim xt As String = DateTime.Now.ToString
            If xt = dtTimeTextBox.Text Then Exit Sub
            For Each listitem As Object In Me.msgsListBox.Items           'Begin loop
                Dim list As String = CStr(listitem)
                ' The stamp is taken to end at the first "M" from character 14 on, the AM or PM
                ' designator in a format such as "M/d/yyyy h:mm:ss tt"; tstmpvk is that stamp and
                ' tstmpext is what follows its first space, the time alone, such as "2:30:00 PM".
                Dim tstmpvkcut As Integer = InStr(14, list, "M")
                Dim tstmpvk As String = Microsoft.VisualBasic.Left(list, tstmpvkcut)
                Dim tstmpvklen As Integer = Len(tstmpvk)
                Dim InstrVALUE As Integer = InStr(tstmpvk, " ")
                Dim tstmpVAL As Integer = tstmpvklen - InstrVALUE
                Dim tstmpext As String = Microsoft.VisualBasic.Right(tstmpvk, tstmpVAL)
                ' ToLongTimeString gives the same "h:mm:ss tt" text in such a culture, so the two
                ' are compared as plain strings.
                Dim CurrTime As String = DateTime.Now.ToLongTimeString()
                ' The match is to the second, so an entry fires only on a tick that falls within
                ' its stored second. Ticks come every 700 ms, so two can fall within one second;
                ' the later one has left the sub above, as that second is already handled.
                If CurrTime = tstmpext Then

                    Dim NowDay As String = DateAndTime.Now.DayOfWeek.ToString()
                    '=============================================================================================OOO
                    Dim lgth As Integer = Len(listitem)
                    ' FromMode skips the stamp and its space, so it starts with the mode, as in
                    ' "Call Phone Daily Hello Voice A2".
                    Dim Getlth As Integer = lgth - tstmpvkcut
                    Dim FromMode As String = Microsoft.VisualBasic.Right(listitem, Getlth - 1)
                    ' Every mode name ends in "y", and starting at character 10 passes the "y" of
                    ' "Monday" and "Saturday", so ylcut lands on the mode's last letter: 16 for
                    ' "Call Phone Daily", 13 for "Monday-Friday", 15 for "Saturday-Sunday", 18 for
                    ' "Call One Time Only".
                    Dim ylcut As Integer = InStr(10, FromMode, "y")      'Locate cut index for first y in tstmp
                    Dim DWYpart As String = Microsoft.VisualBasic.Left(FromMode, ylcut)
                    'Get save dateTime 2nd y marker

                    ' indxofy is the last character of the mode (DWYpart) in listitem; for a weekly
                    ' entry it moves on to the "y" that ends the stored weekday.
                    Dim indxofy As Integer = tstmpvkcut + 1 + ylcut
                    If DWYpart = "Call Phone Weekly" Then indxofy = InStr(indxofy + 2, listitem, "y")
                    ' trimmd is the text after indxofy and its space.
                    ' Ending 7 characters before its last space leaves out a suffix like
                    ' " Voice A12": a space, the five-letter kind, a space, the letter and index.
                    Dim gtmsg2 As Integer = lgth - indxofy - 1
                    Dim trimmd As String = Microsoft.VisualBasic.Right(listitem, gtmsg2)
                    ' For trimmd "Hello Voice A2" the last space is at 12, so trimmd3ln is 5 and
                    ' MsgText is "Hello".
                    Dim trimmd3ln As Integer = InStrRev(trimmd, " ") - 7
                    Dim MsgText As String = Microsoft.VisualBasic.Left(trimmd, trimmd3ln)

                    ' The index is all that follows the list letter after the last space.
                    Dim IndexText As String = Microsoft.VisualBasic.Mid(listitem, InStrRev(listitem, " ") + 2)
                    ' For an entry ending "Voice A2", IndexText is "2", KindSuffix is the last 8
                    ' characters "Voice A2", and SoundKind is "Voice"; both kind words have five
                    ' letters, which the fixed 7 depends on.
                    Dim KindSuffix As String = Microsoft.VisualBasic.Right(listitem, 7 + Len(IndexText))
                    Dim SoundKind As String = Microsoft.VisualBasic.Left(KindSuffix, 5)

                    ' The index is the row in the lettered list at the time the entry was made.
                    Dim ContactIndex As Integer = CInt(IndexText)
                    'update listbox to view what user logged as contact name matching user instrution
                    Dim LetterIndex As String = Microsoft.VisualBasic.Right(listitem, 1 + Len(IndexText))
                    ' The character before the index is the list letter from SetButton_Click: "A"
                    ' for cntcListBox, "B" for cntctnmbrListBox.
                    Dim ListLetter As String = Microsoft.VisualBasic.Left(LetterIndex, 1)
                    If ListLetter = "A" Then
                        cntcListBox.SelectedIndex = ContactIndex
                        Me.UsrBox.Text = cntcListBox.SelectedItem.ToString
                    End If
                    ' The number list is set to the row for either letter; with both lists kept
                    ' row for row, this highlights the matching entry, and for "B" the row is set
                    ' again just below.
                    cntctnmbrListBox.SelectedIndex = ContactIndex
                    If ListLetter = "B" Then
                        cntctnmbrListBox.SelectedIndex = ContactIndex
                        Me.UsrBox.Text = cntctnmbrListBox.SelectedItem.ToString
                    End If

                    If ListLetter = "A" Then
                        Dim gtalist As String = CStr(cntcListBox.Items.Item(ContactIndex))
                        Me.CntctTextbox.Text = gtalist
                        UsrBox.Text = gtalist        'update Usr box to dispay contact name
                    End If

                    If ListLetter = "B" Then
                        Dim gtblist As String = CStr(cntctnmbrListBox.Items.Item(ContactIndex))
                        Me.CntctTextbox.Text = gtblist
                        UsrBox.Text = gtblist        'update Usr box to dispay contact name
                    End If

                    Dim MYCLCT As New System.Collections.Specialized.StringCollection
                    Dim MYCLCT2 As New System.Collections.Specialized.StringCollection
                    Dim MYCLCT3 As New System.Collections.Specialized.StringCollection
                    ' These are the day sets for the range modes, each name in title case and
                    ' upper case; NowDay comes from DayOfWeek.ToString, which gives title case,
                    ' and StringCollection.Contains compares exactly.
                    Dim WkdaysArr As String() = New [String](9) {"Monday", "MONDAY", "Tuesday", "TUESDAY", "Wednesday", "WEDNESDAY", "Thursday", "THURSDAY", "Friday", "FRIDAY"}
                    MYCLCT.AddRange(WkdaysArr)
                    Dim WkdaysSatArr As String() = New [String](11) {"Monday", "MONDAY", "Tuesday", "TUESDAY", "Wednesday", "WEDNESDAY", "Thursday", "THURSDAY", "Friday", "FRIDAY", "Saturday", "SATURDAY"}
                    MYCLCT2.AddRange(WkdaysSatArr)
                    Dim WkdaysSunArr As String() = New [String](3) {"Saturday", "SATURDAY", "Sunday", "SUNDAY"}
                    MYCLCT3.AddRange(WkdaysSunArr)

                    ' The hidden boxes are cleared and refilled each time an entry's second
                    ' matches; DyOfweekTextBox gets the mode, not a weekday, and the branches
                    ' below test it, while dtTimeTextBox blocks later ticks in this second.
                    daynowtextBox.Text = ""
                    dtTimeTextBox.Text = ""
                    DyOfweekTextBox.Text = ""
                    sowndtypeTextBox.Text = ""
                    msgTextBox.Text = ""
                    weakleeTextBox.Text = ""


                    daynowtextBox.Text = NowDay
                    dtTimeTextBox.Text = xt
                    DyOfweekTextBox.Text = DWYpart
                    sowndtypeTextBox.Text = SoundKind
                    msgTextBox.Text = MsgText

                    ' weekdycntnt serves weekly entries: for a stamp of 19 to 22 characters the
                    ' mode starts at character 21 to 24, so the first "y" from 35 on ends "Call
                    ' Phone Weekly", and the trimmed rest is cut at its first "y" to give the
                    ' weekday, such as "Tuesday"; other modes do not use it.
                    Dim cntiin As Integer = InStr(35, listitem, "y", CompareMethod.Binary)
                    Dim dydtcntnt As String = Microsoft.VisualBasic.Right(listitem, Microsoft.VisualBasic.Len(listitem) - cntiin)
                    dydtcntnt = Microsoft.VisualBasic.Trim(dydtcntnt)
                    Dim lowendin As Integer = InStr(dydtcntnt, "y", CompareMethod.Binary)
                    Dim weekdycntnt As String = Microsoft.VisualBasic.Left(dydtcntnt, lowendin)
                    weakleeTextBox.Text = weekdycntnt
                    ' A one-time entry needs the full stamp to equal xt, so date as well as time
                    ' must match; this branch does not leave the sub, so the loop goes on to later
                    ' entries.
                    If Me.DyOfweekTextBox.Text = "Call One Time Only" And xt = tstmpvk Then
                        Me.CaulButton.PerformClick()
                        Dim IsMedia As Boolean = False
                        ' Contains("Media") searches the whole entry, so message text containing
                        ' that word also checks the box; for a Voice entry callfone clears it
                        ' again.
                        If listitem.ToString().Contains("Media") Then IsMedia = True
                        If IsMedia = True Then Me.recrdedCheckBox.CheckState = CheckState.Checked
                        callfone()
                    End If
                    '---------------------------------------------------------------------------
                    If Me.DyOfweekTextBox.Text = "Call Phone Weekly" And CurrTime = tstmpext And weekdycntnt = NowDay Then

                        Me.CaulButton.PerformClick()
                        Dim IsMedia As Boolean = False
                        If listitem.ToString().Contains("Media") Then IsMedia = True
                        If IsMedia = True Then Me.recrdedCheckBox.CheckState = CheckState.Checked
                        callfone()
                        Exit Sub
                    End If
                    '---------------------------------------------------------------------------
                    '=============================================================================================OOO
                    If Me.DyOfweekTextBox.Text = "Call Phone Daily" And CurrTime = tstmpext Then
                        Dim IsMedia As Boolean = False
                        If listitem.ToString().Contains("Media") Then IsMedia = True
                        If IsMedia = True Then Me.recrdedCheckBox.CheckState = CheckState.Checked
                        Me.CaulButton.PerformClick()
                        callfone()
                        Exit Sub
                    End If

                    '===================================================================================================
                    If Me.DyOfweekTextBox.Text = "Monday-Friday" And MYCLCT.Contains(NowDay) And CurrTime = tstmpext Then
                        Dim IsMedia As Boolean = False

                        If listitem.ToString().Contains("Media") Then IsMedia = True
                        If IsMedia = True Then Me.recrdedCheckBox.CheckState = CheckState.Checked
                        Me.CaulButton.PerformClick()

                        callfone()

                        Exit Sub

                    End If
                    '===================================================================================================
                    If Me.DyOfweekTextBox.Text = "Monday-Saturday" And MYCLCT2.Contains(NowDay) And CurrTime = tstmpext Then

                        Me.CaulButton.PerformClick()
                        Dim IsMedia As Boolean = False
                        If listitem.ToString().Contains("Media") Then IsMedia = True
                        If IsMedia = True Then Me.recrdedCheckBox.CheckState = CheckState.Checked
                        callfone()
                        Exit Sub
                    End If
                    '==================================================================================================
                    If Me.DyOfweekTextBox.Text = "Saturday-Sunday" And MYCLCT3.Contains(NowDay) And CurrTime = tstmpext Then

                        Me.CaulButton.PerformClick()
                        Dim IsMedia As Boolean = False
                        If listitem.ToString().Contains("Media") Then IsMedia = True
                        If IsMedia = True Then Me.recrdedCheckBox.CheckState = CheckState.Checked
                        callfone()
                        Exit Sub
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Starts sttusTimer; no call is placed here. The firing reminder's message, cut out by
    ''' sndTimer_Tick, goes where the answered call reads it: a Voice entry's text into voicebox
    ''' (and recrdedCheckBox cleared), a Media entry's file into fleTextBox.
    ''' </summary>
    Public Sub callfone()
        ' sowndtypeTextBox and msgTextBox must already hold the values sndTimer_Tick wrote; a kind
        ' other than Voice or Media changes neither box.
        If sowndtypeTextBox.Text = "Media" Then fleTextBox.Text = msgTextBox.Text
        If sowndtypeTextBox.Text = "Voice" Then
            voicebox.Text = msgTextBox.Text
            Me.recrdedCheckBox.CheckState = CheckState.Unchecked
        End If
        Me.sttusTimer.Enabled = True
        Me.sttusTimer.Start()
    End Sub

    Private Sub DaleteAllMouseMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DaleteAllMouseMenu.Click
        ' Clears every pending reminder, after which sndTimer_Tick returns at once on each tick.
        If Me.msgsListBox.Items.Count = 0 Then
            MsgBox("Can't delete items from an empty list!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Nothing)
            Exit Sub
        Else
            Me.msgsListBox.Items.Clear()
        End If

    End Sub

    Private Sub DleteSlctdMouseMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DleteSlctdMouseMenu.Click
        If Me.msgsListBox.SelectedIndex = -1 Then
            MsgBox("Nothing selected to delete!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Nothing)
            Exit Sub
        Else
            ' Removes only the selected reminder, which sndTimer_Tick no longer sees from its next
            ' tick.
            Me.msgsListBox.Items.RemoveAt(msgsListBox.SelectedIndex)
        End If
    End Sub

    Private Sub OvrtxtTime_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OvrtxtTime.TextChanged
        ' Counts are ignored while lodeTimer runs. ovrlimitTimer_Tick adds one per tick, and at 60
        ' the call is cancelled, the status timer stopped and msgForm shown; resetting to "0"
        ' re-enters this handler, which then matches nothing.
        If Me.lodeTimer.Enabled = True Then Exit Sub
        Dim timevlue As Integer = CInt(OvrtxtTime.Text)
        If Me.OvrtxtTime.Text = "60" Then
            Me.ovrlimitTimer.Stop()
            Me.ovrlimitTimer.Enabled = False
            Me.OvrtxtTime.Text = "0"
            Me.CanButton.PerformClick()
            Me.sttusTimer.Enabled = False
            Me.sttusTimer.Stop()
            Me.ndCheckBox.CheckState = CheckState.Checked
            Dim ShwMsgForm As New msgForm
            ShwMsgForm.Show()
        End If
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Kills only the first process whose name is exactly "Skype", then returns.
        Dim ProcsArr As Process() = Process.GetProcesses
        For Each ProcessFromArr As Process In ProcsArr
            If ProcessFromArr.ProcessName = "Skype" Then
                ProcessFromArr.Kill()
                Exit Sub
            End If
        Next
    End Sub

    Private Sub DateTimePicker1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DateTimePicker1.MouseDown

    End Sub


    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged

        DateTimePicker1.Update()
        ' Only a change of date, not of time alone, updates crrntdatTextBox and shows the message;
        ' CDate needs crrntdatTextBox to hold a date already.
        If Not DateTimePicker1.Value.Date = CDate(crrntdatTextBox.Text) Then
            crrntdatTextBox.Text = DateTimePicker1.Value.Date
            MsgBox("Date time currently:" & vbCrLf & DateTimePicker1.Value.ToString())
        End If
        ' The weekday that SetButton_Click stores for weekly entries.
        DyOfweekTextBox.Text = DateTimePicker1.Value.Date.DayOfWeek.ToString()
    End Sub

    Private Sub crrentdayTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles crrentdayTimer.Tick
        ' Keeps daynowtextBox on today's name between reminders; sndTimer_Tick also writes to it.
        Me.daynowtextBox.Text = DateAndTime.Now.DayOfWeek.ToString()
    End Sub

    Private Sub ovrlimitTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ovrlimitTimer.Tick
        Me.OvrtxtTime.Text = CStr(CInt(Me.OvrtxtTime.Text) + 1)
    End Sub

    Private Sub autostrtComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles autostrtComboBox.SelectedIndexChanged

        ' Index 0 leaves autostrtCheckBox unchecked after briefly setting it to checked; index 1
        ' leaves it checked.
        If Me.autostrtComboBox.SelectedIndex = 0 Then
            Me.autostrtCheckBox.CheckState = CheckState.Checked
            MsgBox("Auto-Start is off", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Nothing)
            Me.autostrtCheckBox.CheckState = CheckState.Unchecked
        ElseIf Me.autostrtComboBox.SelectedIndex = 1 Then
            MsgBox("Auto-Start is on", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Nothing)
            Me.autostrtCheckBox.CheckState = CheckState.Checked
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' txtTime is another counter held as text, raised by one each tick; CInt needs it to hold
        ' a number.
        Dim txtvalue As String = txtTime.Text
        Dim timevlue As Integer = CInt(txtvalue)
        Dim cntAction As Integer = timevlue + 1
        txtTime.Text = CStr(cntAction)
    End Sub

End Class
