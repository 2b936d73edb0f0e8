Namespace Cylaza.Sysatro.CAS.Core

    Public Class MultiHospitalBLL

        ''' <summary>
        ''' Returns the filtered multihospital rows as they are, with no mapping to a DTO.
        ''' </summary>
        Public Function RetrieveAsDt(ByVal cri As Criteria) As DataTable
            Return cri.Apply("SELECT * FROM multihospital")
        End Function

    End Class

End Namespace
