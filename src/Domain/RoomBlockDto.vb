Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>A booking (IP_NO, IP_SLNO) and the status it is to be saved with.</summary>
    Public Class RoomBlockDto
        Public Property PatIpno As String
        Public Property BookingStatus As String
        Public Property IpSlNo As String
    End Class

End Namespace
