Imports MySql.Data.MySqlClient
Imports System.Configuration

Public Class ComentariosWeb
    Inherits System.Web.UI.Page

    Protected WithEvents Image35 As Global.System.Web.UI.WebControls.Image
    Protected WithEvents Label3 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents LblNombre As Global.System.Web.UI.WebControls.Label
    Protected WithEvents LblFecha As Global.System.Web.UI.WebControls.Label
    Protected WithEvents LblEmail As Global.System.Web.UI.WebControls.Label
    Protected WithEvents TxtComentarios As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents BtnMostrar As Global.System.Web.UI.WebControls.Button
    Protected WithEvents Panel1 As Global.System.Web.UI.WebControls.Panel
    Protected WithEvents GridComentarios As Global.System.Web.UI.WebControls.GridView

    ''' <summary>
    ''' A new page instance is built on every request, so these fields hold only what was queried
    ''' during the current request. That is why a grid selection runs its own query.
    ''' </summary>
    Friend nuevaconexion As New MySqlConnection
    Friend comando As New MySqlCommand
    Friend datostabla As New DataTable
    Friend adap As New MySqlDataAdapter
    Friend datos As New DataSet
    Friend mipos As Integer

    ''' <summary>
    ''' The DataSet's tables are cleared before the same DataTable is added again, because adding a
    ''' table already in the collection throws.
    ''' </summary>
    Sub CONSULTA(ByVal varsql As String)
        'COLOCAMOS EL ESTADO DE NUESTRA CONEXIÓN EN CERRADO
        nuevaconexion.Close()

        'LIBERAMOS EL DATASET PARA LIMPIAR RESULTADOS ANTERIORES
        datos.Tables.Clear()

        'LIBERAMOS EL DATATABLE PARA LIMPIAR RESULTADOS ANTERIORES
        datostabla.Rows.Clear()
        ' Clearing the columns lets Fill build the schema from the new query. Otherwise columns
        ' from an earlier query on the same request would remain.
        datostabla.Columns.Clear()

        'LIBERAMOS EL DATASET PARA LIMPIAR RESULTADOS ANTERIORES
        datos.Clear()

        'ACCEDEMOS AL COMANDO PARA LA CONSULTA DE FORMA GLOBAL
        comando.Connection = nuevaconexion

        'CARGAMOS EL COMANDO DE CONSULTA GLOBALMENTE
        comando.CommandText = varsql

        'CARGAMOS EL RESULTADO DEL COMANDO EN EL ADAPTADOR
        adap.SelectCommand = comando

        'RELLENAMOS EL DATATABLE CON EL CONTENIDO DEL ADAPTADOR
        adap.Fill(datostabla)

        datos.Tables.Add(datostabla)

        'CERRAMOS LA CONEXION
        nuevaconexion.Close()
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        nuevaconexion.ConnectionString = ConfigurationManager.ConnectionStrings("conexion").ConnectionString
    End Sub

    Protected Sub BtnMostrar_Click(sender As Object, e As EventArgs) Handles BtnMostrar.Click
        'Esta sección se utiliza cargar y mostrar todos los comentarios en una grilla.

        CONSULTA("SELECT fecha, email FROM comentarios_web ORDER BY fecha ASC")
        If datos.Tables(datostabla.TableName).Rows.Count > 0 Then
            ConfigurationManager.AppSettings("TotalRegistros") = datos.Tables(datostabla.TableName).Rows.Count
            GridComentarios.DataSource = datos.Tables(datostabla.TableName)
            GridComentarios.DataBind()
        Else
            MsgBox("No existen Comentarios para mostrar")
        End If
    End Sub

    Public Sub MostrarComentarios(i As Integer)
        'Muestra la mayoría de datos.

        LblFecha.Text = Server.HtmlEncode(CStr(datos.Tables(datostabla.TableName).Rows(i)("fecha")))
        ' The nombre and comentario columns exist only in the SELECT * result. CStr throws when a
        ' field holds DBNull.
        LblNombre.Text = Server.HtmlEncode(CStr(datos.Tables(datostabla.TableName).Rows(i)("nombre")))
        LblEmail.Text = Server.HtmlEncode(CStr(datos.Tables(datostabla.TableName).Rows(i)("email")))
        ' No HtmlEncode here, because TextBox encodes its text when it renders.
        TxtComentarios.Text = datos.Tables(datostabla.TableName).Rows(i)("comentario")
    End Sub

    Private Sub GridComentarios_SelectedIndexChanged(sender As Object, e As EventArgs) Handles GridComentarios.SelectedIndexChanged
        'Carga y muestra los comentarios a partir de lo seleccionado.

        LblEmail.Text = Server.HtmlDecode(GridComentarios.SelectedRow.Cells(2).Text)
        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@email", LblEmail.Text)
        CONSULTA("SELECT * FROM comentarios_web WHERE email= @email")
        If datos.Tables(datostabla.TableName).Rows.Count > 0 Then
            ' Several comments can share an email. Only the first row returned is shown.
            MostrarComentarios(0)
        End If
    End Sub

End Class
