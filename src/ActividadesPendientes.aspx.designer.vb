Partial Public Class ActividadesPendientes

    Protected WithEvents Label3 As Global.System.Web.UI.WebControls.Label

    Protected WithEvents LblMsg As Global.System.Web.UI.WebControls.Label

    Protected WithEvents GridActividades As Global.System.Web.UI.WebControls.GridView
End Class
