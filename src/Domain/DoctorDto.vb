Namespace Cylaza.Sysatro.CAS.Domain

    ''' <summary>
    ''' One doctor as read by DoctorBLL.Retrieve. Every property is a string, empty where the column
    ''' was NULL.
    ''' </summary>
    Public Class DoctorDto
        Public Property Salutation As String
        Public Property DocName As String
        Public Property DocQualification As String
        Public Property DocMobile As String
        Public Property Speciality As String
    End Class

End Namespace
