Imports System.Web.UI
Imports MySql.Data.MySqlClient

Public Class FichaPaciente
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' The fields below are shared by every method on the page: callers load parameters into
    ''' comando before calling CONSULTA, and the rows it fetches are read back through datos.
    ''' </summary>
    Friend nuevaconexion As New MySqlConnection
    Friend comando As New MySqlCommand
    Friend datostabla As New DataTable
    Friend adap As New MySqlDataAdapter
    Friend datos As New DataSet
    Friend mipos As Integer



    ''' <summary>
    ''' Runs varsql on comando with whatever parameters the caller already added, then refills
    ''' datostabla and puts it back into datos. Both the SELECT and the INSERT go through the
    ''' adapter's Fill.
    ''' </summary>
    Sub CONSULTA(ByVal varsql As String)
        nuevaconexion.Close()
        ' The table is removed from the DataSet before it is added again, because a DataTable can
        ' belong to only one DataSet.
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
    ''' Empties only the intervention entry boxes, so the patient's details stay on screen after a
    ''' save.
    ''' </summary>
    Sub Limpiar()

        TxtFecha.Text = ""
        TxtProf.Text = ""
        TxtPaciente.Text = ""
        TxtFecha.Text = ""
        TxtFicha.Text = ""


    End Sub


    ''' <summary>
    ''' This runs on every request, postbacks included, so TxtRut and TxtProf are reset and the
    ''' patient is looked up again each time. The connection string must be set before any query.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        nuevaconexion.ConnectionString = ConfigurationManager.ConnectionStrings("conexion").ConnectionString
        TxtRut.Text = RutPaciente

        TxtProf.Text = NomProfesional
        ConsultarRutPaciente()

    End Sub

    Sub ConsultarRutPaciente()
        comando.Parameters.Clear()
        ' The parameter has to be set before CONSULTA, which runs with comando's current parameter
        ' list.
        comando.Parameters.AddWithValue("@rut", TxtRut.Text)
        CONSULTA("SELECT * FROM pacientes WHERE rut= @rut")
        ' When several rows match, only the first is shown; when none match, the fields keep their
        ' previous values.
        If datos.Tables(datostabla.TableName).Rows.Count > 0 Then
            MOSTRAR(0)
        End If

    End Sub
    ''' <summary>
    ''' i must be a valid row index. Only direccion and movil are converted with ToString, so a
    ''' database null is tolerated only in those two columns.
    ''' </summary>
    Sub MOSTRAR(ByVal i As Integer)
        LblRutPaciente.Text = datos.Tables(datostabla.TableName).Rows(i).Item("nombre") & " " & datos.Tables(datostabla.TableName).Rows(i).Item("apellido")
        TxtRut.Text = datos.Tables(datostabla.TableName).Rows(i).Item("rut")
        TxtNom.Text = datos.Tables(datostabla.TableName).Rows(i).Item("nombre")
        TxtPaciente.Text = datos.Tables(datostabla.TableName).Rows(i).Item("nombre")
        TxtApellidos.Text = datos.Tables(datostabla.TableName).Rows(i).Item("apellido")
        TxtDireccion.Text = datos.Tables(datostabla.TableName).Rows(i).Item("direccion").ToString
        TxtMovil.Text = datos.Tables(datostabla.TableName).Rows(i).Item("movil").ToString
        TxtPrevision.Text = datos.Tables(datostabla.TableName).Rows(i).Item("prevision")
        TxtNacimiento.Text = datos.Tables(datostabla.TableName).Rows(i).Item("f_nacim")

    End Sub

    Protected Sub BtnIngresar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnIngresar.Click
        LblFecha.Visible = True
        TxtFecha.Visible = True
        ' Today's date is written as text in the server's culture format, and this text is what
        ' Guardar stores.
        TxtFecha.Text = Date.Today
        LblProfesional.Visible = True
        TxtProf.Visible = True
        LblPaciente.Visible = True
        TxtPaciente.Visible = True
        TxtFicha.Visible = True
        ImgBtnGuardar.Visible = True
        ImgBtnCerrar.Visible = True

    End Sub

    ''' <summary>
    ''' The INSERT passes through Fill and returns no rows. A database error throws before the
    ''' success message is set.
    ''' </summary>
    Sub Guardar()
        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@fecha", TxtFecha.Text)
        comando.Parameters.AddWithValue("@profesional", TxtProf.Text)
        comando.Parameters.AddWithValue("@rut_paciente", TxtRut.Text)
        comando.Parameters.AddWithValue("@nom_paciente", TxtPaciente.Text)
        comando.Parameters.AddWithValue("@ficha", TxtFicha.Text)
        CONSULTA("INSERT INTO intervenciones(fecha,profesional, rut_paciente,nom_paciente,ficha)VALUES(@fecha, @profesional, @rut_paciente, @nom_paciente, @ficha)")
        LblMsg.Text = "Información Ingresada Exitosamente"

        Limpiar()

    End Sub
    Protected Sub ImgBtnGuardar_Click(ByVal sender As Object, ByVal e As ImageClickEventArgs) Handles ImgBtnGuardar.Click
        ' Any non-empty text passes this check, including text that is only spaces.
        If TxtFicha.Text <> "" Then
            Guardar()
            LblMsg.Visible = True
        Else
            LblMsg.Visible = True
            LblMsg.Text = "Debe Ingresar la Intervención"
        End If
    End Sub

    Protected Sub ImgBtnCerrar_Click(sender As Object, e As ImageClickEventArgs) Handles ImgBtnCerrar.Click

        LblFecha.Visible = False
        TxtFecha.Visible = False
        ' The date is reset so the next opening of the entry panel starts from today.
        TxtFecha.Text = Date.Today
        LblProfesional.Visible = False
        TxtProf.Visible = False
        LblPaciente.Visible = False
        TxtPaciente.Visible = False
        TxtFicha.Visible = False
        ImgBtnGuardar.Visible = False
        ImgBtnCerrar.Visible = False
        LblMsg.Visible = False


    End Sub

End Class
