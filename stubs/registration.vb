' Stand-in for the maker's licence server, which can't be had here. It always refuses: no
' machine is registered and no activation key is accepted.
Public Class registration

    'Is this machine id registered?
    Public Shared Function check_registered(ByVal machine_id As String) As Boolean
        Return False
    End Function

    'Send an activation key for this machine id; True when the server accepts it
    Public Shared Function register(ByVal machine_id As String, ByVal activation_key As String) As Boolean
        Return False
    End Function

End Class
