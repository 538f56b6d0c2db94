Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' One row's status change as SaveStatus writes it: vsc_slno, opn_key and eye_code find the
    ''' row, and the other fields are the values stored.
    ''' </summary>
    Public Class SpectacleDto
        Public Property status As String
        Public Property billremark As String
        Public Property deliveredremark As String
        Public Property vsc_slno As String
        Public Property opn_key As String
        Public Property billuscode As String
        Public Property delivereduscode As String
        Public Property eye_code As Integer
    End Class

End Namespace
