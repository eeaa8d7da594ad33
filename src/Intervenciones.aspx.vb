' Lists patients in a drop-down on first load and shows today's date. The link button fetches that
' day's appointments into a grid, and picking a row stores the professional and patient identifier
' in NomProfesional and RutPaciente before redirecting to FichaPaciente.aspx. Each query goes
' through CONSULTA, which reuses one command, adapter, table and DataSet.
Imports System.Data
Imports System.Web.UI.WebControls
Imports System.Configuration

Public Class Intervenciones
    Inherits System.Web.UI.Page

    Friend nuevaconexion As New MySql.Data.MySqlClient.MySqlConnection
    Friend comando As New MySql.Data.MySqlClient.MySqlCommand
    Friend datostabla As New DataTable
    Friend adap As New MySql.Data.MySqlClient.MySqlDataAdapter
    Friend datos As New DataSet
    Friend mipos As Integer
    Public Sub CONSULTA(ByVal varsql As String)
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
    Public Sub LLenarCombo()
        CONSULTA("SELECT * FROM pacientes ORDER BY nombre ASC")
        ComboPaciente.Items.Clear()
        For pos As Integer = 0 To datos.Tables(datostabla.TableName).Rows.Count - 1
            ' Each entry is the name and surname joined by two spaces, in the nombre order of the
            ' query.
            ComboPaciente.Items.Add(datos.Tables(datostabla.TableName).Rows(pos).Item("nombre") & "  " & datos.Tables(datostabla.TableName).Rows(pos).Item("apellido"))
        Next pos

    End Sub
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        nuevaconexion.ConnectionString = ConfigurationManager.ConnectionStrings("conexion").ConnectionString
        If IsPostBack = False Then
            LLenarCombo()
            LblFecha.Text = Date.Today
        End If

    End Sub
    Sub VerHoras()
        ' The shared command keeps its parameters between calls, so they are cleared before @dia
        ' is added.
        comando.Parameters.Clear()
        ' The date is compared as the label's text, which is set to Date.Today on first load and
        ' kept across postbacks.
        comando.Parameters.AddWithValue("@dia", LblFecha.Text)
        CONSULTA("SELECT profesional,nom_paciente,rut_paciente,dia,hora,valor FROM agendamiento where dia = @dia")
        If datos.Tables(datostabla.TableName).Rows.Count > 0 Then
            GridHoras.Visible = True
            ConfigurationManager.AppSettings("TotalRegistros") = datos.Tables(datostabla.TableName).Rows.Count
            GridHoras.DataSource = datos.Tables(datostabla.TableName)
            GridHoras.DataBind()
        Else
            LblMsg.Text = "No Existen Horas Pendientes para el Día de Hoy"
        End If

    End Sub

    Protected Sub GridHoras_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GridHoras.SelectedIndexChanged
        ' The cell indices run one past the query's column order, so cell 1 holds profesional and
        ' cell 3 holds rut_paciente. HtmlDecode undoes the grid's encoding of the name.
        LblRut.Text = GridHoras.SelectedRow.Cells(3).Text
        LblProfesional.Text = Server.HtmlDecode(GridHoras.SelectedRow.Cells(1).Text)
        NomProfesional = LblProfesional.Text
        RutPaciente = LblRut.Text
        Response.Redirect("FichaPaciente.aspx")

    End Sub

    Protected Sub LinkButton1_Click(sender As Object, e As EventArgs) Handles LinkButton1.Click
        VerHoras()
    End Sub
End Class
