Imports Cylaza.Mediware.CAS.Core

Namespace Cylaza.Mediware.CAS.Domain
    Public Class HospitalBLL
        ''' <summary>
        ''' Returns one HospitalDto per HOSPITAL row in HSP_ID order, carrying only its decimal
        ''' count; CInt throws on a NULL HSP_DECIMAL, so every row needs a value.
        ''' </summary>
        Public Function Retrieve(ByVal cri As Criteria) As List(Of HospitalDto)
            Dim hospitals As New List(Of HospitalDto)
            For Each row As DataRow In GetTable("SELECT HSP_DECIMAL FROM HOSPITAL ORDER BY HSP_ID").Rows
                hospitals.Add(New HospitalDto With {.HospitalDecimal = CInt(row("HSP_DECIMAL"))})
            Next
            Return hospitals
        End Function
    End Class
End Namespace
