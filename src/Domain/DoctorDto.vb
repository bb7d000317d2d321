Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>The master page only creates it; it has no members yet.</summary>
    Public Class DoctorDto
    End Class

End Namespace
