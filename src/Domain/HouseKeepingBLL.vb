Namespace Cylaza.Mediware.CAS.Domain

    Public Class HouseKeepingBLL

        ''' <summary>The departments; an empty code gives all.</summary>
        Public Function GetDepartment(ByVal code As String) As DataTable
            ' When the code is empty, "@code = ''" holds for every row, so one query serves both
            ' uses. CodeParameter turns Nothing into "".
            Return GetTable("SELECT DP_CODE, DPC_DESC FROM DEPARTMENT WHERE (@code = '' OR DP_CODE = @code) ORDER BY DP_CODE", CodeParameter(code))
        End Function

    End Class

End Namespace
