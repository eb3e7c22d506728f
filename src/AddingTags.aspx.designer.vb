Option Strict On
Option Explicit On


Partial Public Class AddingTags

    '''<summary>
    '''tb_addTag control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tb_addTag As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''bt_SubTag control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents bt_SubTag As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''lb_Tag control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lb_Tag As Global.System.Web.UI.WebControls.Label
End Class
