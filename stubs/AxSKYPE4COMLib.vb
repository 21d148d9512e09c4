' Stand-in for the Skype client's ActiveX control (AxSKYPE4COMLib.AxSkype). There is no COM here:
' it is a plain control that reaches the same client as the form's Skype object (see
' SKYPE4COMLib.vb), takes the state the designer gives it and keeps none.
Imports SKYPE4COMLib

Namespace AxSKYPE4COMLib

    Public Class AxSkype
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly client As Skype = Skype.Current

        Public Property OcxState As AxHost.State

        Public ReadOnly Property Friends As IEnumerable
            Get
                Return client.Friends
            End Get
        End Property

        Public ReadOnly Property ActiveCalls As CallCollection
            Get
                Return client.ActiveCalls
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
