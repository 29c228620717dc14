Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>
    ''' Reads the menu rights of a user.
    ''' </summary>
    Public Class MenuBLL

        ''' <summary>
        ''' The user's rights rows (CMENU_UNIQUEID) for the module and menu type given.
        ''' </summary>
        Public Function GetUserMenuData(ByVal hoCode As String, ByVal userCode As String, ByVal userName As String, ByVal moduleCode As String, ByVal menuType As String, ByVal pageName As String) As DataTable
            Using command As New NpgsqlCommand("SELECT cmenu_uniqueid FROM user_menu_rights WHERE ho_code = @ho AND user_code = @user AND module_code = @module AND menu_type = @type")
                command.Parameters.AddWithValue("ho", hoCode)
                command.Parameters.AddWithValue("user", userCode)
                command.Parameters.AddWithValue("module", moduleCode)
                command.Parameters.AddWithValue("type", menuType)
                Return Database.Fill(command)
            End Using
        End Function
    End Class
End Namespace
