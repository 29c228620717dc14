Option Strict On
Option Explicit On


Partial Public Class PharmacyStore_PharmacyStore

    '''<summary>
    '''Masterhead control.
    '''</summary>
    Protected WithEvents Masterhead As Global.System.Web.UI.WebControls.ContentPlaceHolder

    '''<summary>
    '''txtStoreCounter control.
    '''</summary>
    Protected WithEvents txtStoreCounter As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''ScriptManager1 control.
    '''</summary>
    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager

    '''<summary>
    '''DoctorContentPlaceHolder control.
    '''</summary>
    Protected WithEvents DoctorContentPlaceHolder As Global.System.Web.UI.WebControls.ContentPlaceHolder
End Class
