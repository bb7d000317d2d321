Imports System.Reflection

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>
    ''' What the application assembly says of itself, from the attributes set in App.vbproj: the
    ''' product logo's file name, the licence type and the footer note.
    ''' </summary>
    Public Class AssemblyInfo

        Public Shared Function GetProductLogo() As String
            Return GetMetadata("ProductLogo")
        End Function

        Public Shared Function GetLicenseType() As String
            Return GetMetadata("LicenseType")
        End Function

        Public Shared Function GetApplicationFooterNote() As String
            Return GetType(AssemblyInfo).Assembly.GetCustomAttribute(Of AssemblyCopyrightAttribute)().Copyright
        End Function

        Private Shared Function GetMetadata(ByVal key As String) As String
            Return GetType(AssemblyInfo).Assembly.GetCustomAttributes(Of AssemblyMetadataAttribute)().First(Function(a) a.Key = key).Value
        End Function

    End Class

End Namespace
