' Speaks the text box contents aloud through one shared System.Speech synthesizer, using a voice
' picked from a combo box. The load handler fills that combo box with the names of installed
' voices for the current culture, and Play passes the chosen name back to SelectVoice before
' speaking.
Imports System.Globalization
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.Speech.Synthesis

Public Class MsgFrm
    Private p_objSynth As SpeechSynthesizer
    Private objvoices As ReadOnlyCollection(Of InstalledVoice)

    Public Sub New()
        p_objSynth = New SpeechSynthesizer
        objvoices = p_objSynth.GetInstalledVoices(CultureInfo.CurrentCulture)

        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Only these characters are kept, and the doubled quotes in the literal add the
        ' double-quote character to the set.
        Dim numChars As String = "!@#$%^&*()-_=+\|{}[]:;'<>,.?/"""""
        Dim s As String = TextBox1.Text : Dim charEntered As String
        Dim cursorPos As Int32 = TextBox1.SelectionStart : Dim n As Int32 : Dim x As Int32
        For n = 0 To TextBox1.Text.Length - 1
            charEntered = TextBox1.Text.Substring(n, 1)
            ' A character outside the set is removed everywhere in s, so "a!" becomes "!" and a
            ' cursor at 2 moves to 1.
            If Not numChars.Contains(charEntered) Then
                s = s.Replace(charEntered, String.Empty)
                ' x stays one however many characters are removed, so the cursor steps back at
                ' most one place.
                x = 1
            End If
        Next
        TextBox1.Text = s : TextBox1.Select(cursorPos - x, 0)
    End Sub

    Private Sub PlyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlyButton.Click
        ' A voice name that SelectVoice cannot match, or a failure in SpeakAsync, jumps to the
        ' message below.
        On Error GoTo err
        p_objSynth.SelectVoice(ToolStripComboBox1.Text)
        ' SpeakAsync returns at once, so the form stays responsive while the speech plays.
        p_objSynth.SpeakAsync(TextBox1.Text)
        Exit Sub
err:
        MsgBox("An error has occurred." & vbNewLine & "Try another voice or check text")
    End Sub

    Private Sub ToolStripComboBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.Click

    End Sub

    Private Sub MsgFrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim voices = p_objSynth.GetInstalledVoices(CultureInfo.CurrentCulture)
        ' With no installed voice for the current culture the list stays empty.
        Dim vi As VoiceInfo = Nothing
        ' List all the voices:
        For Each v In voices
            vi = v.VoiceInfo
            ' These display names are what the Play handler passes to SelectVoice.
            ToolStripComboBox1.Items.Add(vi.Name.ToString())
        Next

        ' Preselects the first voice, if there is one, so Play has a name to select.
        If ToolStripComboBox1.SelectedIndex = -1 And voices.Count > 0 Then ToolStripComboBox1.SelectedIndex = 0
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' This handler only shows a warning when no voice is selected and does nothing otherwise.
        If ToolStripComboBox1.SelectedIndex = -1 Then
            MsgBox("No voice selected")
        End If
    End Sub
End Class
