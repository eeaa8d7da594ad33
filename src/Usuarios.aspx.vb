Imports System.Configuration
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports MySql.Data.MySqlClient

''' <summary>
''' Page for registering users: each save runs through field checks, RUT check digit validation, a
''' duplicate lookup by RUT, then the insert, and finally shows the stored row.
''' </summary>
Public Class Usuarios
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' These ADO.NET objects are shared by every query method, so parameters added to comando
    ''' before a CONSULTA call are the ones that query uses.
    ''' </summary>
    Friend nuevaconexion As New MySqlConnection
    Friend comando As New MySqlCommand
    Friend datostabla As New DataTable
    Friend adap As New MySqlDataAdapter
    Friend datos As New DataSet
    Friend mipos As Integer

    ''' <summary>
    ''' Runs any SQL through the shared adapter into datostabla. The DataTable is detached and
    ''' emptied first because a table can belong to only one DataSet. An INSERT also goes through
    ''' Fill and simply yields no rows.
    ''' </summary>
    Public Sub CONSULTA(varsql As String)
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

    ''' <summary>
    ''' Only b is applied: it sets ReadOnly on the five text boxes, and Page_Load passes False so
    ''' they stay editable.
    ''' </summary>
    Sub controles(a As Boolean, b As Boolean)

        TxtRut.ReadOnly = b
        TxtNom.ReadOnly = b
        TxtEmail.ReadOnly = b
        TxtUsuario.ReadOnly = b
        TxtClave.ReadOnly = b
    End Sub

    Public Sub Limpiar()

        TxtRut.Text = ""
        TxtNom.Text = ""
        TxtEmail.Text = ""
        TxtUsuario.Text = ""
        TxtClave.Text = ""
        TxtUsuario.Text = ""
    End Sub
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


        ' Set on every request because the page instance and its fields are rebuilt per request.
        nuevaconexion.ConnectionString = ConfigurationManager.ConnectionStrings("conexion").ConnectionString
        ' List items are filled only on the first load; view state keeps them on postbacks, so
        ' adding them again would duplicate entries.
        If Not IsPostBack Then
            controles(True, False)
            LLenarComboProfesional()
            ComboGrupo.Items.Add("Admin")
            ComboGrupo.Items.Add("Profesional")
            ComboGrupo.Items.Add("Secretaria")

        End If

    End Sub
    ''' <summary>
    ''' Each item is the professional's name and surname joined by two spaces, sorted by name.
    ''' </summary>
    Sub LLenarComboProfesional()
        CONSULTA("SELECT * FROM profesionales ORDER BY nombre ASC")
        ComboProfesional.Items.Clear()
        ' datostabla was added to datos in CONSULTA, so looking it up by its own TableName returns
        ' the same table.
        For i = 0 To datos.Tables(datostabla.TableName).Rows.Count - 1
            ComboProfesional.Items.Add(datos.Tables(datostabla.TableName).Rows(i)("nombre") & "  " & datos.Tables(datostabla.TableName).Rows(i)("apellido"))
        Next
    End Sub
    ''' <summary>
    ''' Reads TxtRut.Text, so it must run before Limpiar clears the form.
    ''' </summary>
    Sub MostrarUsuario()
        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@rut", TxtRut.Text)
        CONSULTA("SELECT * From usuarios where rut = @rut")
        If datos.Tables(datostabla.TableName).Rows.Count > 0 Then
            ConfigurationManager.AppSettings("TotalRegistros") = datos.Tables(datostabla.TableName).Rows.Count
            DataUsuario.DataSource = datos.Tables(datostabla.TableName)
            DataUsuario.DataBind()
            DataUsuario.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' The saved professional and group are the combos' displayed text. TxtRepClave is not stored.
    ''' </summary>
    Sub Guardar()

        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@rut", TxtRut.Text)
        comando.Parameters.AddWithValue("@nombre", TxtNom.Text)
        comando.Parameters.AddWithValue("@email", TxtEmail.Text)
        comando.Parameters.AddWithValue("@usuario", TxtUsuario.Text)
        comando.Parameters.AddWithValue("@clave", TxtClave.Text)
        comando.Parameters.AddWithValue("@profesional", ComboProfesional.Text)
        comando.Parameters.AddWithValue("@grupo", ComboGrupo.Text)
        CONSULTA("INSERT INTO usuarios(rut,nombre, email,nom_usuario,contraseña,asociar_profesional,grupo)VALUES(@rut, @nombre, @email, @usuario, @clave, @profesional, @grupo)")

        LblMsg.Visible = True
        LblMsg.Text = "Datos Almacenados Satisfactoriamente"
        MostrarUsuario()
        Limpiar()

        'todos los campos a editar valor vacio
    End Sub
    ''' <summary>
    ''' Inserts only when no row already has this RUT; otherwise it hides the grid and clears the
    ''' form.
    ''' </summary>
    Sub ValidarUsuario()
        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@rut", TxtRut.Text)
        CONSULTA("SELECT * FROM usuarios Where rut=@rut")
        If datos.Tables(datostabla.TableName).Rows.Count > 0 Then
            LblMsg.Visible = True
            LblMsg.Text = "Este Usuario ya Está registrado"
            DataUsuario.Visible = False
            Limpiar()
        Else
            LblMsg.Visible = False
            Guardar()

        End If

    End Sub
    Sub VerRut()
        If valida_rut(TxtRut.Text) = False Then
            LblMsg.Visible = True
            LblMsg.Text = "INGRESE NUEVAMENTE SU RUT"

        Else
            ValidarUsuario()

        End If
    End Sub


    ''' <summary>
    ''' Modulus 11 check: the body digits, from the right, are weighted 2 to 7 cyclically and
    ''' summed. The check digit is 11 minus the sum mod 11, with 11 mapped to 0 and 10 to K.
    ''' Example: for "12345678-5" the sum is 138, 138 mod 11 = 6, and 11 − 6 = 5, which matches. Any
    ''' exception, such as a non-numeric body, returns False.
    ''' </summary>
    Function valida_rut(ByVal rut As String) As Boolean

        Try

            Dim st As String
            Dim nu, dv, ND As String
            Dim md, ma As Integer
            Dim i As Integer
            Dim num As Integer
            valida_rut = False
            ND = rut.ToUpper
            dv = Mid(ND, rut.Length, 1)
            ' Drops the last two characters, assuming a separator before the check digit.
            nu = Mid(rut, 1, rut.Length - 2)

            i = 2
            md = 0

            st = nu
            Do While st <> 0
                ma = (st Mod 10) * i
                md += ma
                st = st \ 10
                i = i + 1
                If i = 8 Then
                    i = 2
                End If
            Loop

            num = (11 - (md Mod 11))
            ND = num

            If ND = "11" Then
                ND = "0"
            End If

            If ND = "10" Then
                ND = "K"
            End If


            If dv <> ND Then
                valida_rut = False
            Else
                valida_rut = True
            End If

            ' A valid 10-character RUT must also have its dash in position 9.
            If valida_rut = True And Mid(rut, 9, 1) <> "-" And rut.Length = 10 Then
                valida_rut = False
            Else

            End If

            Exit Function
        Catch
            Exit Function
        End Try


    End Function
    ''' <summary>
    ''' Call chain: VerRut, then ValidarUsuario, then Guardar, then MostrarUsuario and Limpiar.
    ''' </summary>
    Protected Sub ImgBtnGuardar_Click(sender As Object, e As ImageClickEventArgs) Handles ImgBtnGuardar.Click

        ' CompareValidator1's message shows when the passwords differ, and nothing is saved.
        If Not IsValid Then Exit Sub
        If TxtRut.Text <> "" And TxtNom.Text <> "" And TxtEmail.Text <> "" And TxtUsuario.Text <> "" And
        TxtClave.Text <> "" And TxtRepClave.Text <> "" And ComboGrupo.Text <> "" Then

            VerRut()
        Else
            LblMsg.Visible = True
            LblMsg.Text = "Complete los datos requeridos"
        End If
    End Sub
End Class
