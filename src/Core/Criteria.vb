Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>
    ''' Conditions that a BLL's Retrieve methods turn into a WHERE clause. Field and operator come
    ''' from the code; each value goes to the SQL as a parameter.
    ''' </summary>
    Public Class Criteria

        Private ReadOnly conditions As New List(Of Object())

        ''' <summary>Adds "field operator value"; an empty joiner joins it to the one before with AND.</summary>
        Public Sub Add(ByVal field As String, ByVal compare As String, ByVal value As Object, ByVal joiner As String)
            conditions.Add(New Object() {field, compare, value, If(Len(joiner) > 0, joiner, "AND")})
        End Sub

        Public Sub Clear()
            conditions.Clear()
        End Sub

        ''' <summary>
        ''' The WHERE clause ("" without conditions), with its values added to parameters as @c0,
        ''' @c1 and so on.
        ''' </summary>
        Public Function ToWhereClause(ByVal parameters As Dictionary(Of String, Object)) As String
            Dim clause As String = ""
            For i As Integer = 0 To conditions.Count - 1
                Dim condition As Object() = conditions(i)
                clause &= If(i = 0, " WHERE ", " " & condition(3) & " ") & condition(0) & " " & condition(1) & " @c" & i
                parameters("@c" & i) = condition(2)
            Next
            Return clause
        End Function

    End Class

End Namespace
