' Code-behind for a patient intake page: on first load it fills the health-plan, city and commune
' dropdowns, and on save it checks that required fields are filled and the RUT check digit is
' valid. It then rejects a RUT already in the pacientes table and otherwise inserts the row, shows
' it in a grid and clears the form. Every query goes through CONSULTA, which reuses one
' connection, one command and one DataTable held in fields, so each query's results replace the
' previous one's.
Imports System.Configuration
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports MySql.Data.MySqlClient
Public Class EntradaPrincipal
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' These objects are shared by every query on the page; callers read results from datostabla
    ''' through datos after each CONSULTA call.
    ''' </summary>
    Friend nuevaconexion As New MySqlConnection
    Friend comando As New MySqlCommand
    Friend datostabla As New DataTable
    Friend adap As New MySqlDataAdapter
    Friend datos As New DataSet
    Friend mipos As Integer

#Region "----SENTENCIAS SQL "
    ''' <summary>
    ''' Runs any SQL through the shared command, including the INSERT, since Fill executes whatever
    ''' command it is given. It does not clear comando.Parameters, so callers must set parameters
    ''' before calling it.
    ''' </summary>
    Public Sub CONSULTA(ByVal varsql As String)
        nuevaconexion.Close()
        ' The table is removed from the DataSet before being re-added below; adding a table that
        ' already belongs to it would throw.
        datos.Tables.Clear()
        datostabla.Rows.Clear()
        datostabla.Columns.Clear()
        datos.Clear()
        comando.Connection = nuevaconexion
        comando.CommandText = varsql
        adap.SelectCommand = comando
        ' Fill opens the closed connection itself and closes it again afterwards.
        adap.Fill(datostabla)

        datos.Tables.Add(datostabla)
        nuevaconexion.Close()
    End Sub

#End Region

#Region "Controles"

    ''' <summary>
    ''' a enables the two dropdowns and the health-plan combo, b makes the text boxes read-only;
    ''' Page_Load passes (True, False) to make everything editable.
    ''' </summary>
    Public Sub controles(ByVal a As Boolean, ByVal b As Boolean)

        TxtRut.ReadOnly = b
        TxtNom.ReadOnly = b
        TxtApellido.ReadOnly = b
        TxtNac.ReadOnly = b
        ComboPrevision.Enabled = a
        TxtMovil.ReadOnly = b
        TxtFijo.ReadOnly = b
        TxtContacto.ReadOnly = b
        TxtEmail.ReadOnly = b
        TxtDirec.ReadOnly = b
        TxtComuna.Enabled = a
        TxtCiudad.Enabled = a
        TxtObs.ReadOnly = b

    End Sub
    Public Sub Limpiar()

        TxtRut.Text = ""
        TxtNom.Text = ""
        TxtApellido.Text = ""
        TxtNac.Text = ""
        ComboPrevision.Text = "Seleccione"
        TxtMovil.Text = ""
        TxtFijo.Text = ""
        TxtContacto.Text = ""
        TxtEmail.Text = ""
        TxtEmail2.Text = ""
        TxtFonoMovil.Text = ""
        TxtRelacion.Text = ""
        TxtFono.Text = ""
        TxtDirec.Text = ""
        TxtComuna.Text = ""
        TxtCiudad.Text = ""
        TxtObs.Text = ""
    End Sub

    Public Sub LLenarComboCiudad()
        CONSULTA("SELECT * FROM ciudad ORDER BY nombre ASC")
        TxtCiudad.Items.Clear()
        For i As Integer = 0 To datos.Tables(datostabla.TableName).Rows.Count - 1
            TxtCiudad.Items.Add(datos.Tables(datostabla.TableName).Rows.Item(i)("nombre"))
        Next i
    End Sub

    Public Sub LLenarComboComuna()
        CONSULTA("SELECT * FROM comuna ORDER BY nombre ASC")
        TxtComuna.Items.Clear()
        For i As Integer = 0 To datos.Tables(datostabla.TableName).Rows.Count - 1
            TxtComuna.Items.Add(datos.Tables(datostabla.TableName).Rows.Item(i)("nombre"))
        Next i
    End Sub

#End Region
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Set on every request because a new page instance, with fresh fields, serves each
        ' request.
        nuevaconexion.ConnectionString = ConfigurationManager.ConnectionStrings("conexion").ConnectionString


        ' Dropdown items are filled only on the first load; on postbacks view state keeps them.
        If IsPostBack = False Then
            controles(True, False)


            ComboPrevision.Items().Add("Seleccione")
            ComboPrevision.Items().Add("Fonasa")
            ComboPrevision.Items().Add("Isapre")

            LLenarComboCiudad()
            LLenarComboComuna()

        End If
    End Sub
    ''' <summary>
    ''' Strips the dash and check digit, weights the body's digits from right to left by 2 to 7,
    ''' repeating, and compares 11 minus (sum Mod 11) to the last character. For "1-9": 1×2=2, 2 Mod
    ''' 11=2, 11−2=9, so it matches. Any exception, such as a non-numeric body, is swallowed and the
    ''' function returns False.
    ''' </summary>
    Function valida_rut(ByVal rut As String) As Boolean
        Try

            Dim Res As Boolean
            Dim tmp As String
            tmp = Mid(rut.ToUpper, rut.Length, 1)
            Dim rut_gral As String = Mid(rut, 1, rut.Length - 2)
            Dim cont As Integer
            Dim factor As Integer
            Dim suma As Integer
            Dim Dv As Integer
            Dim res1 As String
            cont = 2
            factor = 0
            ' rut_gral is a string here, implicitly converted to a number for the comparison and
            ' the Mod and \ arithmetic.
            Do Until rut_gral = 0
                suma = (rut_gral Mod 10) * cont
                factor = factor + suma
                rut_gral = rut_gral \ 10
                cont = cont + 1
                If cont = 8 Then cont = 2
            Loop
            Dv = 11 - (factor Mod 11)
            res1 = Dv
            ' A result of 11 maps to "0" and 10 to "K", matching the upper-cased last character.
            If res1 = "11" Then res1 = "0"
            If res1 = "10" Then res1 = "K"
            If tmp = res1 Then
                Res = True
            Else
                Res = False
            End If
            ' A 10-character RUT must have its dash in position 9.
            If Res = True And Mid(rut, 9, 1) <> "-" And rut.Length = 10 Then Res = False
                valida_rut = Res
        Catch
        End Try
    End Function
    Public Sub VerRut()
        If valida_rut(TxtRut.Text) = False Then
            MsgBox("INGRESE NUEVAMENTE SU RUT", MsgBoxStyle.RetryCancel, "RUT INCORRECTO")
        Else
            ValidarIngreso()
        End If
    End Sub
    Protected Sub ImgBtnGuardar_Click(sender As Object, e As ImageClickEventArgs) Handles ImgBtnGuardar.Click
        ' Only these fields are required; TxtEmail2, TxtFonoMovil, TxtRelacion and TxtFono are not
        ' checked.
        If TxtRut.Text <> "" And TxtNom.Text <> "" And TxtApellido.Text <> "" And TxtNac.Text <> "" And ComboPrevision.Text <> "Seleccione" And TxtMovil.Text <> "" And TxtFijo.Text <> "" And TxtContacto.Text <> "" And TxtEmail.Text <> "" And TxtDirec.Text <> "" And TxtComuna.Text <> "" And TxtCiudad.Text <> "" And TxtObs.Text <> "" Then

            ' Leads through the chain VerRut → ValidarIngreso → Guardar.
            VerRut()

        Else
            lblMsg.Visible = True
            lblMsg.Text = "Complete los datos que faltan"

        End If


    End Sub
    Public Sub ValidarIngreso()
        ' Parameters are cleared and set before CONSULTA, which reuses the command as it is.
        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@rut", TxtRut.Text)
        CONSULTA("SELECT * From pacientes where rut = @rut")
        If (datos.Tables(datostabla.TableName).Rows.Count > 0) Then

            lblMsg.Visible = True
            lblMsg.Text = "Este RUT ya está Ingresado"

        Else

            Guardar()

        End If

    End Sub

    Public Sub MostrarPaciente()
        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@rut", TxtRut.Text)
        CONSULTA("SELECT * From pacientes where rut = @rut")
        If (datos.Tables(datostabla.TableName).Rows.Count > 0) Then
            ' Stores the matched row count under the "TotalRegistros" app setting.
            ConfigurationManager.AppSettings("TotalRegistros") = datos.Tables(datostabla.TableName).Rows.Count
            GrillaPaciente.DataSource = datos.Tables(datostabla.TableName)
            GrillaPaciente.DataBind()
        End If
    End Sub
    Public Sub Guardar()

        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@rut", TxtRut.Text)
        comando.Parameters.AddWithValue("@nombre", TxtNom.Text)
        comando.Parameters.AddWithValue("@apellido", TxtApellido.Text)
        comando.Parameters.AddWithValue("@f_nacim", TxtNac.Text)
        comando.Parameters.AddWithValue("@prevision", ComboPrevision.Text)
        comando.Parameters.AddWithValue("@movil", TxtMovil.Text)
        comando.Parameters.AddWithValue("@fijo", TxtFijo.Text)
        comando.Parameters.AddWithValue("@pers_contacto", TxtContacto.Text)
        comando.Parameters.AddWithValue("@email", TxtEmail.Text)
        comando.Parameters.AddWithValue("@direccion", TxtDirec.Text)
        comando.Parameters.AddWithValue("@comuna", TxtComuna.Text)
        comando.Parameters.AddWithValue("@ciudad", TxtCiudad.Text)
        comando.Parameters.AddWithValue("@obs", TxtObs.Text)
        CONSULTA("INSERT INTO pacientes(rut,nombre, apellido,f_nacim,prevision,movil,fijo,pers_contacto,email,direccion,comuna,ciudad,obs)VALUES(@rut, @nombre, @apellido, @f_nacim, @prevision, @movil, @fijo, @pers_contacto, @email, @direccion, @comuna,@ciudad,@obs)")

        lblMsg.Text = "DATOS ALMACENADOS EXITOSAMENTE"

        ' Runs before Limpiar because it queries by TxtRut.Text; clearing the form first would
        ' search for an empty RUT.
        MostrarPaciente()

        Limpiar()

    End Sub

End Class
