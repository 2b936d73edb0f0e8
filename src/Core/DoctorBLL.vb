Imports Cylaza.Sysatro.CAS.Domain

Namespace Cylaza.Sysatro.CAS.Core

    Public Class DoctorBLL

        ''' <summary>
        ''' The join is wrapped in the subquery doctors so that the WHERE which Criteria.Apply
        ''' appends can name Speciality. That alias is not visible to a WHERE on the join itself.
        ''' </summary>
        Public Function Retrieve(ByVal cri As Criteria) As DtoList(Of DoctorDto)
            Dim list As New DtoList(Of DoctorDto)
            For Each dr As DataRow In cri.Apply("SELECT * FROM (SELECT d.*, s.sp_name AS Speciality FROM doctor d LEFT JOIN speciality s ON s.sp_code = d.sp_code) doctors").Rows
                Dim dto As New DoctorDto
                dto.Salutation = dr("Salutation").ToString
                dto.DocName = dr("DocName").ToString
                dto.DocQualification = dr("DocQualification").ToString
                dto.DocMobile = dr("DocMobile").ToString
                ' The LEFT JOIN keeps doctors without a speciality. Their DBNull turns into an
                ' empty string through ToString.
                dto.Speciality = dr("Speciality").ToString
                list.Add(dto)
            Next
            Return list
        End Function

    End Class

End Namespace
