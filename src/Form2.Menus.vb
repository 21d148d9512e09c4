Imports System.IO
Imports System.Net.Dns
Imports System.Net
Imports System.Threading
Imports System.Speech.Synthesis
Imports System.Media
Imports System.Speech.Synthesis.SpeechSynthesizer
Imports System.Speech.Synthesis.InstalledVoice
Imports Microsoft.Win32
Imports System.Globalization
Imports System
Imports System.Collections.ObjectModel

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every close attempt. A checked ndCheckBox bypasses both the question and the saving
    ''' of msgsListBox to Contact Calls.txt, so whatever is in the list is dropped.
    ''' </summary>
    Private Sub Form2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If ndCheckBox.CheckState = CheckState.Checked Then

        Else
            Dim exitprompt As String
            Dim exitresponse As MsgBoxResult
            Dim style As MsgBoxStyle
            Dim title As String
            exitprompt = "Are you sure you want to exit?" & vbCrLf & "Scheduled calls can't be made if" & vbCrLf & "Skype Call Reminder isn't running."
            title = "Exit Skype Call Reminder?"
            style = MsgBoxStyle.YesNo
            ' With YesNo the answer is Yes or No; No sets e.Cancel so the window stays open and
            ' nothing is written.
            exitresponse = MsgBox(exitprompt, style, title)
            If exitresponse = MsgBoxResult.No Then
                e.Cancel = True
            Else

                If exitresponse = MsgBoxResult.Yes Then

                    ' With no reminders left the previous Contact Calls.txt is deleted, so none come
                    ' back at the next start; End stops the process at once.
                    If msgsListBox.Items.Count = 0 Then
                        ' File.Delete raises no error when the file is already absent, so an empty
                        ' list with no saved file still reaches End.
                        File.Delete("C:\Program Files\Skype Call Reminder\Contact Calls.txt")
                        End
                    End If

                    ' FreeFile hands out an unused file number for the FileOpen/PrintLine calls;
                    ' OpenMode.Output creates the file or truncates the old one, so the saved list
                    ' replaces the previous reminders instead of adding to them.
                    Dim Writer As Integer
                    Writer = FreeFile()
                    FileOpen(Writer, "C:\Program Files\Skype Call Reminder\Contact Calls.txt", OpenMode.Output)

                    Dim myCollection As Object
                    ' Each item is written as its ToString text on its own line, the
                    ' one-entry-per-line form that lodscheduledcalls reads back into msgsListBox
                    ' at the next load.
                    For Each myCollection In msgsListBox.Items
                        PrintLine(Writer, myCollection.ToString)
                    Next myCollection

                    ' Closing the file number flushes and frees it before End terminates the
                    ' process; End runs in both Yes branches, so answering Yes ends the whole
                    ' application, not just this form.
                    FileClose(Writer)
                End If
                End
            End If
        End If
    End Sub

    Private Sub autostrtCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles autostrtCheckBox.CheckedChanged
        ' While lodeTimer is enabled, toggling autostrtCheckBox leaves the Run key untouched; only
        ' changes made with the timer stopped add or remove the startup entry.
        If lodeTimer.Enabled = True Then

        Else
            If autostrtCheckBox.CheckState = CheckState.Checked Then
                Windowsstart()
            ElseIf autostrtCheckBox.CheckState = CheckState.Unchecked Then
                nowindowstart()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes a value named "Skype Call Reminder" under the current user's Run key, pointing at the
    ''' fixed install path of the executable; Windows launches entries in this key when that user
    ''' logs on. OpenSubKey with True opens the key for writing, and SetValue replaces any existing
    ''' value of that name.
    ''' </summary>
    Public Sub Windowsstart()
        Dim reg As RegistryKey
        reg = Registry.CurrentUser.OpenSubKey("SOFTWARE\\Microsoft\Windows\\CurrentVersion\\Run", True)
        reg.SetValue("Skype Call Reminder", "C:\Program Files\Skype Call Reminder\Skype Call Reminder.exe")
        reg.Close()
    End Sub

    ''' <summary>
    ''' Removes the startup value written by Windowsstart. A missing Run key is skipped quietly, but
    ''' the one-argument DeleteValue raises an error when the key exists without that value.
    ''' </summary>
    Public Sub nowindowstart()
        Dim reg As RegistryKey
        reg = Registry.CurrentUser.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run", True)

        If reg Is Nothing Then

        Else
            reg.DeleteValue("Skype Call Reminder")
            reg.Close()
        End If
    End Sub

    ''' <summary>
    ''' Resolves this machine's host name and returns the text form of the first address the
    ''' resolver lists for it, rebuilt from that entry's numeric Address. With several adapters,
    ''' which address comes back depends only on the resolver's order. Form2_Load puts the result in
    ''' usrIPaddrssBox, the text lodiplist looks for in List.txt.
    ''' </summary>
    Public Shared Function GetIPAddress() As String
        Dim sHostName As String = System.Net.Dns.GetHostName()
        Dim ipE As System.Net.IPHostEntry
        Dim ipA As System.Net.IPAddress
        Dim sIPAddress As String
        Dim strIpAddress As String

        ipE = System.Net.Dns.GetHostByName(sHostName)
        ipA = New System.Net.IPAddress(ipE.AddressList(0).Address)
        sIPAddress = ipA.ToString

        ipE = Nothing
        ' Assigning to the function name sets the return value; strIpAddress only receives a copy
        ' of the text.
        GetIPAddress = sIPAddress
        strIpAddress = GetIPAddress.ToString
    End Function


    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ipAddress As String = GetIPAddress.ToString
        usrIPaddrssBox.Text = ipAddress

        ' Loads reminders saved by Form2_FormClosing back into msgsListBox; with no saved file the
        ' list simply starts empty.
        lodscheduledcalls()

        RmdrTypComboBox.Height = 19
        ' Shows only the date part of the picker's current value, turned into text by the implicit
        ' String conversion.
        crrntdatTextBox.Text = DateTimePicker1.Value.Date

        ' Fills cntctnmbrListBox from List1.txt and cntcListBox from List2.txt, row for row.
        lodecontacts()

        ' With no installed voice for the current culture the list stays empty.
        Dim VoiceList As ReadOnlyCollection(Of InstalledVoice) = p_objSynth.GetInstalledVoices(CultureInfo.CurrentCulture)
        Dim voice As VoiceInfo = Nothing
        Dim installed_voice As InstalledVoice
        For Each installed_voice In VoiceList
            voice = installed_voice.VoiceInfo
            ' Only voice names go into the combo box; PlyvoiceButton_Click passes the combo text
            ' back to SelectVoice, so entries must stay exact installed names.
            Me.VoisisComboBox.Items.Add(voice.Name.ToString)
        Next

        ' Picks the first voice when none is selected; with zero installed voices the combo stays
        ' empty and unselected.
        If VoisisComboBox.SelectedIndex = -1 And VoiceList.Count > 0 Then
            VoisisComboBox.SelectedIndex = 0
        End If

        PlyvoiceButton.BackColor = Color.ForestGreen
        PlyfileButton.BackColor = Color.ForestGreen
        CaulButton.BackColor = Color.ForestGreen
        CanButton.BackColor = Color.DeepPink
        BrwseButton.BackColor = Color.DarkMagenta
        SetButton.BackColor = Color.Aquamarine

        'center immobile layout elements
        GroupBox1.Left = Me.Width \ 2 - GroupBox1.Width / 2 - 20
        ' In the GroupBox1.Left line above, Width \ 2 is integer division while GroupBox1.Width /
        ' 2 is a floating result rounded on assignment; with an 800-pixel form and a 400-pixel
        ' group box, Left becomes 400 - 200 - 20 = 180, and the controls below share that left
        ' edge.
        Label1.Left = GroupBox1.Left
        fleTextBox.Left = GroupBox1.Left
        BrwseButton.Left = GroupBox1.Left
        ' Centres each play button on the group box, shifted 5 pixels left: with the group box at
        ' 180 and 400 wide and an 80-pixel button, Left = 180 + 200 - 5 - 40 = 335.
        PlyvoiceButton.Left = GroupBox1.Left + GroupBox1.Width / 2 - 5 - PlyvoiceButton.Width / 2
        PlyfileButton.Left = GroupBox1.Left + GroupBox1.Width / 2 - 5 - PlyfileButton.Width / 2
        voicebox.Left = GroupBox1.Left
        recrdedCheckBox.Left = GroupBox1.Left
        msgsListBox.Left = GroupBox1.Left
        RmdrTypComboBox.Left = msgsListBox.Left + 1
        ' Right-aligns SetButton with msgsListBox's right edge, while RmdrTypComboBox and
        ' DateTimePicker1 sit side by side from its left edge, one pixel in and one pixel apart.
        SetButton.Left = msgsListBox.Left + msgsListBox.Width - SetButton.Width
        DateTimePicker1.Left = msgsListBox.Left + RmdrTypComboBox.Width + 1
        ' Places Label2 and repeteBox as a pair whose right end meets GroupBox1's right edge;
        ' repeteBox starts exactly where Label2 ends.
        Label2.Left = GroupBox1.Left + GroupBox1.Width - (Label2.Width + repeteBox.Width)
        repeteBox.Left = Label2.Left + Label2.Width

        ' ImprtMenu_Click makes the same IsRunning check before reading the friends list.
        If Skype.Client.IsRunning = False Then
            Skype.Client.Start()
            MsgBox("Skype will be started automatically for you.")
        Else

        End If
    End Sub

    Public Sub lodiplist()
        ' A missing List.txt only shows an error and returns, leaving paidBox as it was.
        If System.IO.File.Exists("C:\Program Files\Skype Call Reminder\List.txt") = False Then
            MsgBox("You must allow access to C:\Program Files\Skype Call Reminder to continue!", MsgBoxStyle.Critical)
        Else


            Dim sr As StreamReader = New StreamReader("C:\Program Files\Skype Call Reminder\List.txt")
            Dim myAge As Integer
            Dim myiplist As String

            myAge = 0
            myiplist = ""

            ' Reads List.txt until a line equals usrIPaddrssBox.Text. A match closes the reader
            ' and jumps to exit1, skipping the lines after the loop; myAge counts the lines passed
            ' before it. Because myiplist starts as "", an empty usrIPaddrssBox skips the loop at
            ' once.
            Do Until myiplist = usrIPaddrssBox.Text.ToString

                myiplist = sr.ReadLine()
                If myiplist Is Nothing Then Exit Do
                If myiplist.ToString = Me.usrIPaddrssBox.Text.ToString Then
                    sr.Close()
                    GoTo exit1

                Else
                    myAge = myAge + 1
                End If
            Loop

            ' Reached when the file ends without a match or the address box is empty: paidBox,
            ' which SavCrrntMenu_Click tests, is unchecked and End then stops the whole process.
            paidBox.CheckState = CheckState.Unchecked

            End
        End If
