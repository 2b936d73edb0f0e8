Namespace Cylaza.Sysatro.CAS.Core

    Public Class SpecialityBLL
    End Class

End Namespace
