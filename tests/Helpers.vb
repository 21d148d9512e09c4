Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32
Imports Skype_Call_Reminder

''' <summary>
''' Answers the program's message boxes as a user would: a timer on the test's thread ticks inside
''' their modal loops, records each text and gives the answer that Reply picks (Yes, or OK).
''' </summary>
Public Class Answerer
    Implements IDisposable

    Public ReadOnly Shown As New List(Of String)
    Public Reply As Func(Of String, DialogResult) = Function(text) DialogResult.Yes
    Private ReadOnly answered As New HashSet(Of Form)
    Private WithEvents ticker As New Timer With {.Interval = 50, .Enabled = True}

    Private Sub ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles ticker.Tick
        For Each box As Form In Application.OpenForms.Cast(Of Form).ToList()
            If box.GetType().Name = "MessageBoxForm" AndAlso box.Visible AndAlso answered.Add(box) Then
                Dim text As String = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)
                Shown.Add(text)
                box.DialogResult = Reply(text)
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ticker.Dispose()
    End Sub
End Class

''' <summary>
''' Each test runs in a new folder of its own, where the program keeps its data files, with a
''' recording shutdown and espeak-ng first on PATH; at its end every window it opened is closed.
''' </summary>
Public MustInherit Class WindowTest
    Implements IDisposable

    Protected Const Folder As String = "C:\Program Files\Skype Call Reminder\"
    Protected Const UserKey As String = "SOFTWARE\Skype Call Reminder\User name"
    Protected Shared ReadOnly Commands As String = Path.Combine(Path.GetTempPath(), "scr-tests", "commands.log")
    Protected ReadOnly Boxes As New Answerer

    Shared Sub New()
        Dim bin As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "scr-tests", "bin")).FullName
        For Each command As String In {"shutdown", "espeak-ng"}
            Dim script As String = Path.Combine(bin, command)
            File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo """ & command & " $*"" >> '" & Commands & "'" & vbLf &
                              If(command = "espeak-ng", "exec /usr/bin/espeak-ng ""$@"" 2>/dev/null" & vbLf, ""))
            Process.Start("chmod", "+x """ & script & """").WaitForExit()
        Next
        Environment.SetEnvironmentVariable("PATH", bin & ":" & Environment.GetEnvironmentVariable("PATH"))
    End Sub

    Public Sub New()
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "scr-tests", Guid.NewGuid().ToString("N"))).FullName
        File.Delete(Commands)
    End Sub

    ''' <summary>The main window as the start makes it: Form2's default instance, shown.</summary>
    Protected Function MainWindow() As Form2
        Dim main As Form2 = Global.Skype_Call_Reminder.My.MyProject.Forms.Form2
        main.Show()
        Return main
    End Function

    ''' <summary>Lets the windows work until the condition holds or the seconds are up.</summary>
    Protected Shared Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 10) As Boolean
        Dim until As Date = Now.AddSeconds(seconds)
        Do Until condition() OrElse Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return condition()
    End Function

    ''' <summary>The lines that the recording commands wrote, of one command.</summary>
    Protected Shared Function Ran(ByVal command As String) As String()
        If Not File.Exists(Commands) Then Return {}
        Return File.ReadAllLines(Commands).Where(Function(l) l.StartsWith(command & " ")).ToArray()
    End Function

    Protected Shared Sub WriteFriends(ByVal ParamArray friends() As String)
        File.WriteAllLines("friends.txt", friends)
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        For Each window As Form In Application.OpenForms.Cast(Of Form).ToList()
            Dim main As Form2 = TryCast(window, Form2)
            If main IsNot Nothing Then
                main.ndCheckBox.Checked = True
                Do While main.Skype.ActiveCalls.Count > 0
                    main.Skype.ActiveCalls.Item(1).Finish()
                Loop
            End If
            window.Dispose()
        Next
        Boxes.Dispose()
    End Sub
End Class
