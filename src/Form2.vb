' Form that builds a speech synthesizer, lists its voices for the current culture, and creates a
' Skype automation object whose events the form can handle.
Imports System.Security.Cryptography
Imports Microsoft.Win32
Imports System.IO.Path
Imports SKYPE4COMLib
Imports System.Media.SystemSounds
Imports System.Media.SoundPlayer
Imports System.Threading.Thread
Imports System.Speech
Imports System.Speech.Synthesis
Imports System.Speech.Recognition
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Partial Public Class Form2
	Inherits System.Windows.Forms.Form

	Private p_objSynth As SpeechSynthesizer = New SpeechSynthesizer()
	''' <summary>
	''' Field initializers run in declaration order, so the synthesizer above must stay declared
	''' first.
	''' </summary>
	Dim objvoices As ReadOnlyCollection(Of InstalledVoice) = p_objSynth.GetInstalledVoices(System.Globalization.CultureInfo.CurrentCulture)

	Public WithEvents Skype As SKYPE4COMLib.Skype

	Public Sub New()

		' Because the field is WithEvents, any Handles-clause handlers are attached on this
		' assignment.
		Skype = New SkypeClass()

		' This call is required by the designer.
		InitializeComponent()

		' Add any initialization after the InitializeComponent() call.

	End Sub

End Class
