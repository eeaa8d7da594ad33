' An ASP.NET page that registers a professional in a MySQL table. On first load it fills the city
' and commune dropdowns. On save it checks the required fields, verifies the RUT check digit,
' rejects a RUT already in the table, inserts the row, shows it in the grid and clears the form.
' Every query runs through CONSULTA, which reuses one shared command, adapter and DataTable.
' Parameters must therefore be added to comando before calling CONSULTA, and each call replaces
' the previous result.
Imports MySql.Data.MySqlClient
Imports System.Configuration
Imports System.Web.UI
Public Class NuevoProfesional
    Inherits System.Web.UI.Page
    Friend nuevaconexion As New MySqlConnection
    Friend comando As New MySqlCommand
    Friend datostabla As New DataTable
    Friend adap As New MySqlDataAdapter
    Friend datos As DataSet = New DataSet
    Friend mipos As Integer
#Region "SQL"
    ''' <summary>
    ''' Runs any SQL, including the INSERT, through the adapter's Fill, which opens and closes the
    ''' connection itself. Parameters are not cleared here, so they stay from whatever the caller
    ''' last set.
    ''' </summary>
    Public Sub CONSULTA(ByVal varsql As String)
        ''cerramos conexion SQL
        nuevaconexion.Close()

        ''limpiamos los datos
        datos.Tables.Clear()
        datostabla.Rows.Clear()
        datostabla.Columns.Clear()
        datos.Clear()

        comando.Connection = nuevaconexion
        comando.CommandText = varsql
        adap.SelectCommand = comando
        adap.Fill(datostabla)

        ''agregamos los datos al conjunto de datos
        datos.Tables.Add(datostabla)
        nuevaconexion.Close()
    End Sub
#End Region

#Region "CONTROLES"
    ''' <summary>
    ''' a turns the two dropdowns on or off, and b makes the text boxes read-only.
    ''' </summary>
    Sub controles(ByVal a As Boolean, ByVal b As Boolean)
        TxtRut.ReadOnly = b
        TxtNom.ReadOnly = b
        TxtApellido.ReadOnly = b
        TxtDirec.ReadOnly = b
        ComboCiudad.Enabled = a
        ComboComuna.Enabled = a
        TxtFijo.ReadOnly = b
        TxtMovil.ReadOnly = b
        TxtEmail.ReadOnly = b
        TxtConsulta.ReadOnly = b
    End Sub

    Sub Limpiar()
        TxtRut.Text = ""
        TxtNom.Text = ""
        TxtApellido.Text = ""
        TxtDirec.Text = ""
        ComboCiudad.Text = "Seleccione"
        ' Resetting the city text also disables the commune dropdown, so a commune must be
        ' re-enabled before it can be picked.
        ComboComuna.Enabled = False
        TxtFijo.Text = ""
        TxtMovil.Text = ""
        TxtEmail.Text = ""
        TxtConsulta.Text = ""
    End Sub
#End Region

#Region "COMBOS"
    Sub LLenarComboCiudad() 'COMBO DE CIUDADES
        CONSULTA("SELECT * FROM ciudad ORDER BY nombre ASC")
        ComboCiudad.Items.Clear()
        ' Reads each row's nombre column from the result CONSULTA just left, in the query's
        ' alphabetical order.
        For i = 0 To datos.Tables(datostabla.TableName).Rows.Count - 1
            ComboCiudad.Items.Add(datos.Tables(datostabla.TableName).Rows(i)("nombre"))
        Next i
    End Sub
    Sub LLenarComboComuna() 'COMBO DE COMUNAS
        CONSULTA("SELECT * FROM comuna ORDER BY nombre ASC")
        ComboComuna.Items.Clear()
        For i = 0 To datos.Tables(datostabla.TableName).Rows.Count - 1
            ComboComuna.Items.Add(datos.Tables(datostabla.TableName).Rows(i)("nombre"))
        Next i
    End Sub
#End Region

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The page object is new on each request, so the connection string is set every time. The
        ' dropdowns are filled only on the first request, because view state keeps their items
        ' across postbacks.
        nuevaconexion.ConnectionString = ConfigurationManager.ConnectionStrings("conexion").ConnectionString
        If Not IsPostBack Then
            LLenarComboCiudad() 'llenamos los combos
            LLenarComboComuna() 'llenamos los combos
        End If
    End Sub

