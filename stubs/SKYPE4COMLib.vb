' Stand-in for the Skype client's COM library (SKYPE4COMLib). There is no COM and no Skype client
' here: this plain stand-in keeps the client's state in the program itself, reads its friends from
' the file "friends.txt" in the working folder (a friend a line: handle, a tab, full name) and
' writes one line to standard output for each thing it is asked to do.
Namespace SKYPE4COMLib

    Public Enum TCallStatus
        clsRinging
        clsInProgress
        clsFinished
        clsBusy
        clsRefused
        clsCancelled
        clsFailed
        clsRemoteHold
    End Enum

    Public Enum TOnlineStatus
        olsOffline
        olsOnline
        olsAway
        olsDoNotDisturb
        olsNotAvailable
    End Enum

    Public Class User
        Public ReadOnly Property Handle As String
        Public ReadOnly Property FullName As String
        Public ReadOnly Property OnlineStatus As TOnlineStatus

        Friend Sub New(ByVal handle As String, ByVal fullName As String, ByVal onlineStatus As TOnlineStatus)
            Me.Handle = handle
            Me.FullName = fullName
            Me.OnlineStatus = onlineStatus
        End Sub
    End Class

    Public Class [Call]
        Private ReadOnly owner As Skype
        Friend ReadOnly target As String
        ' Rings at the first tick and is answered at the second.
        Private WithEvents progress As New Windows.Forms.Timer With {.Interval = 1000}
        Private answered As Boolean

        Friend Sub New(ByVal owner As Skype, ByVal target As String)
            Me.owner = owner
            Me.target = target
            progress.Start()
        End Sub

        Private Sub progress_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles progress.Tick
            If answered Then progress.Stop()
            owner.ChangeStatus(Me, If(answered, TCallStatus.clsInProgress, TCallStatus.clsRinging))
            answered = True
        End Sub

        Public Sub Finish()
            progress.Stop()
            owner.calls.Remove(Me)
            owner.ChangeStatus(Me, TCallStatus.clsFinished)
        End Sub
    End Class

    Public Class CallCollection
        Private ReadOnly calls As List(Of [Call])

        Friend Sub New(ByVal calls As List(Of [Call]))
            Me.calls = calls
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return calls.Count
            End Get
        End Property

        ''' <summary>Counted from 1; fails when there is no such call.</summary>
        Public ReadOnly Property Item(ByVal index As Integer) As [Call]
            Get
                Return calls(index - 1)
            End Get
        End Property
    End Class

    Public Class Client
        Private ReadOnly owner As Skype
        Private dialed As String = ""

        Friend Sub New(ByVal owner As Skype)
            Me.owner = owner
        End Sub

        Public ReadOnly Property IsRunning As Boolean

        Public Sub Start(Optional ByVal Minimized As Boolean = False, Optional ByVal Nosplash As Boolean = False)
            _IsRunning = True
            Skype.Say("client started")
        End Sub

        Public Sub OpenContactsTab()
            Skype.Say("contacts tab opened")
        End Sub

        Public Sub OpenDialpadTab()
            dialed = ""
            Skype.Say("dial pad opened")
        End Sub

        ''' <summary>"YES" calls the number typed since the dial pad was opened.</summary>
        Public Sub ButtonPressed(ByVal Key As String)
            Skype.Say("key typed: " & Key)
            If Key = "YES" Then
                owner.PlaceCall(dialed)
            Else
                dialed &= Key
            End If
        End Sub

        Public Sub ButtonReleased(ByVal Key As String)
        End Sub
    End Class

    Public Class Skype
        ' The Skype object made last is the client that the ActiveX control on the same form reaches.
        Friend Shared Current As Skype
        Friend ReadOnly calls As New List(Of [Call])

        Public Event CallStatus(ByVal pCall As [Call], ByVal Status As TCallStatus)

        Public Sub New()
            Client = New Client(Me)
            Current = Me
        End Sub

        Public ReadOnly Property Client As Client

        Public ReadOnly Property ActiveCalls As CallCollection
            Get
                Return New CallCollection(calls)
            End Get
        End Property

        Public ReadOnly Property Friends As IEnumerable
            Get
                Dim found As New ArrayList
                For Each line As String In IO.File.ReadAllLines("friends.txt")
                    Dim parts() As String = line.Split(ControlChars.Tab)
                    ' Every friend gets olsOnline here, whatever the contact's real presence,
                    ' while Skype4COM reports each user's actual online status.
                    If parts(0) <> "" Then found.Add(New SKYPE4COMLib.User(parts(0), parts.ElementAtOrDefault(1), TOnlineStatus.olsOnline))
                Next
                Return found
            End Get
        End Property

        Public ReadOnly Property User(ByVal Username As String) As SKYPE4COMLib.User
            Get
                For Each u As SKYPE4COMLib.User In Friends
                    If u.Handle = Username Then Return u
                Next
                Return New SKYPE4COMLib.User(Username, "", TOnlineStatus.olsOffline)
            End Get
        End Property

        ''' <summary>
        ''' Target2, Target3 and Target4 are ignored here, so one call to Target alone is placed,
        ''' whereas in Skype4COM the extra targets join one conference call.
        ''' </summary>
        Public Function PlaceCall(ByVal Target As String, Optional ByVal Target2 As String = "", Optional ByVal Target3 As String = "", Optional ByVal Target4 As String = "") As [Call]
            Dim placed As New [Call](Me, Target)
            calls.Add(placed)
            Say("call placed to " & Target)
            Return placed
        End Function

        ''' <summary>
        ''' Protocol and Wait are ignored and nothing is connected, since this stub only writes a
        ''' line, whereas Skype4COM's Attach connects to the running Skype client.
        ''' </summary>
        Public Sub Attach(ByVal Protocol As Integer, ByVal Wait As Boolean)
            Say("attached")
        End Sub

        Friend Sub ChangeStatus(ByVal pCall As [Call], ByVal Status As TCallStatus)
            Say("call to " & pCall.target & ": " & Status.ToString())
            RaiseEvent CallStatus(pCall, Status)
        End Sub

        Friend Shared Sub Say(ByVal line As String)
            Console.WriteLine("[Skype stand-in] " & line)
        End Sub
    End Class

    Public Class SkypeClass
        Inherits Skype
    End Class

End Namespace
