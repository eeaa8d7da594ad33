' On first load the page fills a drop-down with each professional's name and surname. When the
' month changes, it lists that professional's rentals for the month in a grid, with the summed
' fifth column in the footer. Every query goes through CONSULTA, which reuses one connection,
' command, adapter, DataTable and DataSet, so their results are overwritten on each call.
Imports MySql.Data.MySqlClient
Imports System.Configuration.ConfigurationManager
Imports System.Web.UI.WebControls
Public Class ReporteArriendoHoras
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Running total used by GridHoras_RowDataBound and printed in the footer; for example, bound
    ''' values 2 and 3.5 give 5.5.
    ''' </summary>
    Dim sumahoras As Double = 0
    Sub CONSULTA(ByVal varsql As String)
        nuevaconexion.Close()
        ' The table is detached before clearing because a DataTable can belong to only one
        ' DataSet; re-adding it below would otherwise throw.
        datos.Tables.Clear()
        datostabla.Rows.Clear()
        datostabla.Columns.Clear()
        datos.Clear()
        comando.Connection = nuevaconexion
        comando.CommandText = varsql
        adap.SelectCommand = comando
        ' Fill opens the closed connection itself and closes it again afterwards.
        adap.Fill(datostabla)
        datos.Tables.Add(datostabla)
        nuevaconexion.Close()
    End Sub
    Friend nuevaconexion As New MySql.Data.MySqlClient.MySqlConnection
    Friend comando As New MySqlCommand
    Friend datostabla As New DataTable
    Friend adap As New MySql.Data.MySqlClient.MySqlDataAdapter
    Friend datos As New DataSet
    Friend mipos As Integer
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        nuevaconexion.ConnectionString = ConfigurationManager.ConnectionStrings("conexion").ConnectionString
        ' Only the first request fills the combo; postbacks keep its items and selection from view
        ' state.
        If Not Page.IsPostBack Then
            LLenarComboProfesionales()
        End If
    End Sub
    Sub LLenarComboProfesionales()

        CONSULTA("SELECT * FROM profesionales ORDER BY nombre ASC")
        ComboProfesionales.Items.Clear()
        For i As Integer = 0 To datos.Tables(datostabla.TableName).Rows.Count - 1
            ComboProfesionales.Items.Add(datos.Tables(datostabla.TableName).Rows(i).Item("nombre") & "  " & datos.Tables(datostabla.TableName).Rows(i).Item("apellido"))
        Next

    End Sub
    Protected Sub ComboMes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboMes.SelectedIndexChanged
        Buscar()
    End Sub
    Sub Buscar()
        ' The command is shared, so earlier parameters must be removed before this query's are
        ' added.
        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@profesional", ComboProfesionales.Text)
        comando.Parameters.AddWithValue("@mes", ComboMes.Text)
        CONSULTA("SELECT profesional,dia,mes,cant_horas,modalidad FROM arriendo WHERE profesional=@profesional and mes=@mes")
        If datos.Tables(datostabla.TableName).Rows.Count > 0 Then
            GridHoras.Visible = True
            AppSettings.Item("TotalRegistros") = datos.Tables(datostabla.TableName).Rows.Count
            GridHoras.DataSource = datos.Tables(datostabla.TableName)
            GridHoras.DataBind()
        Else
            LblMsg.Text = "No existe reporte con ese criterio"
            GridHoras.Visible = False
        End If

    End Sub


    Private Sub GridHoras_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles GridHoras.RowDataBound

        If e.Row.RowType = DataControlRowType.DataRow Then
            ' Rows are summed only during this request's bind, since sumahoras restarts at 0 with
            ' each new page object. The cell text is converted to Double implicitly.
            sumahoras = sumahoras + e.Row.Cells(4).Text

        ElseIf e.Row.RowType = DataControlRowType.Footer Then
            e.Row.Cells(3).Text = "total"
            ' The footer binds after all data rows, so sumahoras already holds the full total
            ' here.
            e.Row.Cells(4).Text = sumahoras.ToString



        End If
    End Sub
End Class
