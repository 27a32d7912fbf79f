' Local copies of types from a COM type library, each with TypeIdentifierAttribute giving the
' library scope and type name, so the runtime treats them as equivalent to the library's own
' types: a call-state enum, a direction enum and an event-handler delegate that receives an
' integer call ID.
Imports Einsatzstellenverwaltung
Imports System.Runtime.InteropServices

Namespace Global.Phoner

    ''' <summary>
    ''' The explicit values 0 to 10 must match the type library's numbering, because equivalent
    ''' types exchange raw integers, so renumbering would misread call states.
    ''' </summary>
    <System.Runtime.InteropServices.GuidAttribute("15645760-D2FE-11D3-A1D0-444553540000"), _
     System.Runtime.InteropServices.TypeIdentifierAttribute("98898140-96e2-11d3-a1d0-444553540000", "Phoner.TCallState")> _
    Public Enum TCallState

        '''Idle
        Idle = 0

        '''Offering
        Offering = 1

        '''Connecting
        Connecting = 2

        '''Connected
        Connected = 3

        '''Disconnecting
        Disconnecting = 4

        '''Disconnected
        Disconnected = 5

        '''Parked
        Parked = 6

        '''Hold
        Hold = 7

        '''Holding
        Holding = 8

        '''Unholding
        Unholding = 9

        '''Conferenced
        Conferenced = 10
    End Enum

    '''Inputs:
    '''    CallID: Integer {ByVal}
    <System.Runtime.InteropServices.TypeIdentifierAttribute("98898140-96e2-11d3-a1d0-444553540000", "Phoner.ICPhonerEvents_OnChangeStateEventHandler")> _
    Public Delegate Sub ICPhonerEvents_OnChangeStateEventHandler(<System.Runtime.InteropServices.InAttribute()> ByVal CallID As Integer)

    ''' <summary>
    ''' Incoming is 0 and Outgoing is 1, matching the library's values.
    ''' </summary>
    <System.Runtime.InteropServices.GuidAttribute("F58F8E4F-B93A-41FA-ABD4-968E2DA6C683"), _
     System.Runtime.InteropServices.TypeIdentifierAttribute("98898140-96e2-11d3-a1d0-444553540000", "Phoner.TDirection")> _
    Public Enum TDirection

        '''Incoming
        Incoming = 0

        '''Outgoing
        Outgoing = 1
    End Enum
End Namespace
