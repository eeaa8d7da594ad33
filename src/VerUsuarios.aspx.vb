Imports System.Configuration
Imports System.Data
Imports System.Web.UI
Imports MySql.Data.MySqlClient
Public Class VerUsuario
    Inherits System.Web.UI.Page
    Friend nuevaconexion As New MySqlConnection
    Friend comando As New MySqlCommand
    Friend datostabla As New DataTable
    Friend adap As New MySqlDataAdapter
    Friend datos As New DataSet
    Friend mipos As Integer
    Public Sub CONSULTA(ByVal varsql As String)
        ' Fill opens and closes the connection itself when it starts closed, so closing first
        ' makes sure every query starts from that state.
        nuevaconexion.Close()
        ' The table is detached and emptied before refilling because a DataTable can belong to
        ' only one DataSet, and the Add below would fail if it were still in datos.
        datos.Tables.Clear()
        datostabla.Rows.Clear()
        datostabla.Columns.Clear()
        datos.Clear()

        ' Parameters are not touched here, so callers must clear and add their own on comando
        ' before calling; UPDATE and DELETE also run through Fill and just leave the table empty.
        comando.Connection = nuevaconexion
        comando.CommandText = varsql
        adap.SelectCommand = comando

        adap.Fill(datostabla)

        datos.Tables.Add(datostabla)
        nuevaconexion.Close()
    End Sub

    Sub Limpiar()
        TxtBuscar.Text = ""
        TxtNomReal.Text = ""
        TxtUsuario.Text = ""
    End Sub


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A new page object is built on every request, so the connection string and every field
        ' must be set again each time; datos holds nothing on a postback until a query runs.
        Me.nuevaconexion.ConnectionString = ConfigurationManager.ConnectionStrings("conexion").ConnectionString

        If Not IsPostBack Then VerUsuarios()
    End Sub
#Region "Mostrar"
    Sub VerUsuarios()
        CONSULTA("SELECT * FROM usuarios")
        ' When there are no users the grid is not rebound and keeps whatever it showed before.
        If (datos.Tables(datostabla.TableName).Rows.Count > 0) Then
            ConfigurationManager.AppSettings("TotalRegistros") = datos.Tables(datostabla.TableName).Rows.Count

            DataUsuarios.DataSource = datos.Tables(datostabla.TableName)
            DataUsuarios.DataBind()

        End If
    End Sub

#End Region

#Region "Funciones"
    Sub Buscar()
        comando.Parameters.Clear()
        ' The text is a prefix match: typing "Ana" sends "Ana%", which finds "Ana María" but not
        ' "Mariana".
        comando.Parameters.AddWithValue("@valor", TxtBuscar.Text & "%")
        ' Only the value can be a parameter, so the column chosen in ComboBuscar is placed into
        ' the SQL text through NombreColumna.
        CONSULTA("SELECT * FROM usuarios WHERE " &
                 NombreColumna(ComboBuscar.Text) & " LIKE @valor")


        If (datos.Tables(datostabla.TableName).Rows.Count > 0) Then
            ConfigurationManager.AppSettings("TotalRegistros") = datos.Tables(datostabla.TableName).Rows.Count
            DataUsuarios.DataSource = datos.Tables(datostabla.TableName)
            DataUsuarios.DataBind()
            DataUsuarios.Visible = True
        Else
            LblMsg.Visible = True
            LblMsg.Text = "No existe usuario con ese criterio"
            DataUsuarios.Visible = False
        End If
    End Sub

    Private Shared Function NombreColumna(ByVal nombre As String) As String
        ' Doubling each backtick keeps the name as one quoted identifier, e.g. a`b becomes `a``b`.
        Return "`" & nombre.Replace("`", "``") & "`"
    End Function

    Sub MOSTRAR(ByVal i As Integer)
        ' Reads row i of the last query's result, so a query that returned at least i+1 rows must
        ' have run in the same request.
        TxtNomReal.Text = datos.Tables(datostabla.TableName).Rows(i).Item("nombre")
        TxtUsuario.Text = datos.Tables(datostabla.TableName).Rows(i).Item("nom_usuario")
        ComboGrupo.Text = datos.Tables(datostabla.TableName).Rows(i).Item("grupo")
    End Sub

#End Region

