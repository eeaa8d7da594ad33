Partial Public Class ObservacionesSinLeer

    Protected WithEvents Label3 As Global.System.Web.UI.WebControls.Label

    Protected WithEvents LblMsg As Global.System.Web.UI.WebControls.Label

    Protected WithEvents GridObservaciones As Global.System.Web.UI.WebControls.GridView
End Class
