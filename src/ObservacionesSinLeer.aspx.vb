Imports MySql.Data.MySqlClient

Public Class ObservacionesSinLeer
    Inherits System.Web.UI.Page

    Friend nuevaconexion As New MySqlConnection
    Friend comando As New MySqlCommand
    Friend datostabla As New DataTable
    Friend adap As New MySqlDataAdapter
    Friend datos As New DataSet

    ''' <summary>
    ''' Parameters set on comando before the call are used by the query, and the table is rebuilt
    ''' for each result.
    ''' </summary>
    Sub CONSULTA(ByVal varsql As String)
        nuevaconexion.Close()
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
        If Not IsPostBack Then
            VerObservaciones()
        End If
    End Sub

    ''' <summary>
    ''' Lists only rows whose estado is exactly "Sin Leer", with four columns for the grid. Rows
    ''' with any other estado, such as "Leída", never show.
    ''' </summary>
    Sub VerObservaciones()
        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@estado", "Sin Leer")
        CONSULTA("SELECT fecha, profesional, paciente, obs FROM observaciones WHERE estado = @estado")
        ' When no row matches, the grid stays unbound and only the message shows.
        If datos.Tables(datostabla.TableName).Rows.Count > 0 Then
            GridObservaciones.DataSource = datos.Tables(datostabla.TableName)
            GridObservaciones.DataBind()
        Else
            LblMsg.Text = "No Existen Observaciones Sin Leer"
        End If
    End Sub
End Class
