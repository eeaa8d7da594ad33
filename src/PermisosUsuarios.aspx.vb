' Each page load reads every row of the pacientes table through CONSULTA into one shared DataTable
' and binds it to GridPersona. It also records the row count in the application settings.
Imports MySql.Data.MySqlClient
Imports System.Configuration

Public Class PermisosUsuarios
    Inherits System.Web.UI.Page

    Friend nuevaconexion As New MySqlConnection
    Friend comando As New MySqlCommand
    Friend datostabla As New DataTable
    Friend adap As New MySqlDataAdapter
    Friend datos As New DataSet
    Friend mipos As Integer

    Sub CONSULTA(ByVal varsql As String)
        nuevaconexion.Close()
        datos.Tables.Clear()
        datostabla.Rows.Clear()
        datostabla.Columns.Clear()
        datos.Clear()
        comando.Connection = nuevaconexion
        comando.CommandText = varsql
        adap.SelectCommand = comando
        ' Fill opens the closed connection itself and closes it again.
        adap.Fill(datostabla)
        datos.Tables.Add(datostabla)
        nuevaconexion.Close()
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        nuevaconexion.ConnectionString = ConfigurationManager.ConnectionStrings("conexion").ConnectionString
        VerPaciente()
    End Sub

    Sub VerPaciente()

        CONSULTA("SELECT * FROM pacientes")

        ' With zero rows the grid is not bound and the stored count is left unchanged.
        If datos.Tables(datostabla.TableName).Rows.Count > 0 Then

            ConfigurationManager.AppSettings("TotalRegistros") = datos.Tables(datostabla.TableName).Rows.Count
            GridPersona.DataSource = datos.Tables(datostabla.TableName)
            GridPersona.DataBind()

        End If

    End Sub

End Class
