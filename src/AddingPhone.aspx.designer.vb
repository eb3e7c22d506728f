Option Strict On
Option Explicit On


Partial Public Class AddingPhone

    '''<summary>
    '''tb_BrandName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tb_BrandName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''tb_PhoneName control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tb_PhoneName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''fu_PhonePicture control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents fu_PhonePicture As Global.System.Web.UI.WebControls.FileUpload

    '''<summary>
    '''dd_PhoneVersion control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents dd_PhoneVersion As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''SqlDataSource1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents SqlDataSource1 As Global.System.Web.UI.WebControls.SqlDataSource

    '''<summary>
    '''tb_DateRelease control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tb_DateRelease As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''tb_PhoneReview control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tb_PhoneReview As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''bt_SubmitPhone control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents bt_SubmitPhone As Global.System.Web.UI.WebControls.Button
End Class
