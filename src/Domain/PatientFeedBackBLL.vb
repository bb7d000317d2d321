Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>The patient feedback module's lists. A condition is appended to the WHERE clause as given.</summary>
    Public Class PatientFeedBackBLL

        Public Function GetOPDTypes(ByVal code As String, ByVal condition As String) As DataTable
            Return GetTable("SELECT OPDC_CODE, OPDC_DESC FROM OPDMASTER WHERE (@code = '' OR OPDMASTER.OPDC_CODE = @code) " & condition & " ORDER BY OPDC_CODE", CodeParameter(code))
        End Function

        Public Function GetAssignedGroups(ByVal code As String, ByVal condition As String) As DataTable
            Return GetTable("SELECT GR_CODE, GRC_DESC FROM FBGROUP WHERE (@code = '' OR FBGROUP.GR_CODE = @code) " & condition & " ORDER BY GR_CODE", CodeParameter(code))
        End Function

    End Class

End Namespace
