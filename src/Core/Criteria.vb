Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>What a BLL's Retrieve selects by; one with no conditions selects every row.</summary>
    Public Class Criteria
    End Class
End Namespace
