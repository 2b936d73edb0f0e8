Imports Cylaza.Sysatro.CAS.Domain

Namespace Cylaza.Sysatro.CAS.Core

    Public Class HospitalBLL

        Public Function Retrieve(ByVal cri As Criteria) As DtoList(Of HospitalDto)
            Dim list As New DtoList(Of HospitalDto)
            ' With no conditions in cri, every hospital row comes back.
            For Each dr As DataRow In cri.Apply("SELECT * FROM hospital").Rows
                Dim dto As New HospitalDto
                ' ToString turns a NULL column into an empty string, as for the NULL
                ' HospitalAddress2 in the test rows.
                dto.HospitalName = dr("HospitalName").ToString
                dto.HospitalAddress1 = dr("HospitalAddress1").ToString
                dto.HospitalAddress2 = dr("HospitalAddress2").ToString
                dto.HospitalAddress3 = dr("HospitalAddress3").ToString
                dto.HospitalAddress4 = dr("HospitalAddress4").ToString
                ' These two are converted implicitly to Boolean and Integer, so their columns must
                ' be non-NULL.
                dto.CentralHospital = dr("CentralHospital")
                dto.UserLoginValidityIntervel = dr("UserLoginValidityIntervel")
                list.Add(dto)
            Next
            Return list
        End Function

    End Class

End Namespace