exit1:
    End Sub

    Public Sub lodscheduledcalls()

        Dim mydate As String


        If System.IO.File.Exists("C:\Program Files\Skype Call Reminder\Contact Calls.txt") = False Then

        Else
            ' Each line of Contact Calls.txt becomes one msgsListBox entry in file order, blank
            ' lines included; the list is appended to, not cleared, so a second call adds every
            ' entry again.
            Dim ccr As StreamReader = New StreamReader("C:\Program Files\Skype Call Reminder\Contact Calls.txt")
            Do Until ccr.EndOfStream
                mydate = ccr.ReadLine()
                msgsListBox.Items.Add(mydate)
            Loop
            ccr.Close()
        End If

    End Sub

    ''' <summary>
    ''' Reads List1.txt into cntctnmbrListBox and List2.txt into cntcListBox, one line per item,
    ''' appending to what is already there. The two files need matching line counts and order, since
    ''' the selection handlers pair the lists by index. When List1.txt is missing, List2.txt is not
    ''' read either; when only List2.txt is missing, the number list is filled alone.
    ''' </summary>
    Public Sub lodecontacts()

        Dim mycontact1 As String
        Dim mycontact2 As String

        If System.IO.File.Exists("C:\Program Files\Skype Call Reminder\List1.txt") = False Then

            GoTo exit1
        Else

            Dim mc1 As StreamReader = New StreamReader("C:\Program Files\Skype Call Reminder\List1.txt")

            Do Until mc1.EndOfStream
                mycontact1 = mc1.ReadLine()
                cntctnmbrListBox.Items.Add(mycontact1)

            Loop
            mc1.Close()
        End If

        If System.IO.File.Exists("C:\Program Files\Skype Call Reminder\List2.txt") = False Then

            GoTo exit1
        Else

            Dim mc2 As StreamReader = New StreamReader("C:\Program Files\Skype Call Reminder\List2.txt")

            Do Until mc2.EndOfStream
                mycontact2 = mc2.ReadLine()
                cntcListBox.Items.Add(mycontact2)

            Loop
            mc2.Close()

        End If

