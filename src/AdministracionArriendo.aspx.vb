' Records hour entries per professional in the MySQL arriendo table and lets a selected entry be
' edited. Every statement runs through CONSULTA, which reuses one shared command, adapter and
' DataTable, so callers add the command's parameters first and then read results from datos. The
' first load fills the professionals list. Saving inserts a row, picking a grid row reloads that
' professional's rows into the form, and modifying updates the row that matches the grid's old
' values. Both then rebind the grid and clear the inputs.
Imports System.Configuration
Imports System.Web.UI
Imports System.Web.UI.WebControls

Imports MySql.Data
Imports MySql.Data.MySqlClient

Public Class AdministracionArriendo
    Inherits System.Web.UI.Page
    Private varseleccion As Integer
    Friend nuevaconexion As MySqlConnection = New MySqlConnection
    Friend comando As MySqlCommand = New MySqlCommand
    Friend datostabla As DataTable = New DataTable
    Friend adap As MySqlDataAdapter = New MySqlDataAdapter
    Friend datos As DataSet = New DataSet
    Friend mipos As Integer

    ''' <summary>
    ''' Empties and detaches the previous table, then refills datostabla and adds it back, so datos
    ''' always holds one table reachable by datostabla.TableName. Parameters are left untouched, so
    ''' callers must clear and add them before calling. INSERT and UPDATE also go through Fill and
    ''' leave an empty table.
    ''' </summary>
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
    Public Sub Limpiar()
        ComboDia.Text = ""
        ComboMes.Text = ""
        TxtCant.Text = ""
        ComboModalidad.Text = ""
    End Sub
    Public Sub controles(ByVal a As Boolean, ByVal b As Boolean)
        ComboProfesionales.Enabled = a
        ComboDia.Enabled = a
        ComboMes.Enabled = a
        TxtCant.Enabled = a
        ComboModalidad.Enabled = a

    End Sub
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        nuevaconexion.ConnectionString = ConfigurationManager.ConnectionStrings("conexion").ConnectionString
        If Not IsPostBack Then
            LLenarComboProfesionales()
        End If

    End Sub
    Public Sub LLenarComboProfesionales()
        CONSULTA("SELECT * FROM profesionales ORDER BY nombre ASC")
        ComboProfesionales.Items.Clear()

        ' Each item's text is "nombre  apellido" with two spaces. Mostrar later filters
        ' arriendo.profesional by exactly this text.
        For i = 0 To datos.Tables(datostabla.TableName).Rows.Count() - 1
            ComboProfesionales.Items.Add(datos.Tables(datostabla.TableName).Rows(i).Item("nombre") &
         "  " & datos.Tables(datostabla.TableName).Rows(i).Item("apellido"))
        Next

    End Sub

    Public Sub Mostrar()

        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@profesional", ComboProfesionales.Text)
        CONSULTA("SELECT profesional,dia,mes,cant_horas,modalidad FROM arriendo where profesional = @profesional")

        ' With zero rows the grid is not rebound, so it keeps showing the previously bound rows.
        If datos.Tables(datostabla.TableName).Rows.Count > 0 Then
            ConfigurationManager.AppSettings("TotalRegistros") = datos.Tables(datostabla.TableName).Rows.Count
            GridHoras.DataSource = datos.Tables(datostabla.TableName)

            GridHoras.DataBind()

        End If
    End Sub
    ''' <summary>
    ''' i is a grid row index applied to the freshly queried table. This relies on the rows coming
    ''' back in the same order as when the grid was bound, since the query has no ORDER BY.
    ''' </summary>
    Public Sub MostrarHora(ByVal i As Integer)

        ComboProfesionales.Text = datos.Tables(datostabla.TableName).Rows(i).Item("profesional")
        ComboDia.Text = datos.Tables(datostabla.TableName).Rows(i).Item("dia")
        ComboMes.Text = datos.Tables(datostabla.TableName).Rows(i).Item("mes")
        TxtCant.Text = datos.Tables(datostabla.TableName).Rows(i).Item("cant_horas")
        ComboModalidad.Text = datos.Tables(datostabla.TableName).Rows(i).Item("modalidad")

    End Sub
    Public Sub Guardar()

        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@profesional", ComboProfesionales.Text)
        comando.Parameters.AddWithValue("@dia", ComboDia.Text)
        comando.Parameters.AddWithValue("@mes", ComboMes.Text)
        comando.Parameters.AddWithValue("@cant_horas", TxtCant.Text)
        comando.Parameters.AddWithValue("@modalidad", ComboModalidad.Text)
        ' Column values are sent as the controls' raw text, so the profesional column stores the
        ' combo's display text.
        CONSULTA("INSERT INTO arriendo(profesional,dia, mes,cant_horas,modalidad)VALUES(@profesional, @dia, @mes, @cant_horas, @modalidad)")
        LblMsg.Text = "Datos Almacenados Exitosamente"
        Mostrar()
        Limpiar()
    End Sub

    ''' <summary>
    ''' ComboProfesionales is not part of this check. A save goes ahead with whatever professional
    ''' text is current.
    ''' </summary>
    Protected Sub BtnGuardar_Click(sender As Object, e As EventArgs) Handles BtnGuardar.Click
        'Confirmo q todos lo campos esten llenos, sino debe asignar un valor para guardar
        If ComboDia.Text <> "Seleccione" And ComboMes.Text <> "Seleccione" And TxtCant.Text <> "" And ComboModalidad.Text <> "Seleccione" Then
            Guardar()
        Else
            LblMsg.Visible = True
            LblMsg.Text = "Debe Completar Todos los Datos"
        End If
    End Sub

    Protected Sub GridHoras_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GridHoras.SelectedIndexChanged
        ' The cell text is HTML-decoded so that names with special characters compare equal to the
        ' stored value in Mostrar.
        ComboProfesionales.Text = Server.HtmlDecode(GridHoras.SelectedRow.Cells(1).Text)
        Mostrar()
        ' Mostrar must run first: MostrarHora reads the row at this index from the table that
        ' Mostrar reloads.
        MostrarHora(GridHoras.SelectedIndex)
        ' Disables the inputs, so the loaded row is shown read-only until BtnEditar re-enables
        ' them.
        controles(False, True)

    End Sub

    Protected Sub BtnEditar_Click(sender As Object, e As EventArgs) Handles BtnEditar.Click
        controles(True, False)
        varseleccion = 2
    End Sub

    Protected Sub BtnModificar_Click(sender As Object, e As EventArgs) Handles BtnModificar.Click

        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@dia", ComboDia.Text)
        comando.Parameters.AddWithValue("@mes", ComboMes.Text)
        comando.Parameters.AddWithValue("@cant_horas", TxtCant.Text)
        comando.Parameters.AddWithValue("@modalidad", ComboModalidad.Text)
        comando.Parameters.AddWithValue("@profesional", ComboProfesionales.Text)
        ' The row selected in the grid, as it was before the edit: only that row is changed.
        comando.Parameters.AddWithValue("@dia_antes", Server.HtmlDecode(GridHoras.SelectedRow?.Cells(2).Text))
        comando.Parameters.AddWithValue("@mes_antes", Server.HtmlDecode(GridHoras.SelectedRow?.Cells(3).Text))
        comando.Parameters.AddWithValue("@cant_horas_antes", GridHoras.SelectedRow?.Cells(4).Text)
        comando.Parameters.AddWithValue("@modalidad_antes", Server.HtmlDecode(GridHoras.SelectedRow?.Cells(5).Text))
        ' All five old values identify the row. LIMIT 1 matters with duplicates: if two rows both
        ' hold the same dia, mes, 3 hours and modalidad, only one of them is changed.
        CONSULTA("UPDATE arriendo SET dia =@dia, mes=@mes, cant_horas=@cant_horas,modalidad=@modalidad WHERE profesional=@profesional AND dia=@dia_antes AND mes=@mes_antes AND cant_horas=@cant_horas_antes AND modalidad=@modalidad_antes LIMIT 1")
        LblMsg.Visible = True
        LblMsg.Text = "Datos Modificados Satisfactoriamente"
        ' Rebinding after the update clears the grid's old values, so the next edit must start
        ' from a fresh selection.
        Mostrar()
        Limpiar()
    End Sub

End Class
