Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' Maps each HOSPITAL row to a HospitalDto, with the rows narrowed by a Criteria.
    ''' </summary>
    Public Class HospitalBLL

        ''' <summary>The hospital records that match the criteria; an empty Criteria gives all.</summary>
        Public Function Retrieve(ByVal criteria As Criteria) As List(Of HospitalDto)
            ' ToWhereClause fills this dictionary while the SQL string is built, which happens
            ' before GetTable runs, so the @c0, @c1 names in the clause always have values.
            Dim parameters As New Dictionary(Of String, Object)
            Dim hospitals As New List(Of HospitalDto)
            ' ORDER BY follows the WHERE clause, so one condition on HO_CODE with "=" gives
            ' "SELECT * FROM HOSPITAL WHERE HO_CODE = @c0 ORDER BY HO_CODE".
            For Each row As DataRow In GetTable("SELECT * FROM HOSPITAL" & criteria.ToWhereClause(parameters) & " ORDER BY HO_CODE", parameters).Rows
                ' A DBNull turns into "" through ToString. Only an exact "Y" makes CentralHospital
                ' true. CInt needs HO_LOGINVALIDITY to hold a number.
                hospitals.Add(New HospitalDto With {
                    .HospitalName = row("HO_NAME").ToString(),
                    .HospitalAddress1 = row("HO_ADDRESS1").ToString(),
                    .HospitalAddress2 = row("HO_ADDRESS2").ToString(),
                    .HospitalAddress3 = row("HO_ADDRESS3").ToString(),
                    .HospitalAddress4 = row("HO_ADDRESS4").ToString(),
                    .CentralHospital = (row("HO_CENTRAL").ToString() = "Y"),
                    .UserLoginValidityIntervel = CInt(row("HO_LOGINVALIDITY"))})
            Next
            ' The list is empty when no row matches.
            Return hospitals
        End Function

    End Class

End Namespace
