Imports System.IO
Imports System.Net
Imports Microsoft.Win32

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Public Enum TConnectionStatus
        conUnknown = -1
        conOffline = 0
        conConnecting = 1
        conPausing = 2
        conOnline = 3
    End Enum

    ''' <summary>
    ''' Timer1_Tick adds one to txtTime on each tick, so this handler runs once per count. Count 5
    ''' runs the registration lookup. Count 10 or more stops counting if paidBox is checked by then.
    ''' For an unchecked box, count 900 shows the notice and count 930 ends the program.
    ''' </summary>
    Private Sub txtTime_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTime.TextChanged
        ' CInt throws on text that is not a whole number, so txtTime must only ever hold the count
        ' written by Timer1_Tick.
        Dim seconds As Integer = CInt(txtTime.Text)
        If seconds = 5 Then
            ' This runs only at count 5. A successful remote lookup here checks paidBox before
            ' count 10 arrives.
            checkforuser()
        End If
        ' Using >= instead of = means a paidBox checked after count 10 still stops the timer on
        ' the next count. For a registered run the 900 and 930 branches are never reached.
        If seconds >= 10 And paidBox.CheckState = CheckState.Checked Then
            Timer1.Stop()
            Timer1.Enabled = False
            lodiplist()
        End If
        If seconds = 900 And paidBox.CheckState = CheckState.Unchecked Then
            MsgBox("Sorry. Skype Call Reminder has to close now." & vbCr _
            & "Please register online to continue uninterrupted" & vbCr & "without having to restart Skype Call Reminder in" & vbCr _
            & "the future for a better user experience. Sorry for" & vbCr _
            & "the inconvenience of having to close the program now.")
        End If
        ' End stops the whole application at once. An unregistered run gets 30 counts between the
        ' notice and shutdown.
        If seconds >= 930 Then
            End
        End If
    End Sub

    ''' <summary>
    ''' Reads the user name stored under the current user's registry key. A missing key prompts the
    ''' user, and declining opens the order page in the browser. A found name is turned into a file
    ''' name in localregval. remotelookup then reads that file name to build its download.
    ''' </summary>
    Public Sub checkforuser()
        Const regKey As String = "SOFTWARE\\Skype Call Reminder\\User name"
        Dim useris, newusername As String
        Dim Key As RegistryKey
        Dim iedirectory, orderurl As String
        Dim msg, result, style, title As Object
        ' The key is opened read-only. OpenSubKey gives Nothing when the key is absent, which
        ' picks the prompt branch.
        Key = Registry.CurrentUser.OpenSubKey(regKey, False)
        If Key Is Nothing Then
            Me.WindowState = FormWindowState.Minimized
            orderurl = "http://www.vendor.example/OrderSkypeCallReminder.html"
            msg = "No program key found! Are you sure you want to" & vbCr & "continue unregistered? You can register online instantly."
            title = "Continue Unregistered?"
            style = MsgBoxStyle.YesNo
            result = MsgBox(msg, style, title)
            iedirectory = "c:\Program Files\Internet Explorer"
            ' No means the user does not want to continue unregistered, so the order page is
            ' opened.
            If result = MsgBoxResult.No Then
                If Directory.Exists(iedirectory).ToString = True Then
                    Shell("c:\Program Files\Internet Explorer" & "\iexplore.exe " & orderurl.ToString, AppWinStyle.MaximizedFocus)
                End If
            End If
        Else
            ' A missing "theuseris" value falls back to 0, which becomes "0" and is passed over by
            ' the Select below.
            useris = CStr(Key.GetValue("theuseris", 0).ToString)
            Key.Close()
            newusername = useris.ToString + ".txt"
            localregval.Text = ""
            ' For example, a stored value of "abc" puts "abc.txt" in localregval.
            localregval.Text = newusername
            ' An empty name exits and "0" does nothing. Any other name triggers the remote lookup.
            Select Case useris
                Case ""
                    Exit Sub
                Case "0"
                Case Else
                    remotelookup()
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Downloads the file named in localregval from the site into the install folder under the same
    ''' name. On success it checks paidBox and fetches List.txt. Any error, including a refused
    ''' path, shows "Error" and leaves paidBox as it was.
    ''' </summary>
    Public Sub remotelookup()
        On Error GoTo err1
        Dim usersnewurl As String
        Dim CurrentStream As Stream
        Dim i As HttpWebRequest
        Dim response As HttpWebResponse
        Dim total As Integer
        Dim buffer As Byte()
        Dim buffersize, bytesread As Integer
        Dim open_file As FileStream
        Dim basicuser As String = localregval.Text
        Dim siteurl As String = "http://www.vendor.example/".ToString
        usersnewurl = siteurl.ToString + basicuser.ToString
        Dim installdir As String = "C:\Program Files\Skype Call Reminder\"
        ' GetFullPath resolves ".." segments before the prefix test. For example, "..\x.txt"
        ' becomes "C:\Program Files\x.txt" and is refused. The length test refuses a name that
        ' resolves to the folder itself.
        Dim usernotredirected As String = Path.GetFullPath(installdir + basicuser.ToString)
        If Not usernotredirected.StartsWith(installdir, StringComparison.OrdinalIgnoreCase) _
            OrElse usernotredirected.Length <= installdir.Length Then
            GoTo err1
        End If
        i = CType(WebRequest.Create(usersnewurl), HttpWebRequest)
        response = CType(i.GetResponse(), HttpWebResponse)
        CurrentStream = response.GetResponseStream()
        ' A VB array bound is its last index, so this buffer holds 100001 bytes. That is the most
        ' a download can save.
        buffer = New Byte(100000) {}
        buffersize = buffer.Length
        total = 0
        ' Each Read fills only the space still free after total. A return of 0 marks the end of
        ' the stream, and a full buffer also ends the loop.
        Do While (buffersize > 0)
            Dim retrieved As Integer
            retrieved = CurrentStream.Read(buffer, total, buffersize)
            If (retrieved = 0) Then
                Exit Do
            End If
            total += retrieved
            buffersize -= retrieved
        Loop
        open_file = New FileStream(usernotredirected.ToString, FileMode.OpenOrCreate, FileAccess.Write)
        open_file.Write(buffer, 0, total)
        CurrentStream.Close()
        open_file.Close()
        ' A checked paidBox is what lets txtTime_TextChanged stop the countdown.
        paidBox.CheckState = CheckState.Checked
        ' iplookup has no handler of its own, so an error there lands in err1 after paidBox is
        ' already checked.
        iplookup()
        Exit Sub
err1:
        Err.Clear()
        MsgBox("Error")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Uses the same download loop as remotelookup, but for the fixed name List.txt saved into the
    ''' install folder. Errors go to the caller's handler.
    ''' </summary>
    Public Sub iplookup()
        Dim CurrentStream As Stream
        Dim i As HttpWebRequest
        Dim response As HttpWebResponse
        Dim total As Integer
        Dim buffer As Byte()
        Dim buffersize, bytesread As Integer
        Dim open_file As FileStream
        Dim basicuser As String = "List.txt".ToString
        Dim siteurl As String = "http://www.vendor.example/".ToString
        Dim usersnewurl As String = siteurl.ToString + basicuser.ToString
        Dim usernotredirected As String = ("C:\Program Files\Skype Call Reminder\" + basicuser.ToString)
        i = CType(WebRequest.Create(usersnewurl), HttpWebRequest)
        response = CType(i.GetResponse(), HttpWebResponse)
        CurrentStream = response.GetResponseStream()
        buffer = New Byte(100000) {}
        buffersize = buffer.Length
        total = 0
        Do While (buffersize > 0)
            Dim retrieved As Integer
            retrieved = CurrentStream.Read(buffer, total, buffersize)
            If (retrieved = 0) Then
                Exit Do
            End If
            total += retrieved
            buffersize -= retrieved
        Loop
        open_file = New FileStream(usernotredirected.ToString, FileMode.OpenOrCreate, FileAccess.Write)
        open_file.Write(buffer, 0, total)
        CurrentStream.Close()
        open_file.Close()
    End Sub

    Private Sub UnlckMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnlckMenuItem.Click
        Dim frm As New secure1
        frm.Show()
    End Sub

    Private Sub OpenHelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenHelpToolStripMenuItem.Click
        Dim frm As New zhelp
        frm.Show()
    End Sub

    Private Sub ContctUsMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContctUsMenuItem.Click
        System.Diagnostics.Process.Start("mailto:support@vendor.example")
        System.Diagnostics.Process.Start("mailto:support@vendor.example?subject=Skype Call Reminder Help")
    End Sub

    ''' <summary>
    ''' Checks only trimmed text that starts with "+". For example, "+1-555" is cleared while
    ''' "1-555" is kept. Clearing the box raises this handler again with empty text, which passes
    ''' every check.
    ''' </summary>
    Private Sub UsrBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UsrBox.TextChanged
        Dim TrimmedNumber As String = Trim(UsrBox.Text)
        ' Strings.Left returns "" for empty text, so an empty box matches no case.
        Select Case Strings.Left(TrimmedNumber, 1)
            Case "+"
                Select Case TrimmedNumber.Contains("-")
                    Case True
                        MsgBox("Hyphens not allowed!", MsgBoxStyle.Exclamation)
                        UsrBox.Text = ""
                        Exit Sub
                End Select
        End Select
        Select Case Strings.Left(TrimmedNumber, 1)
            Case "+"
                Select Case TrimmedNumber.Contains("(")
                    Case True
                        MsgBox("Parentheses not allowed!", MsgBoxStyle.Exclamation)
                        UsrBox.Text = ""
                        Exit Sub
                End Select
        End Select
        Select Case Strings.Left(TrimmedNumber, 1)
            Case "+"
                Select Case TrimmedNumber.Contains(")")
                    Case True
                        MsgBox("Parentheses not allowed!", MsgBoxStyle.Exclamation)
                        UsrBox.Text = ""
                        Exit Sub
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' If starting the browser fails, the handler shows the order address instead.
    ''' </summary>
    Private Sub OrderNowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrderNowToolStripMenuItem.Click
        On Error GoTo err1
        Dim orderurl, iedirectory As String
        orderurl = "http://www.vendor.example/OrderSkypeCallReminder.html"
        iedirectory = "c:\Program Files\Internet Explorer"
        System.Diagnostics.Process.Start("iexplore.exe", "http://www.vendor.example/OrderSkypeCallReminder.html")
        Exit Sub
err1:
        Err.Clear()
        MsgBox("To order please visit us online at:" & vbCr & "http://www.vendor.example/OrderSkypeCallReminder.html")
    End Sub

    ''' <summary>
    ''' Yes writes every reminder to Contact Calls.txt, one per line, and then ends the program. No
    ''' leaves everything unchanged.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Dim outputmessage As String = "Are you sure you want to exit?" & vbCrLf & "Scheduled calls can't be made if" & vbCrLf & "Skype Call Reminder isn't running."
        Dim answer As MsgBoxResult = MsgBox(outputmessage, MsgBoxStyle.YesNo, "Exit Skype Call Reminder?")
        Select Case answer
            Case MsgBoxResult.No
            Case MsgBoxResult.Yes
                If msgsListBox.Items.Count = 0 Then
                    ' With no reminders left the previous file goes, so none come back at the
                    ' next start.
                    File.Delete("C:\Program Files\Skype Call Reminder\Contact Calls.txt")
                    GoTo notcontinue
                End If
                Dim Filenumber As Integer = FreeFile()
                ' OpenMode.Output replaces the file's previous contents, so the file ends up
                ' holding exactly the current list.
                FileOpen(Filenumber, "C:\Program Files\Skype Call Reminder\Contact Calls.txt", OpenMode.Output)
                For Each Item As Object In msgsListBox.Items
                    PrintLine(Filenumber, Item.ToString)
                Next
                FileClose(Filenumber)
notcontinue:
                End
        End Select
    End Sub
End Class
