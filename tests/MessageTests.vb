Imports System.IO
Imports Skype_Call_Reminder

''' <summary>
''' Tests for speaking and playing messages. Speech is checked through espeak-ng lines in the
''' commands log, which are written only after speaking finishes, so each check polls. Playback is
''' checked through wmplayer.log in the test folder.
''' </summary>
Public Class MessageTests
    Inherits WindowTest

    <Fact>
    Public Sub PreviewSpeaksTheVoiceMessageWithTheChosenVoice()
        Dim main As Form2 = MainWindow()
        Assert.Contains("English_(America)", main.VoisisComboBox.Items.Cast(Of String))
        ' Choosing English_(America) makes the preview call espeak-ng with voice gmw/en-US,
        ' followed by the box text as separate words.
        main.VoisisComboBox.SelectedItem = "English_(America)"
        main.voicebox.Text = "Call your mother"
        main.PlyvoiceButton.PerformClick()
        Assert.True(WaitFor(Function() Ran("espeak-ng").Contains("espeak-ng -v gmw/en-US Call your mother"), 5))
    End Sub

    <Fact>
    Public Sub BrowseTicksRecordedMessageAndPreviewPlaysOnlyAnExistingFile()
        Dim main As Form2 = MainWindow()
        File.WriteAllText("greeting.wav", "")
        ' Setting FileToOpen makes the Answerer fill and confirm the open dialog. Browse then puts
        ' the full path in fleTextBox and ticks the recorded-message box.
        Boxes.FileToOpen = Path.GetFullPath("greeting.wav")
        main.BrwseButton.PerformClick()
        Assert.Equal(Path.GetFullPath("greeting.wav"), main.fleTextBox.Text)
        Assert.True(main.recrdedCheckBox.Checked)

        main.PlyfileButton.PerformClick()
        Assert.True(WaitFor(Function() File.Exists("wmplayer.log"), 5))
        Assert.Equal({"[Windows Media Player stand-in] asked to play: " & Path.GetFullPath("greeting.wav") & " /normal"}, File.ReadAllLines("wmplayer.log"))

        File.Delete("wmplayer.log")
        ' For a path that does not exist, Play starts nothing: after a one-second wait no log has
        ' been written.
        main.fleTextBox.Text = Path.GetFullPath("missing.wav")
        main.PlyfileButton.PerformClick()
        WaitFor(Function() False, 1)
        Assert.False(File.Exists("wmplayer.log"))
    End Sub

    <Fact>
    Public Sub MessageWindowListsVoicesSpeaksAndWarnsWithoutAVoice()
        Dim main As Form2 = MainWindow()
        main.MessageToolStripMenuItem.PerformClick()
        Dim message As MsgFrm = Application.OpenForms.OfType(Of MsgFrm).Single()
        ' The message window lists the same voices as the main window, in the same order.
        ' English_(Great_Britain) maps to voice gmw/en.
        Assert.Equal(main.VoisisComboBox.Items.Cast(Of String), message.ToolStripComboBox1.Items.Cast(Of String))
        message.ToolStripComboBox1.SelectedItem = "English_(Great_Britain)"
        message.TextBox1.Text = "Time for lunch"
        message.PlyButton.PerformClick()
        Assert.True(WaitFor(Function() Ran("espeak-ng").Contains("espeak-ng -v gmw/en Time for lunch"), 5))

        ' Typing a voice that is not in the list makes Play show the error box. Button1 with no
        ' selection then shows "No voice selected", and the two messages must appear in that
        ' order.
        message.ToolStripComboBox1.Text = "No Such Voice"
        message.PlyButton.PerformClick()
        message.ToolStripComboBox1.SelectedIndex = -1
        message.Button1.PerformClick()
        Assert.Equal({"An error has occurred." & vbNewLine & "Try another voice or check text", "No voice selected"}, Boxes.Shown)
    End Sub

    <Fact>
    Public Sub WithNoVoiceForTheCultureBothVoiceListsStayEmpty()
        ' Under the invariant culture no voice matches, so both lists stay empty. The Finally
        ' restores en-US on this thread even if an assertion fails.
        Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.InvariantCulture
        Try
            Dim main As Form2 = MainWindow()
            main.MessageToolStripMenuItem.PerformClick()
            Dim message As MsgFrm = Application.OpenForms.OfType(Of MsgFrm).Single()
            Assert.Empty(main.VoisisComboBox.Items)
            Assert.Empty(message.ToolStripComboBox1.Items)
            message.Button1.PerformClick()
            Assert.Equal({"No voice selected"}, Boxes.Shown)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        End Try
    End Sub
End Class
