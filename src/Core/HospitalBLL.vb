Imports Cylaza.Mediware.CAS.Domain

Namespace Cylaza.Mediware.CAS.Core
    Public Class HospitalBLL
        ''' <summary>
        ''' criteria is never read. Every hospital row comes back ordered by hospital_id, each
        ''' carrying only hospital_decimal.
        ''' </summary>
        Public Function Retrieve(ByVal criteria As Criteria) As List(Of HospitalDto)
            Dim hospitals As New List(Of HospitalDto)
            For Each row As DataRow In DataAccess.GetDataTable("SELECT hospital_decimal FROM hospital ORDER BY hospital_id").Rows
                ' A null hospital_decimal makes CInt throw.
                hospitals.Add(New HospitalDto() With {.HospitalDecimal = CInt(row("hospital_decimal"))})
            Next
            Return hospitals
        End Function
    End Class
End Namespace
