' Searches a log table for rows whose column, named by the chosen user, starts with the typed
' action text on a given day, and shows them in a grid. Page_Load sets the connection string on
' each request before any handler runs. Buscar puts its parameters on the shared command, then
' CONSULTA runs the SQL and refills the shared table. Each query replaces the previous result.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Web.UI
Imports System.Configuration



Public Class VerBitacora

    Inherits System.Web.UI.Page

    Friend nuevaconexion As New MySqlConnection
    Friend comando As New MySqlCommand
    Friend datostabla As New DataTable
    Friend adap As New MySqlDataAdapter
    Friend datos As New DataSet
    Friend mipos As Integer

    ''' <summary>
    ''' Empties the shared DataSet and DataTable, then fills the table through comando. Fill opens
    ''' and closes the closed connection itself. Callers must add any parameters before calling.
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

    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        nuevaconexion.ConnectionString = ConfigurationManager.ConnectionStrings("conexion").ConnectionString
    End Sub

    Sub LLenarComboUsuario()
        CONSULTA("SELECT * FROM usuarios ORDER BY nombre ASC")
        ComboUsuario.Items.Clear()
        ' Reading through datos by table name reaches the same datostabla object.
        For f = 0 To datos.Tables(datostabla.TableName).Rows.Count - 1
            ComboUsuario.Items.Add(datos.Tables(datostabla.TableName).Rows(f).Item("nombre"))
        Next

    End Sub

    Sub Buscar()

        comando.Parameters.Clear()
        ' The trailing % makes this a prefix match, e.g. "alta" matches "alta usuario".
        comando.Parameters.AddWithValue("@accion", TxtAccion.Text + "%")
        comando.Parameters.AddWithValue("@dia", TxtFecha.Text)
        ' The combo text becomes a quoted column identifier. Backticks are doubled so the name
        ' stays inside the quotes.
        CONSULTA("SELECT * FROM bitacora WHERE `" + ComboUsuario.Text.Replace("`", "``") + "` LIKE @accion AND dia = @dia")

        If datos.Tables(datostabla.TableName).Rows.Count > 0 Then
            ConfigurationManager.AppSettings("TotalRegistros") = datos.Tables(datostabla.TableName).Rows.Count
            DataUsuario.DataSource = datos.Tables(datostabla.TableName)
            DataUsuario.DataBind()
            LblMsg.Visible = False
            DataUsuario.Visible = True
        Else
            LblMsg.Visible = True
            LblMsg.Text = "No Existe Registro con ese Criterio"
            DataUsuario.Visible = False
        End If
    End Sub

    Protected Sub ImgBtnBuscar_Click(sender As Object, e As Web.UI.ImageClickEventArgs) Handles ImgBtnBuscar.Click
        ' Both the action and the date must be non-empty before searching.
        If TxtAccion.Text <> "" And TxtFecha.Text <> "" Then
            Buscar()
        Else
            LblMsg.Visible = True
            LblMsg.Text = "Debe Completar los datos requeridos"
        End If
    End Sub


    Protected Sub ComboUsuario_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboUsuario.SelectedIndexChanged

    End Sub

    Protected Sub ImgBtnLimpiar_Click(sender As Object, e As ImageClickEventArgs) Handles ImgBtnLimpiar.Click
        TxtAccion.Text = ""
        DataUsuario.Visible = False
    End Sub

    Protected Sub Calendar2_SelectionChanged(sender As Object, e As EventArgs) Handles Calendar2.SelectionChanged
        ' The date becomes text in the current culture's format, and Buscar sends that text as
        ' @dia.
        TxtFecha.Text = Calendar2.SelectedDate
    End Sub
End Class
