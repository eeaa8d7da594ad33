Imports MySql.Data.MySqlClient
Imports System.Configuration
Imports System.Web.UI


Public Class ReporteAgendamiento
    Inherits System.Web.UI.Page
    Private fecha As DateTime
    Private mifecha As String

    Private fecha2 As DateTime
    Private mifecha2 As String

    Friend nuevaconexion As New MySqlConnection
    Friend comando As New MySqlCommand
    Friend datostabla As New DataTable
    Friend adap As New MySqlDataAdapter
    Friend datos As New DataSet
    Friend mipos As Integer

    ''' <summary>
    ''' Refills the one shared table on every call, clearing columns too, since each query may
    ''' return a different shape.
    ''' </summary>
    Sub CONSULTA(ByVal varsql As String)
        nuevaconexion.Close()
        ' The table must leave the set before it is added back, because a DataTable can belong to
        ' only one DataSet.
        datos.Tables.Clear()
        datostabla.Rows.Clear()
        datostabla.Columns.Clear()
        datos.Clear()
        comando.Connection = nuevaconexion
        comando.CommandText = varsql
        adap.SelectCommand = comando
        ' Fill opens the closed connection itself and closes it again when done.
        adap.Fill(datostabla)
        datos.Tables.Add(datostabla)
        nuevaconexion.Close()
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        nuevaconexion.ConnectionString = ConfigurationManager.ConnectionStrings("conexion").ConnectionString
    End Sub

    Public Sub LLenarComboProfesional()

        CONSULTA("SELECT * FROM profesionales ORDER BY nombre ASC")

        ComboProfesional.Items.Clear()

        For i = 0 To datos.Tables(datostabla.TableName).Rows.Count - 1
            ComboProfesional.Items.Add(datos.Tables(datostabla.TableName).Rows(i).Item("nombre") & "  " & datos.Tables(datostabla.TableName).Rows(i).Item("apellido"))
        Next

    End Sub

    Public Sub Buscar()

        ' The command object is reused, so parameters from an earlier search are dropped first.
        comando.Parameters.Clear()
        ' The trailing percent sign makes this a prefix match: "Ana" finds both "Ana" and
        ' "Anabel".
        comando.Parameters.AddWithValue("@buscar", TxtBuscar.Text & "%")
        comando.Parameters.AddWithValue("@desde", TxtDesde.Text)
        comando.Parameters.AddWithValue("@hasta", TxtHasta.Text)
        ' The column name is taken from the list text with backticks doubled, so it stays one
        ' quoted identifier; BETWEEN includes both end dates. The dates are text in the month-first
        ' form that the calendars give here, and are compared as dates, not as text.
        CONSULTA("SELECT id_agendamiento,profesional,nom_paciente,apellidos,dia,hora,valor FROM agendamiento WHERE `" & ComboProfesional.Text.Replace("`", "``") & "` LIKE @buscar and STR_TO_DATE(dia, '%m/%d/%Y') BETWEEN STR_TO_DATE(@desde, '%m/%d/%Y') AND STR_TO_DATE(@hasta, '%m/%d/%Y')")

        If datos.Tables(datostabla.TableName).Rows.Count > 0 Then
            GridReporteAgendamiento.Visible = True
            ConfigurationManager.AppSettings("TotalRegistros") = datos.Tables(datostabla.TableName).Rows.Count
            GridReporteAgendamiento.DataSource = datos.Tables(datostabla.TableName)
            GridReporteAgendamiento.DataBind()
            LblMsg.Visible = False
        Else
            LblMsg.Visible = True
            LblMsg.Text = "No Existe Reporte con ese Criterio"
            GridReporteAgendamiento.Visible = False
        End If
    End Sub

    Protected Sub ImgBtnBuscar_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles ImgBtnBuscar.Click

        ' Both the field and the search text must be filled; the dates are not checked here.
        If ComboProfesional.Text <> "" And TxtBuscar.Text <> "" Then 'pregunto si algún campo está vacío
            Buscar()
        Else
            GridReporteAgendamiento.Visible = False
            LblMsg.Visible = True
            LblMsg.Text = "Seleccione Criterio de Búsqueda y Escriba En el Recuadro"
        End If
    End Sub

    ' LISTA DESPLEGABLE  FECHA DESDE ES DE TIPO TEXTBOX EL CALENDARIO ES  DATEDESDE

    Protected Sub DateDesde_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateDesde.SelectionChanged
        TxtDesde.Text = DateDesde.SelectedDate
    End Sub

    ' LISTA DESPLEGABLE FECHA HASTA ES DE TIPO TEXTBOX EL CALENDARIO ES DATEHASTA

    Protected Sub Datehasta_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Datehasta.SelectionChanged
        TxtHasta.Text = Datehasta.SelectedDate
    End Sub

End Class
