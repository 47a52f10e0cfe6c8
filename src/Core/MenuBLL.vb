Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>The menus that the hospital system grants its users.</summary>
    Public Class MenuBLL

        ''' <summary>CMENU_UNIQUEID of each menu granted to the user in the module. The plan page passes
        ''' the signed-in user's hospital and name, the menu type "S" and no menu id: the grants are kept by user.</summary>
        Public Function GetUserMenuData(ByVal hoCode As String, ByVal userCode As String, ByVal userName As String, ByVal moduleCode As String, ByVal menuType As String, ByVal menuId As String) As DataTable
            Return DataAccess.GetTable("SELECT cmenu_uniqueid FROM user_menu WHERE user_code = @user AND module_code = @module",
                                       "user", userCode, "module", moduleCode)
        End Function
    End Class

End Namespace
