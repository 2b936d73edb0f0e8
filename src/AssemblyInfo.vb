Imports System.Configuration

''' <summary>The product's display values, read from web.config's appSettings.</summary>
Public Class AssemblyInfo

    Public Shared Function GetProductLogo() As String
        Return ConfigurationManager.AppSettings("ProductLogo")
    End Function

    Public Shared Function GetLicenseType() As String
        Return ConfigurationManager.AppSettings("LicenseType")
    End Function

    Public Shared Function GetApplicationFooterNote() As String
        Return ConfigurationManager.AppSettings("ApplicationFooterNote")
    End Function

End Class
