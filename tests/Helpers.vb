Imports System.IO
Imports System.Reflection
Imports System.Drawing
Imports Skype_Call_Reminder

''' <summary>
''' Answers the program's message boxes and file dialogs as a user would: a timer on the test's
''' thread ticks inside their modal loops, records each message and gives the answer that Reply
''' picks (Yes, or OK); a file dialog gets FileToOpen and Open.
''' </summary>
Public Class Answerer
    Implements IDisposable

    Public ReadOnly Shown As New List(Of String)
    Public Reply As Func(Of String, DialogResult) = Function(text) DialogResult.Yes
    Public FileToOpen As String
    Private ReadOnly answered As New HashSet(Of Form)
    Private WithEvents ticker As New Timer With {.Interval = 50, .Enabled = True}

    Private Sub ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles ticker.Tick
        For Each box As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not box.Visible OrElse answered.Contains(box) Then Continue For
            If box.GetType().Name = "MessageBoxForm" Then
                answered.Add(box)
                Dim text As String = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)
                Shown.Add(text)
                box.DialogResult = Reply(text)
                Continue For
            End If
            Dim open As Button = Descendants(box).OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Open")
            If open IsNot Nothing AndAlso FileToOpen IsNot Nothing Then
                answered.Add(box)
                Descendants(box).OfType(Of ComboBox).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = FileToOpen
                open.PerformClick()
            End If
        Next
    End Sub

    Private Shared Function Descendants(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Descendants(c)))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ticker.Dispose()
    End Sub
End Class

''' <summary>
''' Each test runs in a new folder of its own, where the program keeps its data files, with a
''' recording shutdown and espeak-ng first on PATH and the program's standard output caught; at its
''' end every window it opened is closed and every call it placed is finished.
''' </summary>
Public MustInherit Class WindowTest
    Implements IDisposable

    Protected Const Folder As String = "C:\Program Files\Skype Call Reminder\"
    Protected Const UserKey As String = "SOFTWARE\Skype Call Reminder\User name"
    Protected Shared ReadOnly Commands As String = Path.Combine(Path.GetTempPath(), "scr-tests", "commands.log")
    Protected ReadOnly Boxes As New Answerer
    Private ReadOnly output As New StringWriter
    Private ReadOnly console As TextWriter = System.Console.Out

    Shared Sub New()
        Dim bin As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "scr-tests", "bin")).FullName
        ' espeak-ng lists its voices as it is; what it speaks is recorded once it has said it.
        File.WriteAllText(Path.Combine(bin, "espeak-ng"), "#!/bin/sh" & vbLf & "[ ""${1#--voices}"" != ""$1"" ] && exec /usr/bin/espeak-ng ""$@""" & vbLf &
                          "/usr/bin/espeak-ng --stdout ""$@"" > /dev/null && echo ""espeak-ng $*"" >> '" & Commands & "'" & vbLf)
        File.WriteAllText(Path.Combine(bin, "shutdown"), "#!/bin/sh" & vbLf & "echo ""shutdown $*"" >> '" & Commands & "'" & vbLf)
        Process.Start("chmod", "+x """ & bin & "/espeak-ng"" """ & bin & "/shutdown""").WaitForExit()
        Environment.SetEnvironmentVariable("PATH", bin & ":" & Environment.GetEnvironmentVariable("PATH"))
    End Sub

    Public Sub New()
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "scr-tests", Guid.NewGuid().ToString("N"))).FullName
        File.Delete(Commands)
        System.Console.SetOut(output)
    End Sub

    ''' <summary>The main window as the start makes it: Form2's default instance, shown.</summary>
    Protected Function MainWindow() As Form2
        Dim main As Form2 = Global.Skype_Call_Reminder.My.MyProject.Forms.Form2
        main.Show()
        Boxes.Shown.Clear()
        Return main
    End Function

    ''' <summary>A main window whose lists hold a Skype name and two "+" numbers, the second short.</summary>
    Protected Function WithContacts() As Form2
        File.WriteAllLines(Folder & "List1.txt", {"alice.k", "+12025550123", "+1202555012"})
        File.WriteAllLines(Folder & "List2.txt", {"Alice Kay", "Bob Phone", "Carl Short"})
        Return MainWindow()
    End Function

    ''' <summary>Clicks an entry of a list, as the mouse does.</summary>
    Protected Shared Sub Pick(ByVal list As ListBox, ByVal index As Integer)
        Dim item As Rectangle = list.GetItemRectangle(index)
        Dim click As New MouseEventArgs(MouseButtons.Left, 1, item.X + 2, item.Y + 2, 0)
        For Each happening As String In {"OnMouseDown", "OnMouseUp"}
            GetType(Control).GetMethod(happening, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(list, {click})
        Next
    End Sub

    Protected Shared Function Items(ByVal list As ListBox) As String()
        Return list.Items.Cast(Of String).ToArray()
    End Function

    ''' <summary>Lets the windows work until the condition holds or the seconds are up.</summary>
    Friend Shared Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 10) As Boolean
        Dim until As Date = Now.AddSeconds(seconds)
        Do Until condition() OrElse Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return condition()
    End Function

    ''' <summary>The lines that a recording command wrote.</summary>
    Protected Shared Function Ran(ByVal command As String) As String()
        If Not File.Exists(Commands) Then Return {}
        Return File.ReadAllLines(Commands).Where(Function(l) l.StartsWith(command & " ")).ToArray()
    End Function

    ''' <summary>The lines that the program and its stand-ins wrote to standard output.</summary>
    Protected Function Said() As String()
        Return output.ToString().Split({vbLf, vbCr}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    Protected Shared Sub FinishCalls(ByVal main As Form2)
        Do While main.Skype.ActiveCalls.Count > 0
            main.Skype.ActiveCalls.Item(1).Finish()
        Loop
    End Sub

    Protected Shared Sub WriteFriends(ByVal ParamArray friends() As String)
        File.WriteAllLines("friends.txt", friends)
    End Sub

    ''' <summary>Runs one scenario of ChildProcess in a process of its own, in this test's folder.</summary>
    Protected Shared Function RunChild(ByVal scenario As String) As Integer
        Using child As Process = Process.Start(New ProcessStartInfo("mono", """" & Assembly.GetExecutingAssembly().Location & """ " & scenario) With {.UseShellExecute = False})
            child.WaitForExit(60000)
            Return child.ExitCode
        End Using
    End Function

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        For Each window As Form In Application.OpenForms.Cast(Of Form).ToList()
            Dim main As Form2 = TryCast(window, Form2)
            If main IsNot Nothing Then
                main.ndCheckBox.Checked = True
                FinishCalls(main)
            End If
            window.Dispose()
        Next
        Global.Skype_Call_Reminder.My.MyProject.Forms.Form2 = Nothing
        Boxes.Dispose()
        System.Console.SetOut(console)
    End Sub
End Class
