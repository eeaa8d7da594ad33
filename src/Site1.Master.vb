Imports System.Web.UI
Imports MySql.Data.MySqlClient
''' <summary>
''' A master page that, on every load, looks up the current user by the value of RutUsuario, shows
''' that user's name, group and today's date, and enables or disables six menu combos according to
''' the group's rows in the privileges table. Every query goes through CONSULTA, which refills one
''' shared DataTable, so each caller must read its result before the next query runs. Query
''' parameters are placed on the shared command before CONSULTA is called. ConsultaUsuario must run
''' before ConsultarPrivilegios, because it writes the group into label3, which ConsultarPrivilegios
''' then reads. The other handlers only redirect, either on the selected combo text or on an image
''' click.
''' </summary>
Public Class Site1
    Inherits System.Web.UI.MasterPage

    ''' <summary>
    ''' Its connection string is set in Page_Load, so it must be assigned before any query runs.
    ''' </summary>
    Friend nuevaconexion As New MySqlConnection
    Friend comando As New MySqlCommand
    ''' <summary>
    ''' This is the single result table reused by every query, and it is the only table held in
    ''' datos.
    ''' </summary>
    Friend datostabla As New DataTable
    Friend adap As New MySqlDataAdapter
    Friend datos As New DataSet
    Friend mipos As Integer


    ''' <summary>
    ''' The previous rows and columns are cleared first so that a query with a different column set
    ''' does not merge with the earlier schema. Parameters are left untouched, so those added by the
    ''' caller are used as they stand.
    ''' </summary>
    Sub CONSULTA(ByVal varsql As String)
        nuevaconexion.Close()
        ' The table is detached from the DataSet here so that the Add below does not fail, which
        ' it would if the table already belonged to the set.
        datos.Tables.Clear()
        datostabla.Rows.Clear()
        datostabla.Columns.Clear()
        datos.Clear()
        comando.Connection = nuevaconexion
        comando.CommandText = varsql
        adap.SelectCommand = comando
        ' Fill opens the closed connection for the query and closes it again afterwards.
        adap.Fill(datostabla)
        datos.Tables.Add(datostabla)
        nuevaconexion.Close()
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' This must precede ConsultaUsuario, since every query uses this connection.
        nuevaconexion.ConnectionString = ConfigurationManager.ConnectionStrings("conexion").ConnectionString
        ' The label briefly holds the RUT so that ConsultaUsuario can use it as the parameter.
        ' Mostrar then replaces it with the user's name.
        LblRutUsuario.Text = RutUsuario
        ConsultaUsuario()
        ConsultarPrivilegios()

        ' The date is converted to text in the current culture's format.
        LblFecha.Text = Date.Today

    End Sub

    Sub ConsultaUsuario()
        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@rut", LblRutUsuario.Text)
        CONSULTA("SELECT * FROM usuarios WHERE rut = @rut")
        ' The lookup by TableName resolves to datostabla itself, and only the first matching row
        ' is shown. If no row matches, the label keeps the RUT and label3 keeps its previous text,
        ' which then becomes the group used for privileges.
        If datos.Tables(datostabla.TableName).Rows.Count > 0 Then Mostrar(0)
    End Sub

    Sub Mostrar(ByVal i As Integer)
        ' After this line the label shows the name instead of the RUT.
        LblRutUsuario.Text = datos.Tables(datostabla.TableName).Rows(i).Item("nom_usuario")
        ' label3 carries the group into ConsultarPrivilegios.
        label3.Text = datos.Tables(datostabla.TableName).Rows(i).Item("grupo")

    End Sub

    Sub ConsultarPrivilegios()
        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@grupo", label3.Text)

        'Horas
        CONSULTA("SELECT * FROM privilegios WHERE grupo = @grupo and horas='Sí'")
        If datos.Tables(datostabla.TableName).Rows.Count > 0 Then
            ComboHoras.Enabled = True
        Else : ComboHoras.Enabled = False
        End If

        'Observaciones
        CONSULTA("SELECT * FROM privilegios WHERE grupo = @grupo and observaciones='Sí'")
        If datos.Tables(datostabla.TableName).Rows.Count > 0 Then
            ComboObs.Enabled = True
        Else : ComboObs.Enabled = False
        End If

        'Pacientes
        CONSULTA("SELECT * FROM privilegios WHERE grupo = @grupo and pacientes='Sí'")
        If datos.Tables(datostabla.TableName).Rows.Count > 0 Then
            ComboPacientes.Enabled = True
        Else : ComboPacientes.Enabled = False
        End If

        'Profesionales
        CONSULTA("SELECT * FROM privilegios WHERE grupo = @grupo and profesionales='Sí'")
        If datos.Tables(datostabla.TableName).Rows.Count > 0 Then
            ComboProfesionales.Enabled = True
        Else : ComboProfesionales.Enabled = False
        End If

        'Seguridad
        CONSULTA("SELECT * FROM privilegios WHERE grupo = @grupo and seguridad='Sí'")
        If datos.Tables(datostabla.TableName).Rows.Count > 0 Then
            ComboSeguridad.Enabled = True
        Else : ComboSeguridad.Enabled = False
        End If

        'Web
        CONSULTA("SELECT * FROM privilegios WHERE grupo = @grupo and web='Sí'")
        If datos.Tables(datostabla.TableName).Rows.Count > 0 Then
            ComboWeb.Enabled = True
        Else : ComboWeb.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Matching is on the exact item text; any other text leaves the user on the current page.
    ''' Response.Redirect with one argument ends the current response.
    ''' </summary>
    Protected Sub ComboPacientes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboPacientes.SelectedIndexChanged

        If (ComboPacientes.Text = "Nuevo Paciente") Then
            Response.Redirect("EntradaPrincipal.aspx")
        ElseIf (ComboPacientes.Text = "Ver Paciente") Then
            Response.Redirect("WebForm1.aspx")
        ElseIf (ComboPacientes.Text = "Pacientes Antiguos") Then
            Response.Redirect("PacienteAntiguo.aspx")
        ElseIf (ComboPacientes.Text = "Intervenciones") Then
            Response.Redirect("Intervenciones.aspx")

        End If

    End Sub

    ''' <summary>
    ''' Only three item texts lead anywhere; any other selection causes no navigation.
    ''' </summary>
    Protected Sub ComboProfesionales_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboProfesionales.SelectedIndexChanged

        If (ComboProfesionales.Text = "Nuevo Profesional") Then
            Response.Redirect("NuevoProfesional.aspx")
        ElseIf (ComboProfesionales.Text = "Ver Profesional") Then
            Response.Redirect("VerProfesional.aspx")
        ElseIf (ComboProfesionales.Text = "Administración Horarios") Then
            Response.Redirect("AdministracionHoras.aspx")
        End If

    End Sub
    ''' <summary>
    ''' This combo has no entry for PermisosUsuarios.aspx, which is reachable only through
    ''' ImageButton15.
    ''' </summary>
    Protected Sub ComboSeguridad_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboSeguridad.SelectedIndexChanged
        If (ComboSeguridad.Text = "Nuevo Usuario") Then
            Response.Redirect("Usuarios.aspx")
        ElseIf (ComboSeguridad.Text = "Ver Usuario") Then
            Response.Redirect("VerUsuarios.aspx")
        ElseIf (ComboSeguridad.Text = "Permisos de Grupo") Then
            Response.Redirect("PermisosGrupo.aspx")
        ElseIf (ComboSeguridad.Text = "Ver Bitácora") Then
            Response.Redirect("VerBitacora.aspx")
        ElseIf (ComboSeguridad.Text = "Actualizar Datos") Then
            Response.Redirect("Seguridad.aspx")
        ElseIf (ComboSeguridad.Text = "Respaldar Datos") Then
            Response.Redirect("RespaldarBaseDatos.aspx")

        End If
    End Sub

    ''' <summary>
    ''' Matching is on exact text, so an item whose text differs in spelling or accents will not
    ''' redirect.
    ''' </summary>
    Protected Sub ComboWeb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboWeb.SelectedIndexChanged
        If (ComboWeb.Text = "Ver Comentarios") Then
            Response.Redirect("ComentariosWeb.aspx")
        ElseIf (ComboWeb.Text = "Calendario Actividades") Then
            Response.Redirect("CalendarioActividades.aspx")
        End If

    End Sub

    ''' <summary>
    ''' These are two separate If blocks rather than ElseIf, but a redirect on the first match ends
    ''' the response, so at most one applies.
    ''' </summary>
    Protected Sub ComboObs_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboObs.SelectedIndexChanged
        If (ComboObs.Text = "Observaciones Pacientes") Then
            Response.Redirect("ObservacionesPacientes.aspx")

        End If
        If (ComboObs.Text = "Observaciones Sin Leer") Then
            Response.Redirect("ObservacionesSinLeer.aspx")

        End If

    End Sub

    ''' <summary>
    ''' Reserving and cancelling both go to the same page.
    ''' </summary>
    Protected Sub ComboHoras_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboHoras.SelectedIndexChanged

        If (ComboHoras.Text = "Reservar Horas") Then
            Response.Redirect("ReservarAnularHoras.aspx")
        ElseIf (ComboHoras.Text = "Anular Horas") Then
            Response.Redirect("ReservarAnularHoras.aspx")
        ElseIf (ComboHoras.Text = "Ver Citas") Then
            Response.Redirect("ReporteAgendamiento.aspx")

        End If

    End Sub

    ''' <summary>
    ''' The image buttons redirect unconditionally, without the privilege check that enables or
    ''' disables the combos.
    ''' </summary>
    Protected Sub ImgPacienteAntiguo_Click(sender As Object, e As ImageClickEventArgs) Handles ImgPacienteAntiguo.Click
        Response.Redirect("PacienteAntiguo.aspx")
    End Sub

    Protected Sub ImgCasita_Click(sender As Object, e As ImageClickEventArgs) Handles ImgCasita.Click
        Response.Redirect("PaginaPrincipal.aspx")

    End Sub

    Protected Sub ImgNuevoPaciente_Click(sender As Object, e As ImageClickEventArgs) Handles ImgNuevoPaciente.Click
        Response.Redirect("EntradaPrincipal.aspx")

    End Sub

    Protected Sub ImgVerPacientes_Click(sender As Object, e As ImageClickEventArgs) Handles ImgVerPacientes.Click


        Response.Redirect("WebForm1.aspx")
    End Sub

    ''' <summary>
    ''' This opens the same page as the "Administración" item of ComboAdministracion.
    ''' </summary>
    Protected Sub ImageButton1_Click(sender As Object, e As ImageClickEventArgs) Handles ImageButton1.Click


        Response.Redirect("AdministracionArriendo.aspx")
    End Sub

    Protected Sub ImgNuevoProfesional_Click(sender As Object, e As ImageClickEventArgs) Handles ImgNuevoProfesional.Click
        Response.Redirect("NuevoProfesional.aspx")
    End Sub

    Protected Sub ImgVerProfesional_Click(sender As Object, e As ImageClickEventArgs) Handles ImgVerProfesional.Click
        Response.Redirect("VerProfesional.aspx")
    End Sub

    Protected Sub ImgAdminHoras_Click(sender As Object, e As ImageClickEventArgs) Handles ImgAdminHoras.Click
        Response.Redirect("AdministracionHoras.aspx")

    End Sub

    ''' <summary>
    ''' Both this and ImgAnularHora open the same page.
    ''' </summary>
    Protected Sub ImgAgendar_Click(sender As Object, e As ImageClickEventArgs) Handles ImgAgendar.Click
        Response.Redirect("ReservarAnularHoras.aspx")
    End Sub

    Protected Sub ImgAnularHora_Click(sender As Object, e As ImageClickEventArgs) Handles ImgAnularHora.Click
        Response.Redirect("ReservarAnularHoras.aspx")

    End Sub

    ''' <summary>
    ''' This shares its target with the "Ver Citas" item of ComboHoras.
    ''' </summary>
    Protected Sub ImageButton9_Click(sender As Object, e As ImageClickEventArgs) Handles ImageButton9.Click


        Response.Redirect("ReporteAgendamiento.aspx")
    End Sub

    Protected Sub ImageButton11_Click(sender As Object, e As ImageClickEventArgs) Handles ImageButton11.Click
        Response.Redirect("ComentariosWeb.aspx")
    End Sub

    Protected Sub ImageButton10_Click(sender As Object, e As ImageClickEventArgs) Handles ImageButton10.Click

        Response.Redirect("ObservacionesPacientes.aspx")
    End Sub

    Protected Sub ImageButton12_Click(sender As Object, e As ImageClickEventArgs) Handles ImageButton12.Click
        Response.Redirect("Usuarios.aspx")

    End Sub

    Protected Sub ImageButton13_Click(sender As Object, e As ImageClickEventArgs) Handles ImageButton13.Click
        Response.Redirect("VerUsuarios.aspx")

    End Sub

    Protected Sub ImageButton14_Click(sender As Object, e As ImageClickEventArgs) Handles ImageButton14.Click
        Response.Redirect("PermisosGrupo.aspx")

    End Sub

    ''' <summary>
    ''' This is the only way in this page to reach PermisosUsuarios.aspx.
    ''' </summary>
    Protected Sub ImageButton15_Click(sender As Object, e As ImageClickEventArgs) Handles ImageButton15.Click
        Response.Redirect("PermisosUsuarios.aspx")


    End Sub

    Protected Sub ImageButton16_Click(sender As Object, e As ImageClickEventArgs) Handles ImageButton16.Click

        Response.Redirect("VerBitacora.aspx")

    End Sub

    Protected Sub ImageButton17_Click(sender As Object, e As ImageClickEventArgs) Handles ImageButton17.Click
        Response.Redirect("RespaldarBaseDatos.aspx")

    End Sub


    ''' <summary>
    ''' ComboAdministracion is not among the combos switched by ConsultarPrivilegios, so its enabled
    ''' state is not set here.
    ''' </summary>
    Protected Sub ComboAdministracion_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboAdministracion.SelectedIndexChanged
        If (ComboAdministracion.Text = "Administración") Then
            Response.Redirect("AdministracionArriendo.aspx")

        ElseIf (ComboAdministracion.Text = "Reportes") Then
            Response.Redirect("ReporteArriendoHoras.aspx")

        End If


    End Sub
End Class
