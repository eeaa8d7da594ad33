' Searches, shows, edits and deletes rows of a MySQL pacientes table from one web page. Page_Load
' sets the connection string on each request, and every query goes through CONSULTA, which runs
' the shared command with whatever parameters the caller has just added and leaves the rows in
' datostabla inside datos. VerPaciente binds a search result to the grid. Picking a grid row
' reloads that patient by rut into the text boxes and locks them. Button1 unlocks the boxes,
' ImageButton5 saves through Modificar and ImageButton4 deletes through EliminarRegistro, and both
' then rerun the search to refresh the grid.
Imports MySql.Data.MySqlClient
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Configuration

Public Class WebForm1
    Inherits System.Web.UI.Page

    Protected WithEvents Image22 As Global.System.Web.UI.WebControls.Image
    Protected WithEvents Label23 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label32 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents ComboCriterio As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents TxtBuscar As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents ImgBtnBuscar As Global.System.Web.UI.WebControls.ImageButton
    Protected WithEvents LinkButton1 As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents lblMsg As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label25 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents TxtRut As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Label27 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents TxtNom As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Label28 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents TxtApellido As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Button1 As Global.System.Web.UI.WebControls.Button
    Protected WithEvents Label29 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents TxtCiudad As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents Label26 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents TxtComuna As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents ImageButton5 As Global.System.Web.UI.WebControls.ImageButton
    Protected WithEvents ImageButton4 As Global.System.Web.UI.WebControls.ImageButton
    Protected WithEvents Label34 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label33 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Panel1 As Global.System.Web.UI.WebControls.Panel
    Protected WithEvents DataPaciente As Global.System.Web.UI.WebControls.GridView

    ''' <summary>
    ''' These objects are shared by every query in a request. ASP.NET builds a new page object for
    ''' each request, so a result loaded in one postback is gone by the next and must be queried
    ''' again.
    ''' </summary>
    Friend nuevaconexion As New MySqlConnection
    Friend comando As New MySqlCommand
    Friend datostabla As New DataTable
    Friend adap As New MySqlDataAdapter
    Friend datos As New DataSet
    Friend mipos As Integer

    ''' <summary>
    ''' Callers must clear and add comando's parameters before calling, because this method leaves
    ''' them untouched. Fill opens and closes the connection itself. For DELETE or UPDATE it returns
    ''' no rows, so the table ends up empty.
    ''' </summary>
    Public Sub CONSULTA(ByVal varsql As String)
        nuevaconexion.Close()
        ' The table must be detached from datos before it is added back at the end, since a
        ' DataTable can belong to only one DataSet. Clearing its columns as well as its rows lets
        ' queries with different shapes reuse it.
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
        TxtRut.Text = ""
        TxtNom.Text = ""
        TxtApellido.Text = ""
        TxtCiudad.Text = ""
        TxtComuna.Text = ""
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' This is set on every request, because the connection object is recreated with the page
        ' and CONSULTA needs the string before Fill.
        nuevaconexion.ConnectionString = ConfigurationManager.ConnectionStrings("conexion").ConnectionString
        lblMsg.Visible = False

    End Sub
    Public Sub VerPaciente()
        ' MOSTRAR EL REGISTRO SEGUN EL CRITERIO DE BUSQUEDA
        comando.Parameters.Clear()
        ' The trailing % makes a prefix match: typing Ana finds both Ana and Anabel.
        comando.Parameters.AddWithValue("@buscar", TxtBuscar.Text & "%")
        ' A column name cannot be a parameter, so the chosen criterion goes in backtick quotes
        ' with any backtick doubled, which is MySQL's escape for quoted identifiers.
        CONSULTA("SELECT * FROM pacientes WHERE `" & ComboCriterio.Text.Replace("`", "``") & "` LIKE @buscar")

        If datos.Tables(datostabla.TableName).Rows.Count > 0 Then

            ConfigurationManager.AppSettings("TotalRegistros") = datos.Tables(datostabla.TableName).Rows.Count
            DataPaciente.DataSource = datos.Tables(datostabla.TableName)
            DataPaciente.DataBind()
            ' The label is shown with whatever text the caller left in it: empty after a search,
            ' or the success message after Modificar.
            lblMsg.Visible = True
            DataPaciente.Visible = True
        Else
            lblMsg.Visible = True
            lblMsg.Text = "No Existe Paciente con ese Criterio"
            DataPaciente.Visible = False
        End If
    End Sub
    Protected Sub ImgBtnBuscar_Click(ByVal sender As Object, ByVal e As ImageClickEventArgs) Handles ImgBtnBuscar.Click
        If TxtBuscar.Text <> "" Then
            lblMsg.Text = ""
            VerPaciente()
        Else
            lblMsg.Visible = True
            lblMsg.Text = "Complete el Criterio de Búsqueda"
        End If
    End Sub
    Public Sub MOSTRAR(ByVal i As Integer)
        ' Row i must exist in this request's last CONSULTA result. The rut box is not filled here,
        ' so callers set it.
        TxtNom.Text = datos.Tables(datostabla.TableName).Rows(i).Item("nombre")
        TxtApellido.Text = datos.Tables(datostabla.TableName).Rows(i).Item("apellido")
        TxtCiudad.Text = datos.Tables(datostabla.TableName).Rows(i).Item("ciudad")
        TxtComuna.Text = datos.Tables(datostabla.TableName).Rows(i).Item("comuna")
    End Sub
    Private Sub DataPaciente_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DataPaciente.SelectedIndexChanged
        ' The rut is read from the second cell of the selected row, so the grid's column order
        ' must keep it there.
        TxtRut.Text = DataPaciente.SelectedRow.Cells(1).Text
        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@rut", TxtRut.Text)
        CONSULTA("SELECT * FROM pacientes WHERE rut= @rut")
        ' Index 0 assumes the rut matched a row, so an empty result would throw here.
        MOSTRAR(0)
        controles(False, True)
    End Sub
    Public Sub EliminarRegistro()
        Dim respuesta As Integer

        respuesta = MsgBox("DESEA ELIMINAR ESTE REGISTRO", vbQuestion + vbYesNo, "ELIMINAR")

        If (respuesta = vbYes) Then
            comando.Parameters.Clear()
            comando.Parameters.AddWithValue("@rut", TxtRut.Text)
            CONSULTA("DELETE FROM pacientes WHERE rut= @rut")
            MsgBox("REGISTRO ELIMINADO EXITOSAMENTE")
            ' Rerunning the search with the posted search box rebuilds the grid without the
            ' deleted row.
            VerPaciente()
        End If

    End Sub
    Protected Sub ImageButton4_Click(sender As Object, e As ImageClickEventArgs) Handles ImageButton4.Click
        ' All five boxes are filled only after a grid row has been picked, so this check stands
        ' for having a record loaded.
        If TxtRut.Text <> "" And TxtNom.Text <> "" And TxtCiudad.Text <> "" And TxtApellido.Text <> "" And TxtComuna.Text <> "" Then
            EliminarRegistro()
        Else
            lblMsg.Visible = True
            lblMsg.Text = "Debe Primero Buscar el Registro"
        End If
    End Sub
    ''' <summary>
    ''' b = True locks the detail fields, and False unlocks them for editing. The rut, which the
    ''' update looks the row up by, stays locked.
    ''' </summary>
    Public Sub controles(a As Boolean, b As Boolean)

        TxtRut.ReadOnly = True
        TxtNom.ReadOnly = b
        TxtApellido.ReadOnly = b
        TxtCiudad.ReadOnly = b
        TxtApellido.ReadOnly = b
        TxtComuna.ReadOnly = b


    End Sub
    Protected Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' This unlocks the detail boxes so the user can edit them before saving with ImageButton5.
        controles(True, False)
    End Sub
    Public Sub Modificar()
        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@nombre", TxtNom.Text)
        comando.Parameters.AddWithValue("@apellido", TxtApellido.Text)
        comando.Parameters.AddWithValue("@ciudad", TxtCiudad.Text)
        comando.Parameters.AddWithValue("@comuna", TxtComuna.Text)
        ' rut is the row key; controles keeps its box read-only, so it stays the selected patient's.
        comando.Parameters.AddWithValue("@rut", TxtRut.Text)
        ' The WHERE on rut limits the update to the loaded patient. The boxes are read into
        ' parameters before Limpiar empties them below.
        CONSULTA("UPDATE pacientes SET " &
        "nombre =@nombre, " &
        "apellido=@apellido, " &
        "ciudad=@ciudad," &
        "comuna=@comuna " &
        "WHERE rut=@rut")

        lblMsg.Visible = True
        lblMsg.Text = "Datos Modificados Satisfactoriamente"
        ' Clearing, refreshing and relocking leave the form as it was before a grid row was
        ' picked, with the success message still showing.
        Limpiar()
        VerPaciente()

        controles(False, True)
    End Sub
    Protected Sub ImageButton5_Click(sender As Object, e As ImageClickEventArgs) Handles ImageButton5.Click
        If TxtRut.Text <> "" And TxtNom.Text <> "" And TxtCiudad.Text <> "" And TxtApellido.Text <> "" And TxtComuna.Text <> "" Then
            lblMsg.Visible = True
            Modificar()
        Else
            lblMsg.Visible = True
            lblMsg.Text = "Complete la Información que falta"
        End If
    End Sub
End Class
