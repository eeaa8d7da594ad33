Imports MySql.Data.MySqlClient

Public Class ActividadesPendientes
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Per-request state shared by CONSULTA and its callers: comando keeps whatever parameters a
    ''' caller added before calling CONSULTA, and datostabla is reused for every query.
    ''' </summary>
    Friend nuevaconexion As New MySqlConnection
    Friend comando As New MySqlCommand
    Friend datostabla As New DataTable
    Friend adap As New MySqlDataAdapter
    Friend datos As New DataSet

    ''' <summary>
    ''' Fills datostabla with the rows of varsql, run through comando with its current parameters.
    ''' The adapter opens and closes the connection itself. Clearing the columns first lets a query
    ''' with a different shape replace the last one.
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
        ' A table can sit in only one DataSet collection, hence the Tables.Clear above. Once it is
        ' added, datos.Tables(datostabla.TableName) finds this same table.
        datos.Tables.Add(datostabla)
        nuevaconexion.Close()
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        nuevaconexion.ConnectionString = ConfigurationManager.ConnectionStrings("conexion").ConnectionString
        If Not IsPostBack Then
            VerActividades()
        End If
    End Sub

    ''' <summary>
    ''' Lists the activities of the month and year that CalendarioActividades left in Module1.
    ''' </summary>
    Sub VerActividades()
        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@mes", Mes)
        comando.Parameters.AddWithValue("@anio", Año)
        CONSULTA("SELECT * FROM calendario_actividades WHERE mes = @mes AND año = @anio")
        ' When no row matches, the grid stays unbound and only the message shows.
        If datos.Tables(datostabla.TableName).Rows.Count > 0 Then
            GridActividades.DataSource = datos.Tables(datostabla.TableName)
            GridActividades.DataBind()
        Else
            LblMsg.Text = "No Existen Actividades para ese Mes"
        End If
    End Sub
End Class
