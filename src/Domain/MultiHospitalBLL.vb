Namespace Cylaza.Mediware.CAS.Domain

    Public Class MultiHospitalBLL

        ''' <summary>The multi-hospital rows that match the criteria; empty address parts stay DBNull.</summary>
        Public Function RetrieveAsDt(ByVal criteria As Criteria) As DataTable
            Dim parameters As New Dictionary(Of String, Object)
            Return GetTable("SELECT MH_CODE, MultiHospitalName, MultiAddress1, MultiAddress2, MultiAddress3, MultiAddress4 FROM MULTIHOSPITAL" & criteria.ToWhereClause(parameters), parameters)
        End Function

    End Class

End Namespace
