' Stand-in for System.Speech.Synthesis, which Mono does not have: the installed voices are
' espeak-ng's, and speech is handed to Debian's espeak-ng.
Imports System.Collections.ObjectModel
Imports System.Globalization

Namespace System.Speech.Synthesis

    Public Class VoiceInfo
        Public ReadOnly Property Name As String
        ' espeak-ng's voice file, which its -v takes for every voice, names with brackets too.
        Friend ReadOnly File As String

        Friend Sub New(ByVal name As String, ByVal file As String)
            Me.Name = name
            Me.File = file
        End Sub
    End Class

    Public Class InstalledVoice
        Public ReadOnly Property VoiceInfo As VoiceInfo

        Friend Sub New(ByVal name As String, ByVal file As String)
            VoiceInfo = New VoiceInfo(name, file)
        End Sub
    End Class

    Public Class SpeechSynthesizer
        Private voice As String

        ''' <summary>espeak-ng's voices for the culture's language.</summary>
        Public Function GetInstalledVoices(ByVal culture As CultureInfo) As ReadOnlyCollection(Of InstalledVoice)
            Return Voices("--voices=" & culture.TwoLetterISOLanguageName)
        End Function

        ''' <summary>Fails for a name that is not installed.</summary>
        Public Sub SelectVoice(ByVal name As String)
            Dim installed As InstalledVoice = Voices("--voices").FirstOrDefault(Function(v) v.VoiceInfo.Name = name)
            If installed Is Nothing Then
                Throw New ArgumentException("No installed voice is named " & name)
            End If
            voice = installed.VoiceInfo.File
        End Sub

        ''' <summary>Speaks with the selected voice and returns at once.</summary>
        Public Sub SpeakAsync(ByVal textToSpeak As String)
            Dim args As String = """" & textToSpeak.Replace("""", "\""") & """"
            If voice <> "" Then args = "-v " & voice & " " & args
            Process.Start(New ProcessStartInfo("espeak-ng", args) With {.UseShellExecute = False})
        End Sub

        ' "espeak-ng --voices" prints a heading, then a voice a line; the fourth column is its name,
        ' the fifth its file.
        Private Shared Function Voices(ByVal listing As String) As ReadOnlyCollection(Of InstalledVoice)
            Dim start As New ProcessStartInfo("espeak-ng", listing) With {.UseShellExecute = False, .RedirectStandardOutput = True}
            Dim found As New List(Of InstalledVoice)
            Using espeak As Process = Process.Start(start)
                For Each line As String In espeak.StandardOutput.ReadToEnd().Split(ControlChars.Lf).Skip(1)
                    Dim columns() As String = line.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                    ' MBROLA voices ("mb/...") need voice data that is not installed.
                    If columns.Length > 4 AndAlso Not columns(4).StartsWith("mb/") Then found.Add(New InstalledVoice(columns(3), columns(4)))
                Next
                espeak.WaitForExit()
            End Using
            Return found.AsReadOnly()
        End Function
    End Class

End Namespace