#Region "Seleccion del DataGrid"
    Private Sub DataUsuarios_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DataUsuarios.SelectedIndexChanged
        ' Cell 1 of the selected row is taken as the rut, and TxtBuscar then serves as the key for
        ' Modificar and EliminarRegistro.
        TxtBuscar.Text = DataUsuarios.SelectedRow.Cells(1).Text

        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@rut", TxtBuscar.Text)
        CONSULTA("SELECT * FROM usuarios WHERE rut= @rut")
        If (datos.Tables(datostabla.TableName).Rows.Count > 0) Then
            MOSTRAR(0)
            controles(False, True)
        Else
            LblMsg.Visible = True
            LblMsg.Text = "No existe Usuario con ese criterio"
        End If
    End Sub
#End Region

#Region " Editar "
    ''' <summary>
    ''' a enables the group combo and b locks the two text boxes, so (False, True) is view mode and
    ''' (True, False) is edit mode.
    ''' </summary>
    Sub controles(ByVal a As Boolean, ByVal b As Boolean)
        TxtNomReal.ReadOnly = b
        TxtUsuario.ReadOnly = b
        ComboGrupo.Enabled = a
    End Sub

    Protected Sub BtnEditar_Click(sender As Object, e As EventArgs) Handles BtnEditar.Click
        controles(True, False)
    End Sub

    Protected Sub ImgBtnGuardar_Click(sender As Object, e As ImageClickEventArgs) Handles ImgBtnGuardar.Click
        '1. chequear si esta lleno
        If TxtBuscar.Text <> "" And TxtNomReal.Text <> "" And
            TxtUsuario.Text <> "" Then
            LblMsg.Visible = True
            Modificar()
        Else
            LblMsg.Visible = True
            LblMsg.Text = "Complete la Información que Falta"
        End If
    End Sub

    Sub Modificar()
        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@nombre", TxtNomReal.Text)
        comando.Parameters.AddWithValue("@nom_usuario", TxtUsuario.Text)
        comando.Parameters.AddWithValue("@grupo", ComboGrupo.Text)
        comando.Parameters.AddWithValue("@rut", TxtBuscar.Text)
        CONSULTA("UPDATE usuarios SET nombre =@nombre" &
                 ", nom_usuario=@nom_usuario" &
                 ", grupo=@grupo" &
                 "  WHERE rut=@rut")
        LblMsg.Visible = True
        LblMsg.Text = "Datos Modificados Satisfactoriamente"
        ' Limpiar empties TxtBuscar, so Buscar then searches with just "%" and lists every user
        ' with a non-null value in the column chosen in ComboBuscar.
        controles(False, True)
        Limpiar()
        Buscar()
    End Sub
#End Region

#Region "Eliminar"
    Sub EliminarRegistro()
        Dim r As Integer
        r = MsgBox("DESEA ELIMINAR ESTE REGISTRO",
               MsgBoxStyle.Question + MsgBoxStyle.YesNo, "ELIMINAR")
        If r = vbYes Then

            comando.Parameters.Clear()
            comando.Parameters.AddWithValue("@rut", TxtBuscar.Text)
            ' TxtBuscar is not cleared, so the Buscar that follows searches with the deleted rut
            ' as a prefix of the column chosen in ComboBuscar.
            CONSULTA("DELETE FROM usuarios WHERE rut= @rut")
            MsgBox("Registro Eliminado Satisfactoriamente")

            Buscar()

        End If
    End Sub
    Protected Sub ImgBtnEliminar_Click(sender As Object, e As ImageClickEventArgs) Handles ImgBtnEliminar.Click
        ' And evaluates all three tests, and every field must be non-empty, which in practice
        ' means a user was selected from the grid.
        If TxtBuscar.Text <> "" And TxtNomReal.Text <> "" And
            TxtUsuario.Text <> "" Then
            EliminarRegistro()
        Else
            LblMsg.Visible = True
            LblMsg.Text = "Seleccione el Usuario que desea Eliminar"
        End If
    End Sub
#End Region

    Protected Sub ImageButton18_Click(sender As Object, e As ImageClickEventArgs) Handles ImageButton18.Click
        ' Both the column and the search text are required before Buscar builds its query.
        If ComboBuscar.Text <> "" And TxtBuscar.Text <> "" Then
            Buscar()
        Else
            LblMsg.Visible = True
            LblMsg.Text = "Complete el criterio de búsqueda"
        End If
    End Sub
End Class
