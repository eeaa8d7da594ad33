' Runs SQL queries for a page that sets its MySQL connection string from the "conexion" entry on
' each load. CONSULTA refills a shared DataTable and DataSet, so it must be called after
' Page_Load.
Imports System.Web.UI.WebControls
Imports System.Data
Public Class ImpresionAgendamiento
    Inherits System.Web.UI.Page
    Friend nuevaconexion As New MySql.Data.MySqlClient.MySqlConnection
    Friend comando As New MySql.Data.MySqlClient.MySqlCommand
    Friend datostabla As New DataTable
    Friend adap As New MySql.Data.MySqlClient.MySqlDataAdapter
    Friend datos As New DataSet
    Friend mipos As Integer
    Public Sub CONSULTA(ByVal varsql As String)
        nuevaconexion.Close()
        ' The DataSet is emptied before the same DataTable is added back, because adding a table
        ' that already belongs to the set would throw.
        datos.Tables.Clear()
        datostabla.Rows.Clear()
        datostabla.Columns.Clear()
        datos.Clear()
        comando.Connection = nuevaconexion
        comando.CommandText = varsql
        adap.SelectCommand = comando
        adap.Fill(datostabla)
        datos.Tables.Add(datostabla)
        nuevaconexion.Close()
    End Sub
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        nuevaconexion.ConnectionString = ConfigurationManager.ConnectionStrings("conexion").ConnectionString
    End Sub

End Class
