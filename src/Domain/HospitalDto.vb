Namespace Cylaza.Sysatro.CAS.Domain

    ''' <summary>
    ''' Filled by HospitalBLL.Retrieve. Name and address lines are strings, with NULL as empty. The
    ''' last two take the column values as Boolean and Integer.
    ''' </summary>
    Public Class HospitalDto
        Public Property HospitalName As String
        Public Property HospitalAddress1 As String
        Public Property HospitalAddress2 As String
        Public Property HospitalAddress3 As String
        Public Property HospitalAddress4 As String
        Public Property CentralHospital As Boolean
        Public Property UserLoginValidityIntervel As Integer
    End Class

End Namespace
