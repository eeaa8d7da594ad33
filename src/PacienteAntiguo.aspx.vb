Imports MySql.Data.MySqlClient
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Configuration

Public Class PacienteAntiguo
    Inherits System.Web.UI.Page
    Friend nuevaconexion As New MySqlConnection
    Friend comando As New MySqlCommand
    Friend datostabla As New DataTable
    Friend adap As New MySqlDataAdapter
    Friend datos As New DataSet
    Friend mipos As Integer

    ''' <summary>
    ''' Runs a command and loads its result into datostabla, then exposes it through datos, so
    ''' callers read rows via datos.Tables(datostabla.TableName); parameters must already be on
    ''' comando before the call.
    ''' </summary>
    Public Sub CONSULTA(ByVal varsql As String)
        nuevaconexion.Close()
        ' The table must be removed from the DataSet first, because Tables.Add below throws if
        ' datostabla already belongs to it on a repeated call.
        datos.Tables.Clear()
        datostabla.Rows.Clear()
        datostabla.Columns.Clear()
        datos.Clear()
        comando.Connection = nuevaconexion
        comando.CommandText = varsql
        adap.SelectCommand = comando
        ' Fill opens and closes the connection itself when it starts closed.
        adap.Fill(datostabla)
        datos.Tables.Add(datostabla)
        nuevaconexion.Close()
    End Sub
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Load runs before postback click handlers, so the connection string is set before either
        ' query method runs.
        nuevaconexion.ConnectionString = ConfigurationManager.ConnectionStrings("conexion").ConnectionString
    End Sub
    Public Sub VerPacienteAntiguo()
        comando.Parameters.Clear()
        ' The trailing % makes LIKE a prefix match: "Ana" matches "Ana María".
        comando.Parameters.AddWithValue("@nom", TxtNom.Text & "%")
        ' The selected dropdown value becomes the column name searched in the query below.
        Dim campo As ListItem = ComboBuscar.Items.FindByValue(ComboBuscar.Text)
        If campo Is Nothing Then
            LblMsg.Visible = True
            DataPaciente.Visible = False
            LblMsg.Text = "No existe paciente antiguo con ese criterio"
            Exit Sub
        End If
        CONSULTA("SELECT * FROM paciente_antiguo WHERE " + campo.Value + " LIKE @nom")
        ' Any matching row shows the grid; zero rows hides it and shows the message instead.
        If (datos.Tables(datostabla.TableName).Rows.Count > 0) Then
            ConfigurationManager.AppSettings("TotalRegistros") = CStr(datos.Tables(datostabla.TableName).Rows.Count)
            DataPaciente.Visible = True
            DataPaciente.DataSource = datos.Tables(datostabla.TableName)
            DataPaciente.DataBind()
        Else
            LblMsg.Visible = True
            DataPaciente.Visible = False
            LblMsg.Text = "No existe paciente antiguo con ese criterio"
        End If
    End Sub
    Protected Sub ImageButton4_Click(sender As Object, e As ImageClickEventArgs) Handles ImageButton4.Click
        If TxtNom.Text <> "" Then
            Call VerPacienteAntiguo()
        Else
            LblMsg.Text = "Complete el Recuadro de Búsqueda"
        End If
    End Sub
    Protected Sub DataPaciente_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DataPaciente.SelectedIndexChanged
        ' Cell 2 is HTML-decoded so an encoded "&amp;" returns to "&" before filling TxtNom, which
        ' the delete then uses as its exact key.
        TxtNom.Text = Server.HtmlDecode(DataPaciente.SelectedRow.Cells(2).Text)
    End Sub
    Public Sub EliminarRegistro()
        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@nombre", TxtNom.Text)
        ' Removes every row whose nombre equals TxtNom exactly.
        CONSULTA("DELETE FROM paciente_antiguo WHERE nombre= @nombre")
        LblMsg.Visible = True
        LblMsg.Text = "Registro Eliminado Exitosamente"
    End Sub
    Protected Sub BtnEliminar_Click(sender As Object, e As ImageClickEventArgs) Handles BtnEliminar.Click
        If TxtNom.Text <> "" Then
            Call EliminarRegistro()
        Else
            LblMsg.Visible = True
            LblMsg.Text = "Debe primero seleccionar el registro"
        End If
    End Sub
End Class