#Region "VALIDAR RUT"
    ''' <summary>
    ''' Modulus-11 check: "12345678-5" gives M = "12345678". Its digits from the right, weighted
    ''' 2,3,4,5,6,7,2,3, sum to 138, and 138 mod 11 = 6, so r = 5, which matches the last character.
    ''' A remainder of 0 gives 11, which becomes "0", and 10 becomes "K".
    ''' </summary>
    Function valida_rut(ByVal rut As String) As Boolean
        Dim validado As Boolean
        Try
            Dim r, S, i, X As Integer
            Dim dv As String = Nothing
            Dim T As String = Mid(rut.ToUpper, rut.Length, 1)
            ' Drops the last two characters, the separator and check digit, and leaves only the
            ' body digits.
            Dim M As String = Mid(rut, 1, rut.Length - 2)
            S = 2
            X = 0
            ' M is a string, so these comparisons and arithmetic rely on implicit numeric
            ' conversion. Input that is not numeric, or shorter than two characters, throws, and
            ' the empty Catch makes the function return False.
            Do While Not M = 0
                i = (M Mod 10) * S
                X = X + i
                M = M \ 10
                S = S + 1
                If S = 8 Then S = 2
            Loop
            r = 11 - (X Mod 11)
            dv = CStr(r)
            If dv = "11" Then dv = "0"
            If dv = "10" Then dv = "K"
            If Not T = dv Then
                validado = False
            Else
                validado = True
            End If
            If validado = True Then
                ' Only ten-character input is checked for the hyphen in position 9.
                If Not Mid(rut, 9, 1) = "-" And rut.Length = 10 Then validado = False
            End If
            Return validado
        Catch
        End Try
    End Function

    Sub VerRut()
        If valida_rut(TxtRut.Text) = False Then
            MsgBox("INGRESE NUEVAMENTE SU RUT", vbRetryCancel, "RUT INCORRECTO")


        Else 'El rut es correcto
            ValidarIngreso()
        End If
    End Sub
#End Region

#Region "BOTON GUARDAR"
    Protected Sub ImgBtnGuardar_Click(sender As Object, e As ImageClickEventArgs) Handles ImgBtnGuardar.Click
        ' The landline and mobile phones are optional; every other field, including observations,
        ' must be non-empty.
        If TxtRut.Text <> "" And TxtNom.Text <> "" And TxtApellido.Text <> "" And TxtDirec.Text <> "" And
            ComboCiudad.Text <> "" And ComboComuna.Text <> "" And TxtEmail.Text <> "" And TxtConsulta.Text <> "" And TxtObs.Text <> "" Then
            VerRut()
        Else
            LblMsg.Visible = True
            LblMsg.Text = "Complete los datos que faltan"
        End If
    End Sub
#End Region

#Region "VALIDAR INGRESO DE PROFESIONAL"
    Sub ValidarIngreso() 'se consulta si ya existe ese registro o consulto
        ' The parameter set must be rebuilt before CONSULTA so that @rut is the only value bound
        ' to the lookup.
        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@rut", TxtRut.Text)
        CONSULTA("SELECT * From profesionales where rut = @rut")
        If datos.Tables(datostabla.TableName).Rows.Count > 0 Then
            LblMsg.Visible = True
            LblMsg.Text = "Este RUT ya está ingresado"
        Else

            LblMsg.Visible = False
            Guardar()
        End If
    End Sub
#End Region


    Sub MostrarProfesional() 'EN LA GRILLA SE MOSTRARAN LOS DATOS
        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@rut", TxtRut.Text)
        CONSULTA("SELECT * From profesionales where rut = @rut")
        If datos.Tables(datostabla.TableName).Rows.Count > 0 Then
            ' Stores the match count in the in-memory AppSettings collection.
            ConfigurationManager.AppSettings("TotalRegistros") = datos.Tables(datostabla.TableName).Rows.Count  ''GRILLA 
            GrillaProfesional.DataSource = datos.Tables(datostabla.TableName) ''GRILLA 
            GrillaProfesional.DataBind() ''GRILLA 

        End If
    End Sub

    Sub Guardar()
        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@rut", TxtRut.Text)
        comando.Parameters.AddWithValue("@nombre", TxtNom.Text)
        comando.Parameters.AddWithValue("@apellido", TxtApellido.Text)
        comando.Parameters.AddWithValue("@direccion", TxtDirec.Text)
        comando.Parameters.AddWithValue("@ciudad", ComboCiudad.Text)
        comando.Parameters.AddWithValue("@comuna", ComboComuna.Text)
        comando.Parameters.AddWithValue("@tel_fijo", TxtFijo.Text)
        comando.Parameters.AddWithValue("@tel_movil", TxtMovil.Text)
        comando.Parameters.AddWithValue("@email", TxtEmail.Text)
        comando.Parameters.AddWithValue("@consulta", TxtConsulta.Text)
        comando.Parameters.AddWithValue("@obs", TxtObs.Text)
        ' Runs through CONSULTA like a query. The result holds no rows; only the insert itself
        ' matters.
        CONSULTA("INSERT INTO profesionales(rut,nombre, apellido,direccion,ciudad,comuna,tel_fijo,tel_movil,email,consulta,obs)VALUES(@rut, @nombre, @apellido, @direccion, @ciudad, @comuna, @tel_fijo, @tel_movil, @email,@consulta,@obs)")
        LblMsg.Visible = True
        LblMsg.Text = "Datos Almacenados Satisfactoriamente"
        ' Must run before Limpiar, because it reads TxtRut to find the inserted row.
        MostrarProfesional()
        Limpiar()
    End Sub

End Class
