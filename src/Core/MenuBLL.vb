Namespace Cylaza.Mediware.CAS.Core

    Public Class MenuBLL

        ''' <summary>The rights (CMENU_UNIQUEID) that the user has in the hospital.</summary>
        Public Function GetUserMenuData(ByVal multiHospitalCode As String, ByVal userCode As String, ByVal userName As String, ByVal moduleCode As String, ByVal menuType As String, ByVal parentMenu As String) As DataTable
            ' Each USERMENU row that matches both the hospital and the user gives one
            ' CMENU_UNIQUEID; a user with no rights there gets an empty table, not an error.
            Return Db.Query("SELECT CMENU_UNIQUEID FROM USERMENU WHERE UM_MHCODE = @mh AND UM_USERCODE = @user", "@mh", multiHospitalCode, "@user", userCode)
        End Function

    End Class

End Namespace
