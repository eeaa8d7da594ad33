Imports MySql.Data.MySqlClient

Public Class PaginaPrincipal
    Inherits System.Web.UI.Page

    Friend nuevaconexion As New MySqlConnection
    Friend comando As New MySqlCommand
    Friend datostabla As New DataTable
    Friend adap As New MySqlDataAdapter
    Friend datos As New DataSet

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
        ' Only sets the connection string; the login form needs no data on first load.
        nuevaconexion.ConnectionString = ConfigurationManager.ConnectionStrings("conexion").ConnectionString
    End Sub

    ''' <summary>
    ''' Looks up the rut of the user whose name and password both match. Zero rows means one of the
    ''' two is wrong, and the message does not say which.
    ''' </summary>
    Sub Ingresar()
        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@usuario", TxtUsuario.Text)
        comando.Parameters.AddWithValue("@clave", TxtClave.Text)
        CONSULTA("SELECT rut FROM usuarios WHERE nom_usuario = @usuario AND contraseña = @clave")
        If datos.Tables(datostabla.TableName).Rows.Count > 0 Then
            ' Only the first matching row's rut is kept. The page is then reloaded by a new GET
            ' request instead of answering this post.
            RutUsuario = datos.Tables(datostabla.TableName).Rows(0).Item("rut")
            Response.Redirect("PaginaPrincipal.aspx")
        Else
            LblMsg.Visible = True
            LblMsg.Text = "Usuario o Contraseña Incorrectos"
        End If
    End Sub

    Protected Sub BtnIngresar_Click(sender As Object, e As EventArgs) Handles BtnIngresar.Click
        ' Both boxes must hold text before the database is queried.
        If TxtUsuario.Text <> "" And TxtClave.Text <> "" Then
            Ingresar()
        Else
            LblMsg.Visible = True
            LblMsg.Text = "Ingrese Usuario y Contraseña"
        End If
    End Sub
End Class
