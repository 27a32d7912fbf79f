' Stand-in for the softphone's COM class Phoner.CPhoner, which can't be had here (no COM, no
' audio). Compiled into the client beside Phoner/PhonerLib.vb, whose TCallState, TDirection and
' ICPhonerEvents_OnChangeStateEventHandler it uses. Calls exist only in memory: MakeCall goes
' Connecting -> Connected, AnswerCall moves an offered call to Connected, DisconnectCall goes
' Disconnected -> Idle; every change raises OnChangeState with the call's ID.

Namespace Global.Phoner

    Public Class CPhoner

        Private Class Anruf
            Public Zustand As TCallState
            Public Richtung As TDirection
            Public CallerID As String
            Public CalledID As String
        End Class

        Private Shared naechsteID As Integer = 0
        Private ReadOnly Anrufe As New Dictionary(Of Integer, Anruf)

        Public Event OnChangeState As ICPhonerEvents_OnChangeStateEventHandler

        Public Sub MakeCall(number As String)
            naechsteID += 1
            Anrufe(naechsteID) = New Anruf With {.Richtung = TDirection.Outgoing, .CallerID = "", .CalledID = number}
            Zustand_setzen(naechsteID, TCallState.Connecting)
            Zustand_setzen(naechsteID, TCallState.Connected)
        End Sub

        Public Sub AnswerCall(callId As Integer)
            If Anrufe.ContainsKey(callId) AndAlso Anrufe(callId).Zustand = TCallState.Offering Then
                Zustand_setzen(callId, TCallState.Connected)
            End If
        End Sub

        Public Sub DisconnectCall(callId As Integer)
            If Anrufe.ContainsKey(callId) Then
                Zustand_setzen(callId, TCallState.Disconnected)
                Zustand_setzen(callId, TCallState.Idle)
                Anrufe.Remove(callId)
            End If
        End Sub

        Public Function GetCallInfo(callId As Integer, ByRef state As TCallState, ByRef direction As TDirection, ByRef callerId As String, ByRef calledId As String) As Boolean
            If Not Anrufe.ContainsKey(callId) Then Return False
            With Anrufe(callId)
                state = .Zustand
                direction = .Richtung
                callerId = .CallerID
                calledId = .CalledID
            End With
            Return True
        End Function

        Private Sub Zustand_setzen(callId As Integer, zustand As TCallState)
            Anrufe(callId).Zustand = zustand
            RaiseEvent OnChangeState(callId)
        End Sub
    End Class

End Namespace
