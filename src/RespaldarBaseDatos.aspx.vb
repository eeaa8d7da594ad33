' Web page that takes its MySQL connection string from the "conexion" entry on every load and runs
' queries through CONSULTA, which refills one shared DataTable held in a shared DataSet. The
' connect button only shows a message box and does not open nuevaconexion. ValidaExtension
' compares a string against one fixed file-filter value.
Imports System.Data
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient


Public Class RespaldarBaseDatos
    Inherits System.Web.UI.Page

    Friend nuevaconexion As New MySqlConnection
    Friend comando As New MySqlCommand
    Friend datostabla As New DataTable
    Friend adap As New MySqlDataAdapter
    Friend datos As New DataSet
    Friend mipos As Integer

    ''' <summary>
    ''' Runs varsql and leaves its rows in datostabla, inside datos, replacing any earlier result.
    ''' The connection is closed first, so the adapter's Fill opens it and closes it again by
    ''' itself.
    ''' </summary>
    Sub CONSULTA(ByVal varsql As String)
        nuevaconexion.Close()
        ' Removing the table from datos before it is re-added stops the Add below from failing on
        ' a table that datos already holds.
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
    End Sub

    Protected Sub BtnConectar_Click(sender As Object, e As EventArgs) Handles BtnConectar.Click
        MsgBox("conexion establecida")
    End Sub

    ''' <summary>
    ''' Returns True only when Extension equals the whole filter text exactly, spelling included; a
    ''' bare ".bak" or any other value gives False.
    ''' </summary>
    Private Function ValidaExtension(ByVal Extension As String) As Boolean

        Select Case Extension
            Case "SQL Buckup files|*.bak"

                Return True

            Case Else

        End Select

        Return False
    End Function
End Class