exit1:
    End Sub

    ''' <summary>
    ''' Each click opens a new, separate MsgFrm window; earlier ones stay open.
    ''' </summary>
    Private Sub MessageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MessageToolStripMenuItem.Click
        Dim M As MsgFrm = New MsgFrm
        M.Show()
    End Sub

    '-----------------------------------------------------------------------------

    Private Sub cntctnmbrListBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cntctnmbrListBox.MouseDown
        ' abBox marks which list the mouse last went down on; the SelectedIndexChanged handlers
        ' copy into UsrBox only from the list it names.
        abBox.Text = "B"
    End Sub

    ''' <summary>
    ''' Mirroring the index makes the other list raise its own SelectedIndexChanged, which sets this
    ''' list back to the index it already has, so the exchange stops there. With abBox "B",
    ''' selecting row 3 here moves cntcListBox to row 3 and UsrBox receives row 3 of
    ''' cntctnmbrListBox; a keyboard change made while abBox is "A" puts the name in UsrBox instead.
    ''' </summary>
    Private Sub cntctnmbrListBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cntctnmbrListBox.SelectedIndexChanged
        cntcListBox.SelectedIndex = cntctnmbrListBox.SelectedIndex
        If abBox.Text = "B" Then
            UsrBox.Text = cntctnmbrListBox.SelectedItem
        End If
    End Sub

    '-----------------------------------------------------------------------------

    Private Sub cntcListBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cntcListBox.MouseDown
        abBox.Text = "A"
    End Sub

    ''' <summary>
    ''' Mirror image of cntctnmbrListBox_SelectedIndexChanged: with abBox "A", UsrBox receives the
    ''' display name, not the handle or number.
    ''' </summary>
    Private Sub cntcListBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cntcListBox.SelectedIndexChanged
        cntctnmbrListBox.SelectedIndex = cntcListBox.SelectedIndex
        If abBox.Text = "A" Then
            UsrBox.Text = cntcListBox.SelectedItem
        End If
    End Sub

    '-----------------------------------------------------------------------------

    Private Sub ImprtContctsMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Appends each friend's handle and full name to the two lists in step, keeping them
        ' index-aligned; unlike ImprtMenu_Click it neither clears the lists first nor checks that
        ' the client is running, so repeated runs add duplicates.
        Dim c As SKYPE4COMLib.User
        For Each c In AxSkype1.Friends
            Me.cntctnmbrListBox.Items.Add(c.Handle.ToString)
            Me.cntcListBox.Items.Add(c.FullName.ToString)
            c = Nothing
        Next

    End Sub

    Private Sub CaullMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CaullMenuItem.Click
        ' SelectedIndex -1 means nothing is selected, and the call is refused before any client
        ' action.
        If cntctnmbrListBox.SelectedIndex = -1 Then
            MsgBox("You must select a contact first.", vbInformation)

        Else

            Dim str As String
            Dim myDigit1, myDigit2, myDigit3, myDigit4, myDigit5, myDigit6, myDigit7, myDigit8, myDigit9, myDigit10, myDigit11 As String

            Dim selectedHandle As String
            Dim lgthusrbox As Integer


            selectedHandle = cntctnmbrListBox.SelectedItem.ToString
            ' A handle not starting with "+" goes to PlaceCall after the contacts tab opens and a
            ' 500 ms pause on the form's thread.
            If Strings.Left(selectedHandle, 1) <> "+" Then
                UsrBox.Text = cntcListBox.SelectedItem.ToString
                Skype.Client.OpenContactsTab()
                Thread.Sleep(500)
                ' PlaceCall gets the selected handle; UsrBox shows the name at the same index.
                Skype.PlaceCall(selectedHandle, "", "", "")
            Else
                ' The dial-pad path needs exactly 12 characters in UsrBox, "+" plus 11; any other
                ' length stops here with no key pressed.
                If Len(UsrBox.Text) <> 12 Then
                    MsgBox("Phone number should start with plus followed by 11 digits" & vbNewLine & "Example:+1(123)123-4567", MsgBoxStyle.Critical)
                    Exit Sub
                End If
                'alios open dial "token" of skype-dialpad tab
                Skype.Client.OpenDialpadTab()

                '1) pathma - dianei to + (me to platy token na apevita manual clicks sto dialpad tab dokimazontas na autodialei to forma an den yparxei + ston 
                'arithmo p dialarei o xristis)

                Skype.Client.ButtonPressed("+")
                Skype.Client.ButtonReleased("+")
                ' Each key is a press and release followed by a 300 ms Thread.Sleep on the form's
                ' thread; "+", eleven digits and "YES" with its 2000 ms pause add up to 300 + 3300
                ' + 2000 = 5600 ms during which the window does not respond.
                Thread.Sleep(300)

                'string manipulation--------------
                str = UsrBox.Text
                ' The digits come from UsrBox, not from selectedHandle, so UsrBox must hold the
                ' selected number, 12 characters long as checked above.
                lgthusrbox = Len(UsrBox.Text)

                '2) diaireitai o arithmos me to string kai diaireitai st'arithmisi (Left(selectedHandle, 1)) ftanei eos mexri to deksi noumero p apomenei
                '= Right(UsrBox.Text, lgthusrbox - 1)) kai h epomenh entolh afairei to str.right(UsrBox.Text, lgthusrbox - 1
                str = Strings.Right(str, lgthusrbox - 1)

                '3) pathma - dianei to deksi noumero toy arithmoy
                myDigit1 = Strings.Left(str, 1)

                Skype.Client.ButtonPressed(myDigit1)
                Skype.Client.ButtonReleased(myDigit1)
                Thread.Sleep(300)


                'to deksi noumero twraei ginetai toy arithmoy, edw th shmeioni pou apothikeyetai sthn 
                'proigoymenh metavliti kai h epomenh th diaireitai. 
                'epanalambanetai me palia logika - kwdika.
                str = Strings.Right(str, lgthusrbox - 2)

                ' Each step keeps the last lgthusrbox - k characters and presses the first of
                ' them; for "+30210123456" (12 characters) the ten steps press 3,0,2,1,0,1,2,3,4,5
                ' and myDigit11 then presses 6.
                myDigit2 = Strings.Left(str, 1)

                Skype.Client.ButtonPressed(myDigit2)
                Skype.Client.ButtonReleased(myDigit2)
                Thread.Sleep(300)

                str = Strings.Right(str, lgthusrbox - 3)

                myDigit3 = Strings.Left(str, 1)

                Skype.Client.ButtonPressed(myDigit3)
                Skype.Client.ButtonReleased(myDigit3)
                Thread.Sleep(300)


                str = Strings.Right(str, lgthusrbox - 4)

                myDigit4 = Strings.Left(str, 1)
                Skype.Client.ButtonPressed(myDigit4)
                Skype.Client.ButtonReleased(myDigit4)
                Thread.Sleep(300)


                str = Strings.Right(str, lgthusrbox - 5)

                myDigit5 = Strings.Left(str, 1)
                Skype.Client.ButtonPressed(myDigit5)
                Skype.Client.ButtonReleased(myDigit5)
                Thread.Sleep(300)

                str = Strings.Right(str, lgthusrbox - 6)

                myDigit6 = Strings.Left(str, 1)
                Skype.Client.ButtonPressed(myDigit6)
                Skype.Client.ButtonReleased(myDigit6)
                Thread.Sleep(300)


                str = Strings.Right(str, lgthusrbox - 7)

                myDigit7 = Strings.Left(str, 1)
                Skype.Client.ButtonPressed(myDigit7)
                Skype.Client.ButtonReleased(myDigit7)
                Thread.Sleep(300)


                str = Strings.Right(str, lgthusrbox - 8)

                myDigit8 = Strings.Left(str, 1)
                Skype.Client.ButtonPressed(myDigit8)
                Skype.Client.ButtonReleased(myDigit8)
                Thread.Sleep(300)


                str = Strings.Right(str, lgthusrbox - 9)

                myDigit9 = Strings.Left(str, 1)
                Skype.Client.ButtonPressed(myDigit9)
                Skype.Client.ButtonReleased(myDigit9)
                Thread.Sleep(300)

                str = Strings.Right(str, lgthusrbox - 10)

                myDigit10 = Strings.Left(str, 1)
                Skype.Client.ButtonPressed(myDigit10)
                Skype.Client.ButtonReleased(myDigit10)
                Thread.Sleep(300)
                'h str = Right(str, lgthusrbox - 10) dinei ena noymero pou enos einai to zitoymeno (epomenh entoli)
                'anti gia auto, xrisimopoioump k ena allo noumero pou den einai to zitoymeno


                myDigit11 = Strings.Right(str, 1)

                ' Ten digit steps plus myDigit11 press the eleven digits after "+".
                Skype.Client.ButtonPressed(myDigit11)
                Skype.Client.ButtonReleased(myDigit11)
                Thread.Sleep(300)

                ' After the eleven digits, the "YES" key is pressed, then a 2000 ms pause comes
                ' before sttusTimer starts.
                Skype.Client.ButtonPressed("YES")
                Skype.Client.ButtonReleased("YES")
                Thread.Sleep(2000)

                ' Only the dial-pad path starts sttusTimer and enables CaulButton; the PlaceCall
                ' path leaves both as they were.
                sttusTimer.Enabled = True
                sttusTimer.Start()

                CaulButton.Enabled = True

            End If
        End If
    End Sub

    '-----------------------------------------------------------------------------

    Private Sub PlyvoiceButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlyvoiceButton.Click
        ' SelectVoice takes the name exactly as Form2_Load listed it in VoisisComboBox; SpeakAsync
        ' returns at once and speaks voicebox.Text in the background, so the form keeps responding
        ' while it plays.
        p_objSynth.SelectVoice(VoisisComboBox.Text)
        p_objSynth.SpeakAsync(voicebox.Text)
    End Sub

    '-----------------------------------------------------------------------------

    Private Sub ImprtMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprtMenu.Click
        ' If the client is not running it is started and the import stops, so the user must click
        ' again once it has loaded.
        If Skype.Client.IsRunning = False Then
            Skype.Client.Start()
            MsgBox("You must wait for Skype to load and then try again.")
        Else
            ' Both lists are cleared together so the reimported handles and names start
            ' index-aligned from row 0.
            If cntcListBox.Items.Count <> 0 Then
                cntcListBox.Items.Clear()
            End If

            If cntctnmbrListBox.Items.Count <> 0 Then
                cntctnmbrListBox.Items.Clear()
            End If

            ' From here any error while reading Friends jumps to err1; rows already added stay in
            ' both lists, so an interrupted import can hold fewer rows than there are friends.
            On Error GoTo err1

            Dim c As SKYPE4COMLib.User
            For Each c In AxSkype1.Friends
                Me.cntctnmbrListBox.Items.Add(c.Handle.ToString)
                Me.cntcListBox.Items.Add(c.FullName.ToString)
                c = Nothing
            Next

            Exit Sub
err1:
            MsgBox("Error. If Skype has been restarted recently" & vbCrLf & "You must wait for it to load contacts first.")
            Err.Clear()
            Exit Sub

        End If
    End Sub

    '-----------------------------------------------------------------------------

    Private Sub EndCallMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndCallMenu.Click
        On Error GoTo err1

        ' Ends the call at index 1 of ActiveCalls.
        AxSkype1.ActiveCalls.Item(1).Finish()

        Exit Sub
err1:
        Err.Clear()

        ' Any failure here, including having no call to end, restarts the whole application;
        ' ndCheckBox lets the window close without the exit prompt, as before the restart notice.
        ndCheckBox.CheckState = CheckState.Checked
        ' Application.Restart closes the forms and starts a new instance; because FormClosing sees
        ' ndCheckBox checked, msgsListBox is not saved to Contact Calls.txt on this path.
        Application.Restart()

    End Sub

    '-----------------------------------------------------------------------------

    Private Sub SavCrrntMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SavCrrntMenu.Click

        ' Saving contacts is gated by paidBox, which lodiplist unchecks when this machine's
        ' address is not found in List.txt.
        If paidBox.CheckState = CheckState.Unchecked Then
            MsgBox("You must register to access this feature.")
        Else
            Dim cntcwriter As Integer = FreeFile()
            ' Names go to List2.txt and handles or numbers to List1.txt, the pairing lodecontacts
            ' reads back; OpenMode.Output overwrites each file, and an empty list leaves an empty
            ' file.
            FileOpen(cntcwriter, "C:\Program Files\Skype Call Reminder\List2.txt", OpenMode.Output)

            Dim myCollection As Object
            For Each myCollection In cntcListBox.Items
                PrintLine(cntcwriter, myCollection.ToString)
            Next myCollection

            FileClose(cntcwriter)


            ' FreeFile is called again after the first file is closed, so the same number may be
            ' handed out again.
            Dim cntctnmbrwriter As Integer = FreeFile()
            FileOpen(cntctnmbrwriter, "C:\Program Files\Skype Call Reminder\List1.txt", OpenMode.Output)

            For Each myCollection In cntctnmbrListBox.Items
                PrintLine(cntctnmbrwriter, myCollection.ToString)
            Next myCollection

            FileClose(cntctnmbrwriter)

        End If
    End Sub

    '-----------------------------------------------------------------------------

    Private Sub CaulContactMowseMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CaulContactMowseMenu.Click

        ' Repeats CaullMenuItem_Click step for step, including the 12-character UsrBox check, key
        ' timing and sttusTimer start, so a change to the dialling sequence has to be made in both
        ' handlers.
        If cntctnmbrListBox.SelectedIndex = -1 Then
            MsgBox("You must select a contact first.", vbInformation)

        Else

            Dim str As String
            Dim myDigit1, myDigit2, myDigit3, myDigit4, myDigit5, myDigit6, myDigit7, myDigit8, myDigit9, myDigit10, myDigit11 As String

            Dim selectedHandle As String
            Dim lgthusrbox As Integer


            selectedHandle = cntctnmbrListBox.SelectedItem.ToString
            If Strings.Left(selectedHandle, 1) <> "+" Then
                UsrBox.Text = cntcListBox.SelectedItem.ToString
                Skype.Client.OpenContactsTab()
                Thread.Sleep(500)
                Skype.PlaceCall(selectedHandle, "", "", "")
            Else
                If Len(UsrBox.Text) <> 12 Then
                    MsgBox("Phone number should start with plus followed by 11 digits" & vbNewLine & "Example:+1(123)123-4567", MsgBoxStyle.Critical)
                    Exit Sub
                End If
                'alios open dial "token" of skype-dialpad tab
                Skype.Client.OpenDialpadTab()

                '1) pathma - dianei to + (me to platy token na apevita manual clicks sto dialpad tab dokimazontas na autodialei to forma an den yparxei + ston 
                'arithmo p dialarei o xristis)

                Skype.Client.ButtonPressed("+")
                Skype.Client.ButtonReleased("+")
                Thread.Sleep(300)

                'string manipulation--------------
                str = UsrBox.Text
                ' Each later step keeps the last lgthusrbox - k characters and takes the first, so
                ' the keys pressed are characters 2 to 11 of UsrBox in order, with myDigit11
                ' supplying character 12.
                lgthusrbox = Len(UsrBox.Text)

                '2) diaireitai o arithmos me to string kai diaireitai st'arithmisi (Left(selectedHandle, 1)) ftanei eos mexri to deksi noumero p apomenei
                '= Right(UsrBox.Text, lgthusrbox - 1)) kai h epomenh entolh afairei to str.right(UsrBox.Text, lgthusrbox - 1
                str = Strings.Right(str, lgthusrbox - 1)

                '3) pathma - dianei to deksi noumero toy arithmoy
                myDigit1 = Strings.Left(str, 1)

                Skype.Client.ButtonPressed(myDigit1)
                Skype.Client.ButtonReleased(myDigit1)
                Thread.Sleep(300)


                'to deksi noumero twraei ginetai toy arithmoy, edw th shmeioni pou apothikeyetai sthn 
                'proigoymenh metavliti kai h epomenh th diaireitai. 
                'epanalambanetai me palia logika - kwdika.
                str = Strings.Right(str, lgthusrbox - 2)

                myDigit2 = Strings.Left(str, 1)

                Skype.Client.ButtonPressed(myDigit2)
                Skype.Client.ButtonReleased(myDigit2)
                Thread.Sleep(300)

                str = Strings.Right(str, lgthusrbox - 3)

                myDigit3 = Strings.Left(str, 1)

                Skype.Client.ButtonPressed(myDigit3)
                Skype.Client.ButtonReleased(myDigit3)
                Thread.Sleep(300)


                str = Strings.Right(str, lgthusrbox - 4)

                myDigit4 = Strings.Left(str, 1)
                Skype.Client.ButtonPressed(myDigit4)
                Skype.Client.ButtonReleased(myDigit4)
                Thread.Sleep(300)


                str = Strings.Right(str, lgthusrbox - 5)

                myDigit5 = Strings.Left(str, 1)
                Skype.Client.ButtonPressed(myDigit5)
                Skype.Client.ButtonReleased(myDigit5)
                Thread.Sleep(300)

                str = Strings.Right(str, lgthusrbox - 6)

                myDigit6 = Strings.Left(str, 1)
                Skype.Client.ButtonPressed(myDigit6)
                Skype.Client.ButtonReleased(myDigit6)
                Thread.Sleep(300)


                str = Strings.Right(str, lgthusrbox - 7)

                myDigit7 = Strings.Left(str, 1)
                Skype.Client.ButtonPressed(myDigit7)
                Skype.Client.ButtonReleased(myDigit7)
                Thread.Sleep(300)


                str = Strings.Right(str, lgthusrbox - 8)

                myDigit8 = Strings.Left(str, 1)
                Skype.Client.ButtonPressed(myDigit8)
                Skype.Client.ButtonReleased(myDigit8)
                Thread.Sleep(300)


                str = Strings.Right(str, lgthusrbox - 9)

                myDigit9 = Strings.Left(str, 1)
                Skype.Client.ButtonPressed(myDigit9)
                Skype.Client.ButtonReleased(myDigit9)
                Thread.Sleep(300)

                str = Strings.Right(str, lgthusrbox - 10)

                myDigit10 = Strings.Left(str, 1)
                Skype.Client.ButtonPressed(myDigit10)
                Skype.Client.ButtonReleased(myDigit10)
                Thread.Sleep(300)
                'h str = Right(str, lgthusrbox - 10) dinei ena noymero pou enos einai to zitoymeno (epomenh entoli)
                'anti gia auto, xrisimopoioump k ena allo noumero pou den einai to zitoymeno


                myDigit11 = Strings.Right(str, 1)

                ' After the tenth step str holds two characters; myDigit10 took the first, and
                ' Right(str, 1) gives the second, the twelfth character of UsrBox.
                Skype.Client.ButtonPressed(myDigit11)
                Skype.Client.ButtonReleased(myDigit11)
                Thread.Sleep(300)

                Skype.Client.ButtonPressed("YES")
                Skype.Client.ButtonReleased("YES")
                Thread.Sleep(2000)

                sttusTimer.Enabled = True
                sttusTimer.Start()

                CaulButton.Enabled = True

            End If
        End If
    End Sub
End Class
