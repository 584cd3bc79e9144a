Namespace Cylaza.Mediware.CAS.Domain
    Public Class HospitalDto
        ''' <summary>How many decimals the hospital's amounts are shown with.</summary>
        Public Property HospitalDecimal As Integer
    End Class
End Namespace
