Namespace Cylaza.Sysatro.CAS.Domain

    ''' <summary>
    ''' False when the doctor has no doctorsettings row.
    ''' </summary>
    Public Class DoctorSettingsDto
        Public Property NsListSelect As Boolean
    End Class

End Namespace
