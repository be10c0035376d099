Namespace Cylaza.Mediware.CAS.Domain
    Public Class MenuBLL

        ''' <summary>The user's rights in the hospital and module, as rows with CMENU_UNIQUEID.</summary>
        Public Function GetUserMenuData(ByVal hoCode As String, ByVal userCode As String, ByVal userName As String, ByVal moduleCode As String, ByVal menuType As String, ByVal parentMenu As String) As DataTable
            Return Fill("SELECT CMENU_UNIQUEID FROM USERMENU WHERE HO_CODE = @HoCode AND USER_CODE = @UserCode AND CMENU_MODULE = @Module",
                        "@HoCode", hoCode, "@UserCode", userCode, "@Module", moduleCode)
        End Function

    End Class
End Namespace
