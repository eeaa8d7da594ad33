Imports System.Web.UI
Imports MySql.Data.MySqlClient

Public Class AdministracionHoras
    Inherits System.Web.UI.Page

    Friend nuevaconexion As New MySqlConnection
    Friend comando As New MySqlCommand
    Friend datostabla As New DataTable
    Friend adap As New MySqlDataAdapter
    Friend datos As New DataSet

    ''' <summary>
    ''' The slot columns of horario_disponible and the "HH:mm" text that each one holds while it is
    ''' free, as ReservarAnularHoras.CONDICIONAL maps them.
    ''' </summary>
    Private ReadOnly columnas() As String = {"ocho_treinta", "nueve", "nueve_treinta", "diez", "diez_treinta", "once", "once_treinta", "doce", "doce_treinta", "una", "una_treinta", "dos", "dos_treinta", "tres", "tres_treinta", "cuatro", "cuatro_treinta", "cinco", "cinco_treinta", "seis", "seis_treinta", "siete", "siete_treinta", "ocho", "veinte_treinta"}
    ''' <summary>
    ''' Parallel to columnas: horas(i) goes into columnas(i), so both arrays must keep 25 items in
    ''' the same order.
    ''' </summary>
    Private ReadOnly horas() As String = {"08:30", "09:00", "09:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30"}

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
            LLenarCombo()
        End If
    End Sub

    ''' <summary>
    ''' Fills the professional list on first load only. Each item reads nombre, two spaces, apellido
    ''' (for example "Rosa  Muñoz"), and that text is what Guardar stores as profesional.
    ''' </summary>
    Sub LLenarCombo()
        CONSULTA("SELECT * FROM profesionales ORDER BY nombre ASC")
        ComboProfesional.Items.Clear()
        For i As Integer = 0 To datos.Tables(datostabla.TableName).Rows.Count - 1
            ComboProfesional.Items.Add(datos.Tables(datostabla.TableName).Rows(i).Item("nombre") & "  " & datos.Tables(datostabla.TableName).Rows(i).Item("apellido"))
        Next
    End Sub

    Protected Sub Calendar1_SelectionChanged(sender As Object, e As EventArgs) Handles Calendar1.SelectionChanged
        ' SelectedDate becomes text through the current culture, and that text is the
        ' fecha_disponible that Guardar searches for and stores.
        TxtDia.Text = Calendar1.SelectedDate
    End Sub

    Sub Guardar()
        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@fecha", TxtDia.Text)
        comando.Parameters.AddWithValue("@profesional", ComboProfesional.Text)
        ' A professional may have only one row per date; an existing row stops the insert.
        CONSULTA("SELECT * FROM horario_disponible WHERE fecha_disponible = @fecha AND profesional = @profesional")
        If datos.Tables(datostabla.TableName).Rows.Count > 0 Then
            LblMsg.Text = "Esta fecha ya ha sido Creada"
        Else
            ' @fecha and @profesional are still on comando from the check above, so only @h0 to
            ' @h24 are added next to them.
            For i As Integer = 0 To horas.Length - 1
                comando.Parameters.AddWithValue("@h" & i, horas(i))
            Next
            ' The join yields "0, @h1, …, @h24" after the leading "@h", so VALUES lists @h0 to
            ' @h24 in the order of columnas. The insert runs through CONSULTA's Fill and returns
            ' no rows, so datostabla ends up empty.
            CONSULTA("INSERT INTO horario_disponible(fecha_disponible, profesional, " & String.Join(", ", columnas) & ") VALUES(@fecha, @profesional, @h" & String.Join(", @h", Enumerable.Range(0, horas.Length)) & ")")
            LblMsg.Text = "Horario Creado Satisfactoriamente"
        End If
    End Sub

    Protected Sub ImgBtnGuardar_Click(sender As Object, e As ImageClickEventArgs) Handles ImgBtnGuardar.Click
        ' Both the professional and the day must be non-empty before any query runs.
        If ComboProfesional.Text <> "" And TxtDia.Text <> "" Then
            Guardar()
        Else
            LblMsg.Text = "Complete los Campos Requeridos"
        End If
    End Sub
End Class
