' Web page that, on every load, sets the MySQL connection string and then lists every row of the
' pacientes table in GridUsuario. The connection string must be set before VerPaciente runs,
' because CONSULTA fills the shared datostabla through nuevaconexion. CONSULTA clears and refills
' the same shared fields on each call.
Imports MySql.Data.MySqlClient
Imports System.Data
Imports System.Configuration
Public Class Seguridad
    Inherits System.Web.UI.Page

    Friend nuevaconexion As New MySqlConnection
    Friend comando As New MySqlCommand
    Friend datostabla As New DataTable
    Friend adap As New MySqlDataAdapter
    Friend datos As New DataSet
    Friend mipos As Integer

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
        VerPaciente()
    End Sub
    ''' <summary>
    ''' Looks up datostabla in datos by its own name, which gives the same table that CONSULTA just
    ''' added. With zero rows nothing is bound, so GridUsuario keeps its earlier contents.
    ''' </summary>
    Public Sub VerPaciente()
        CONSULTA("SELECT * FROM pacientes")
        If datos.Tables(datostabla.TableName).Rows.Count > 0 Then
            ' Stores the row count as text, so 12 patients become "12" under the TotalRegistros
            ' key.
            ConfigurationManager.AppSettings("TotalRegistros") = CStr(datos.Tables(datostabla.TableName).Rows.Count)
            GridUsuario.DataSource = datos.Tables(datostabla.TableName)
            GridUsuario.DataBind()
        End If
    End Sub

End Class
