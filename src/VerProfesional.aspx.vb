' Code-behind for a web page that looks up, shows, edits and deletes rows of the MySQL
' profesionales table. All SQL runs through CONSULTA, which fills one shared DataTable from the
' shared command. Callers therefore clear and set the command's parameters before calling it, and
' read the result from datos afterwards. Searches bind their result to the DataProfesional grid.
' Picking a grid row reloads that row by rut into the text boxes and locks them, and Button1
' unlocks them before an update.
Imports System.Web.UI
Imports MySql.Data.MySqlClient

Public Class VerProfesional
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Page fields are rebuilt on every request, so the connection string set in Page_Load is in
    ''' place before any click handler runs.
    ''' </summary>
    Friend nuevaconexion As New MySqlConnection
    Friend comando As New MySqlCommand
    Friend datostabla As New DataTable
    Friend adap As New MySqlDataAdapter
    Friend datos As New DataSet
    Friend mipos As Integer

    ''' <summary>
    ''' Empties the shared table and data set before filling, so each call replaces the previous
    ''' result. Fill opens the closed connection and closes it again. For UPDATE and DELETE, Fill
    ''' still runs the statement and leaves an empty table.
    ''' </summary>
    Sub CONSULTA(varsql As String)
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
    Sub Limpiar()
        TxtRut.Text = ""
        TxtNom.Text = ""
        TxtApellido.Text = ""
        TxtCiudad.Text = ""
        TxtComuna.Text = ""
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        nuevaconexion.ConnectionString = ConfigurationManager.ConnectionStrings("conexion").ConnectionString

    End Sub



    ''' <summary>
    ''' Reads row i of the last CONSULTA result and assumes that row exists.
    ''' </summary>
    Sub MOSTRAR(i As Integer)
        TxtNom.Text = datos.Tables(datostabla.TableName).Rows(i).Item("nombre")
        TxtApellido.Text = datos.Tables(datostabla.TableName).Rows(i).Item("apellido")
        TxtCiudad.Text = datos.Tables(datostabla.TableName).Rows(i).Item("ciudad")
        TxtComuna.Text = datos.Tables(datostabla.TableName).Rows(i).Item("comuna")
    End Sub
    Sub MostrarProfesional()
        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@rut", TxtRut.Text)
        CONSULTA("SELECT * FROM profesionales WHERE rut=@rut")
        ' When nothing matches, the grid keeps whatever it showed before.
        If datos.Tables(datostabla.TableName).Rows.Count > 0 Then
            System.Configuration.ConfigurationManager.AppSettings("TotalRegistros") = datos.Tables(datostabla.TableName).Rows.Count
            DataProfesional.DataSource = datos.Tables(datostabla.TableName)
            DataProfesional.DataBind()
        End If
    End Sub


    Sub Buscar()
        comando.Parameters.Clear()
        ' The appended % makes LIKE match values that start with the typed text, so typing 12
        ' finds both 120 and 12345.
        comando.Parameters.AddWithValue("@buscar", TxtBuscar.Text & "%")
        ' A column name can't be sent as a parameter, so it is concatenated into the SQL. This
        ' check lets it through only when it equals one of the dropdown's own values.
        If ComboCriterio.Items.FindByValue(ComboCriterio.Text) Is Nothing Then
            LblMsg.Visible = True
            LblMsg.Text = "No existe Profesional con ese Criterio"
            Exit Sub
        End If
        CONSULTA("SELECT * FROM profesionales WHERE " & ComboCriterio.Text & " LIKE @buscar")


        If datos.Tables(datostabla.TableName).Rows.Count > 0 Then
            System.Configuration.ConfigurationManager.AppSettings("TotalRegistros") = datos.Tables(datostabla.TableName).Rows.Count
            DataProfesional.DataSource = datos.Tables(datostabla.TableName)
            DataProfesional.DataBind()

            LblMsg.Visible = False
        Else


            LblMsg.Visible = True
            LblMsg.Text = "No existe Profesional con ese Criterio"

        End If
    End Sub


    Protected Sub ImageButton4_Click(sender As Object, e As ImageClickEventArgs) Handles ImageButton4.Click
        If TxtBuscar.Text = "" Then


            LblMsg.Visible = True
            LblMsg.Text = "Complete el Criterio de Búsqueda"

        Else
            Buscar()
        End If
    End Sub

    Protected Sub DataProfesional_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DataProfesional.SelectedIndexChanged
        ' Takes only the rut from the grid's second cell, then refetches the full row by rut
        ' instead of reading the other cells.
        TxtRut.Text = DataProfesional.SelectedRow.Cells(1).Text

        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@rut", TxtRut.Text)
        CONSULTA("SELECT * FROM profesionales WHERE rut= @rut")
        ' A rut is expected to match one row, so row 0 is shown.
        MOSTRAR(0)
        ' Locks the fields after loading, so editing needs Button1 first.
        controles(False, True)

    End Sub


    Sub EliminarRegistro()

        Dim A As Integer
        ' Only a Yes answer deletes. MostrarProfesional then queries the deleted rut, finds no
        ' rows and leaves the grid as it was.
        A = MsgBox("DESEA ELIMINAR ESTE REGISTRO", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "ELIMINAR")
        If A = vbYes Then
            comando.Parameters.Clear()
            comando.Parameters.AddWithValue("@rut", TxtRut.Text)
            CONSULTA("DELETE FROM profesionales WHERE rut= @rut")
            MsgBox("REGISTRO ELIMINADO EXITOSAMENTE")
            MostrarProfesional()
        End If
    End Sub
    Protected Sub ImageButton5_Click(sender As Object, e As ImageClickEventArgs) Handles ImageButton5.Click
        ' The filled fields show that a row was loaded, though the delete itself uses only the
        ' rut.
        If TxtRut.Text <> "" And TxtNom.Text <> "" And TxtCiudad.Text <> "" And TxtApellido.Text <> "" And TxtComuna.Text <> "" Then
            EliminarRegistro()

        Else
            LblMsg.Visible = True
            LblMsg.Text = "Complete la Información que Falta"
        End If
    End Sub
    ''' <summary>
    ''' b is True to lock the fields read-only and False to allow editing. The rut, which the
    ''' update looks the row up by, stays locked.
    ''' </summary>
    Sub controles(a As Boolean, b As Boolean)
        TxtRut.ReadOnly = True
        TxtNom.ReadOnly = b
        TxtApellido.ReadOnly = b
        TxtCiudad.ReadOnly = b
        TxtApellido.ReadOnly = b
        TxtComuna.ReadOnly = b

    End Sub
    Protected Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        controles(True, False)
    End Sub

    Sub Modificar()
        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@nombre", TxtNom.Text)
        comando.Parameters.AddWithValue("@apellido", TxtApellido.Text)
        comando.Parameters.AddWithValue("@ciudad", TxtCiudad.Text)
        comando.Parameters.AddWithValue("@comuna", TxtComuna.Text)
        comando.Parameters.AddWithValue("@rut", TxtRut.Text)
        ' The rut is the lookup key and cannot change here, because it stays read-only.
        CONSULTA("UPDATE profesionales SET nombre =@nombre, apellido=@apellido, ciudad=@ciudad,comuna=@comuna WHERE rut=@rut")
        LblMsg.Visible = True
        LblMsg.Text = "Datos Modificados Satisfactoriamente"
        controles(False, True)
        ' Re-queries by rut before Limpiar empties the box, so the grid shows the updated row.
        ' Swapping these two calls would search for an empty rut.
        MostrarProfesional()
        Limpiar()
    End Sub

    Protected Sub ImageButton6_Click(sender As Object, e As ImageClickEventArgs) Handles ImageButton6.Click
        If TxtRut.Text <> "" And TxtNom.Text <> "" And TxtCiudad.Text <> "" And TxtApellido.Text <> "" And TxtComuna.Text <> "" Then
            LblMsg.Visible = True
            ' LblMsg is made visible here, and Modificar sets its text.
            Modificar()
        Else
            LblMsg.Visible = True
            LblMsg.Text = "Complete la Información que Falta"
        End If
    End Sub
End Class
