Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>A hospital record. Address parts are empty strings where the column is empty.</summary>
    Public Class HospitalDto
        Public Property HospitalName As String
        Public Property HospitalAddress1 As String
        Public Property HospitalAddress2 As String
        Public Property HospitalAddress3 As String
        Public Property HospitalAddress4 As String
        Public Property CentralHospital As Boolean
        ''' <summary>Minutes between the alerts control's pings that keep the session alive.</summary>
        Public Property UserLoginValidityIntervel As Integer
    End Class

End Namespace
