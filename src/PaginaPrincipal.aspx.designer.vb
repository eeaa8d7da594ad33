Partial Public Class PaginaPrincipal

    Protected WithEvents Label4 As Global.System.Web.UI.WebControls.Label

    Protected WithEvents TxtUsuario As Global.System.Web.UI.WebControls.TextBox

    Protected WithEvents Label5 As Global.System.Web.UI.WebControls.Label

    Protected WithEvents TxtClave As Global.System.Web.UI.WebControls.TextBox

    Protected WithEvents BtnIngresar As Global.System.Web.UI.WebControls.Button

    Protected WithEvents LblMsg As Global.System.Web.UI.WebControls.Label
End Class
