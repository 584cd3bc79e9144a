Namespace Cylaza.Mediware.CAS.Domain
    Public Class SettingsBLL
        Public Function GetRoomCategory() As DataTable
            Return GetTable("SELECT RC_CODE, RCC_DESC FROM ROOMCATEGORY ORDER BY RCC_DESC")
        End Function

        ''' <summary>Each room type's charges; sFilter holds conditions that start with AND and is appended to the WHERE clause as given.</summary>
        Public Function GetRoomRate(ByVal sFilter As String) As DataTable
            Return GetTable("SELECT ROOMTYPE.RT_DESC AS ROOMTYPE, ROOMCATEGORY.RCC_DESC, ROOMCHARGE.RDN_CHARGETYPE AS CHARGETYPE, ROOMCHARGE.RDN_AMOUNT, ROOMCHARGE.RDN_HOURRATE" &
                " FROM ROOMCHARGE JOIN ROOMTYPE ON ROOMTYPE.RT_CODE = ROOMCHARGE.RT_CODE JOIN ROOMCATEGORY ON ROOMCATEGORY.RC_CODE = ROOMTYPE.RC_CODE" &
                " WHERE 1 = 1 " & sFilter & " ORDER BY ROOMTYPE.RT_DESC, ROOMCHARGE.RDN_ID")
        End Function
    End Class
End Namespace
