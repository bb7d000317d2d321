Namespace Cylaza.Mediware.CAS.Domain

    Public Class MenuBLL

        Public Function GetModuleName(ByVal moduleCode As String) As DataTable
            Return GetTable("SELECT MODL_NAME FROM MODULES WHERE MODL_CODE = @module", New Dictionary(Of String, Object) From {{"@module", moduleCode}})
        End Function

        ''' <summary>
        ''' The menu items of a module, of a type in the comma-separated menuTypes and of the given
        ''' kind, that the user has rights to in the hospital; ordered by group, then by the item's
        ''' order.
        ''' </summary>
        Public Function GetUserMenuData(ByVal hoCode As String, ByVal userCode As String, ByVal userName As String, ByVal moduleCode As String, ByVal menuTypes As String, ByVal menuKind As String) As DataTable
            Dim parameters As New Dictionary(Of String, Object) From {{"@ho", hoCode}, {"@user", userCode}, {"@module", moduleCode}, {"@kind", menuKind}}
            Dim types As String() = menuTypes.Split(","c)
            For i As Integer = 0 To types.Length - 1
                parameters("@t" & i) = types(i).Trim()
            Next
            Return GetTable("SELECT G.MG_ID AS MenuGroupId, G.MG_NAME AS MenuGroup, M.WMC_ID AS MenuId, M.WMC_NAME AS MenuName, M.WMC_URL AS MenuUrl," &
                            " M.WMC_REPORTCODE AS ReportCode, M.WMC_MODULE AS Module, M.WMC_TOOLBUTTON" &
                            " FROM WEBMENU M JOIN MENUGROUP G ON G.MG_ID = M.MG_ID JOIN USERMENURIGHTS R ON R.WMC_ID = M.WMC_ID" &
                            " WHERE R.HO_CODE = @ho AND R.US_CODE = @user AND M.WMC_MODULE = @module AND M.WMC_KIND = @kind" &
                            " AND M.WMC_TYPE IN (" & String.Join(", ", types.Select(Function(type, i) "@t" & i)) & ")" &
                            " ORDER BY G.MG_ID, M.WMC_ORDER", parameters)
        End Function

    End Class

End Namespace
