Namespace Cylaza.Sysatro.CAS.Domain

    Public Class SpecialityDto
    End Class

End Namespace
