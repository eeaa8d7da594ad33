Partial Public Class AdministracionHoras

    Protected WithEvents Label3 As Global.System.Web.UI.WebControls.Label

    Protected WithEvents Label4 As Global.System.Web.UI.WebControls.Label

    Protected WithEvents ComboProfesional As Global.System.Web.UI.WebControls.DropDownList

    Protected WithEvents Calendar1 As Global.System.Web.UI.WebControls.Calendar

    Protected WithEvents TxtDia As Global.System.Web.UI.WebControls.TextBox

    Protected WithEvents ImgBtnGuardar As Global.System.Web.UI.WebControls.ImageButton

    Protected WithEvents LblMsg As Global.System.Web.UI.WebControls.Label
End Class
