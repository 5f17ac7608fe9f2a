Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Repository

Namespace Cylaza.Mediware.CAS.Domain

    Public Class HospitalBLL

        ''' <summary>
        ''' The signed-in hospital (an empty Criteria selects it), with its decimal count.
        ''' </summary>
        Public Function Retrieve(ByVal objCriteria As Criteria) As List(Of HospitalDto)
            Dim list As New List(Of HospitalDto)
            For Each row As DataRow In GetTable("SELECT ho_decimal FROM hospital WHERE ho_code = @p0", CurrentHospital()).Rows
                list.Add(New HospitalDto With {.HospitalDecimal = row("ho_decimal")})
            Next
            Return list
        End Function

    End Class

End Namespace
