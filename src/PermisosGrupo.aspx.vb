Imports System.Data
Imports System.Web.UI
Imports MySql.Data.MySqlClient
Imports System.Configuration

''' <summary>
''' Lets a user browse the rows of the privilegios table and edit one group's permission values,
''' using a grid, a group list and seven combo boxes. One connection, command, adapter, table and
''' dataset are fields shared by every handler. CONSULTA reruns whatever SQL it is given through
''' that shared command, so parameters added to comando beforehand apply to the query. Page_Load
''' must set the connection string before any query runs. Selecting a grid row loads that group into
''' the combos read-only, BtnEditar unlocks them, and ImgBtnGuardar writes them back.
''' </summary>
Public Class PermisosGrupo
    Inherits System.Web.UI.Page
    Friend nuevaconexion As New MySqlConnection
    Friend comando As New MySqlCommand
    Friend datostabla As New DataTable
    Friend adap As New MySqlDataAdapter
    Friend datos As New DataSet
    Friend mipos As Integer

    ''' <summary>
    ''' Each query refills the same datostabla, so a result only stays valid until the next CONSULTA
    ''' call. An UPDATE passed here is executed by Fill and leaves the table empty.
    ''' </summary>
    Sub CONSULTA(ByVal varsql As String)

        nuevaconexion.Close()

        ' The table is detached from the dataset before being re-added below, because adding a
        ' table that is already in the collection throws.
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

    ''' <summary>
    ''' Only the first argument is used: False locks the seven combos for viewing, True unlocks them
    ''' for editing.
    ''' </summary>
    Sub Controles(ByVal a As Boolean, ByVal b As Boolean)
        ComboHora.Enabled = a
        ComboInicio.Enabled = a
        ComboObs.Enabled = a
        ComboPacientes.Enabled = a
        ComboProfesional.Enabled = a
        ComboSeguridad.Enabled = a
        ComboWeb.Enabled = a

    End Sub

    Sub Limpiar()
        ComboHora.Text = ""
        ComboInicio.Text = ""
        ComboObs.Text = ""
        ComboPacientes.Text = ""
        ComboProfesional.Text = ""
        ComboSeguridad.Text = ""
        ComboWeb.Text = ""
    End Sub

    ''' <summary>
    ''' TxtGrupo gets one item per privilegios row, in ascending group order.
    ''' </summary>
    Sub LLenarCombo()
        CONSULTA("SELECT * FROM privilegios ORDER BY grupo ASC")


        TxtGrupo.Items.Clear()

        ' The table looked up by datostabla.TableName is datostabla itself.
        For i = 0 To datos.Tables(datostabla.TableName).Rows.Count - 1
            With datos.Tables(datostabla.TableName).Rows(i)
                TxtGrupo.Items.Add(.Item("grupo"))
            End With
        Next i
    End Sub
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' A new page object is created on each request, so the connection string is assigned every
        ' time, before any handler queries.
        nuevaconexion.ConnectionString = ConfigurationManager.ConnectionStrings("conexion").ConnectionString

        ' On first load the group list is filled and the combos are locked and emptied. Postbacks
        ' only make the message label visible.
        If Not IsPostBack Then
            LLenarCombo()
            Controles(False, True)
            Limpiar()
        Else
            LblMsg.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' The combo texts are bound as parameters, and TxtGrupo picks the row to update. The
    ''' parameters are cleared before and after so later queries do not carry them.
    ''' </summary>
    Protected Sub ImgBtnGuardar_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles ImgBtnGuardar.Click
        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@horas", ComboHora.Text)
        comando.Parameters.AddWithValue("@observaciones", ComboObs.Text)
        comando.Parameters.AddWithValue("@profesionales", ComboProfesional.Text)
        comando.Parameters.AddWithValue("@inicio", ComboInicio.Text)
        comando.Parameters.AddWithValue("@pacientes", ComboPacientes.Text)
        comando.Parameters.AddWithValue("@seguridad", ComboSeguridad.Text)
        comando.Parameters.AddWithValue("@web", ComboWeb.Text)
        comando.Parameters.AddWithValue("@grupo", TxtGrupo.Text)
        CONSULTA("UPDATE privilegios SET horas =@horas, Observaciones= @observaciones, profesionales =@profesionales, inicio=@inicio, pacientes=@pacientes, seguridad= @seguridad, web=@web " & "WHERE grupo=@grupo")
        comando.Parameters.Clear()
        LblMsg.Visible = True
        LblMsg.Text = "Datos Modificados Exitosamente"
        Controles(False, True)
    End Sub

    ''' <summary>
    ''' Copies row i of the last query into the combos. ComboHora is set through SelectedValue, so
    ''' the stored value must match one of its items.
    ''' </summary>
    Sub Mostrar(ByVal i As Integer)


        ComboHora.SelectedValue = datos.Tables(datostabla.TableName).Rows(i).Item("horas")


        ComboInicio.Text = datos.Tables(datostabla.TableName).Rows(i).Item("inicio")

        ComboObs.Text = datos.Tables(datostabla.TableName).Rows(i).Item("observaciones")

        ComboPacientes.Text = datos.Tables(datostabla.TableName).Rows(i).Item("pacientes")
        ComboProfesional.Text = datos.Tables(datostabla.TableName).Rows(i).Item("profesionales")
        ComboSeguridad.Text = datos.Tables(datostabla.TableName).Rows(i).Item("seguridad")
        ComboWeb.Text = datos.Tables(datostabla.TableName).Rows(i).Item("web")



    End Sub

    ''' <summary>
    ''' Cell 1 of the selected grid row is taken as the group name. The grid is then rebound to only
    ''' that group's rows, and row 0 is shown in the locked combos.
    ''' </summary>
    Private Sub GridPermiso_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GridPermiso.SelectedIndexChanged
        TxtGrupo.Text = GridPermiso.SelectedRow.Cells(1).Text
        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@grupo", TxtGrupo.Text)
        CONSULTA("SELECT * FROM privilegios WHERE grupo= @grupo")
        comando.Parameters.Clear()

        If datos.Tables(datostabla.TableName).Rows.Count > 0 Then

            ConfigurationManager.AppSettings("TotalRegistros") = datos.Tables(datostabla.TableName).Rows.Count

            GridPermiso.DataSource = datos.Tables(datostabla.TableName)
            GridPermiso.DataBind()

            If IsPostBack = True Then
                Mostrar(0)
                Controles(False, True)
            End If
        Else
            LblMsg.Visible = True
            LblMsg.Text = "No existe Usuario con ese criterio"
        End If
    End Sub

    ''' <summary>
    ''' Rebinds the grid to every privilegios row, hides the message and keeps the combos locked.
    ''' </summary>
    Protected Sub BtnMostrar_Click(sender As Object, e As EventArgs) Handles BtnMostrar.Click
        CONSULTA("SELECT * FROM privilegios")

        If datos.Tables(datostabla.TableName).Rows.Count > 0 Then

            ConfigurationManager.AppSettings("TotalRegistros") = datos.Tables(datostabla.TableName).Rows.Count

            GridPermiso.DataSource = datos.Tables(datostabla.TableName)
            GridPermiso.DataBind()


            LblMsg.Visible = False
            GridPermiso.Visible = True


            Controles(False, True)
        Else
            LblMsg.Visible = True
            LblMsg.Text = "No existe usuario con ese criterio"
        End If
    End Sub

    ''' <summary>
    ''' Editing is only unlocked once a group name is present in TxtGrupo.
    ''' </summary>
    Protected Sub BtnEditar_Click(sender As Object, e As EventArgs) Handles BtnEditar.Click
        If TxtGrupo.Text <> "" Then
            Controles(True, False)
        Else
            LblMsg.Visible = True
            LblMsg.Text = "Seleccione Grupo"
        End If
    End Sub

    Protected Sub ImgBtnVolver_Click(sender As Object, e As ImageClickEventArgs) Handles ImgBtnVolver.Click
        Response.Redirect("PaginaPrincipal.aspx")
    End Sub
End Class
