Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>The master page only creates it; it has no members yet.</summary>
    Public Class SettingsBLL
    End Class

End Namespace
