Imports Xunit

''' <summary>Users, group privileges, user permissions, log, update data and back up.</summary>
Public Class SeguridadTests
    Private ReadOnly web As New Navegador()

    ''' <summary>
    ''' Reset, then log in as admin, so every test starts with the same users and privileges.
    ''' </summary>
    Public Sub New()
        Navegador.Reiniciar()
        web.Ingresar("admin", "clave")
    End Sub

    ''' <summary>
    ''' Does not open a page, so callers open Usuarios.aspx first. Each call overwrites every field,
    ''' which lets a test retry on the same page with another rut.
    ''' </summary>
    Private Sub LlenarUsuario(rut As String)
        web.Escribir("TxtRut", rut)
        web.Escribir("TxtNom", "Daniel Ortiz")
        web.Escribir("TxtEmail", "daniel@example.com")
        web.Escribir("TxtUsuario", "daniel")
        web.Escribir("TxtClave", "secreta")
        web.Escribir("TxtRepClave", "secreta")
        web.Elegir("ComboGrupo", "Profesional")
    End Sub

    <Fact>
    Public Sub NuevoUsuarioSeGuardaYSeMuestra()
        web.ElegirYEnviar("ComboSeguridad", "Nuevo Usuario")
        Assert.Equal({"Admin", "Profesional", "Secretaria"}, web.Items("ComboGrupo"))
        LlenarUsuario("12345678-5")
        web.Imagen("ImgBtnGuardar")
        Assert.Equal("Datos Almacenados Satisfactoriamente", web.Texto("LblMsg"))
        Assert.Contains("daniel@example.com", web.Html)
        ' The row is read by rut, and its columns are compared with the values typed into the
        ' form.
        Dim fila = Navegador.Fila("SELECT nom_usuario, contraseña, grupo FROM usuarios WHERE rut = '12345678-5'")
        Assert.Equal({"daniel", "secreta", "Profesional"}, fila)
    End Sub

    <Fact>
    Public Sub NuevoUsuarioRechazaRutMaloRepetidoCampoVacioYClaveDistinta()
        web.Abrir("Usuarios.aspx")
        ' This RUT fails the check-digit validation. Unlike the professionals page, the rejection
        ' shows in LblMsg.
        LlenarUsuario("12345678-4")
        web.Imagen("ImgBtnGuardar")
        Assert.Equal("INGRESE NUEVAMENTE SU RUT", web.Texto("LblMsg"))
        ' A user with this rut exists after the reset, as the search for "11" in a later test also
        ' shows.
        LlenarUsuario("11111111-1")
        web.Imagen("ImgBtnGuardar")
        Assert.Equal("Este Usuario ya Está registrado", web.Texto("LblMsg"))
        LlenarUsuario("12345678-5")
        web.Escribir("TxtEmail", "")
        web.Imagen("ImgBtnGuardar")
        Assert.Equal("Complete los datos requeridos", web.Texto("LblMsg"))
        ' Two rows are the reset users only, so none of the three rejected attempts was stored.
        Assert.Equal(2, Navegador.Consultar("SELECT * FROM usuarios").Rows.Count)
        LlenarUsuario("12345678-5")
        web.Imagen("ImgBtnGuardar")
        Assert.Contains("daniel@example.com", web.Html)
        ' Submitting again with a different repeat password makes the comparison validator show
        ' its message in the span whose id ends in _CompareValidator1.
        LlenarUsuario("12345678-5")
        web.Escribir("TxtRepClave", "otra")
        web.Imagen("ImgBtnGuardar")
        Assert.Matches("<span id=""\w+_CompareValidator1""[^>]*>Las contraseñas no coinciden", web.Html)
    End Sub

    <Fact>
    Public Sub VerUsuariosBuscaEditaYElimina()
        web.ElegirYEnviar("ComboSeguridad", "Ver Usuario")
        ' Berta Soto is one of the users present after the reset.
        Assert.Contains("Berta Soto", web.Html)
        web.Elegir("ComboBuscar", "nom_usuario")
        ' The partial match on nom_usuario finds only the secretaria user, so grid row 0 is Berta
        ' Soto.
        web.Escribir("TxtBuscar", "secre")
        web.Imagen("ImageButton18")
        web.Seleccionar("DataUsuarios", 0)
        Assert.Equal("Berta Soto", web.Texto("TxtNomReal"))
        web.Boton("BtnEditar")
        web.Escribir("TxtNomReal", "Berta Soto Vera")
        web.Imagen("ImgBtnGuardar")
        Assert.Equal("Datos Modificados Satisfactoriamente", web.Texto("LblMsg"))
        ' The edit is checked in the table by the rut 22222222-2, the key of the user being
        ' edited.
        Assert.Equal("Berta Soto Vera", Navegador.Fila("SELECT nombre FROM usuarios WHERE rut = '22222222-2'")(0))
        ' After saving, the grid lists the users again with Berta second, so row 1 reloads her
        ' edited name.
        web.Seleccionar("DataUsuarios", 1)
        Assert.Equal("Berta Soto Vera", web.Texto("TxtNomReal"))
        web.Imagen("ImgBtnEliminar")
        ' The page shows the confirmation text as an alert, yet the row is already gone by the
        ' next assertion.
        Assert.Contains("alert(""DESEA ELIMINAR ESTE REGISTRO"")", web.Html)
        Assert.Equal(0, Navegador.Consultar("SELECT * FROM usuarios WHERE rut = '22222222-2'").Rows.Count)
    End Sub

    <Fact>
    Public Sub VerUsuariosPideCriterioYAvisaSinResultado()
        web.Abrir("VerUsuarios.aspx")
        web.Imagen("ImageButton18")
        Assert.Equal("Complete el criterio de búsqueda", web.Texto("LblMsg"))
        web.Escribir("TxtBuscar", "99")
        web.Imagen("ImageButton18")
        Assert.Equal("No existe usuario con ese criterio", web.Texto("LblMsg"))
        web.Escribir("TxtBuscar", "11")
        web.Imagen("ImageButton18")
        Assert.Contains("11111111-1", web.Html)
        ' The search found a user but none was selected, so delete and save each report what is
        ' missing.
        web.Imagen("ImgBtnEliminar")
        Assert.Equal("Seleccione el Usuario que desea Eliminar", web.Texto("LblMsg"))
        web.Imagen("ImgBtnGuardar")
        Assert.Equal("Complete la Información que Falta", web.Texto("LblMsg"))
    End Sub

    <Fact>
    Public Sub PermisosGrupoEditaYElMenuLoSigue()
        web.ElegirYEnviar("ComboSeguridad", "Permisos de Grupo")
        web.Boton("BtnMostrar")
        ' Row 2 of the permissions grid is the Secretaria group. Its combos stay disabled until
        ' BtnEditar.
        web.Seleccionar("GridPermiso", 2)
        Assert.Equal("Secretaria", web.Texto("TxtGrupo"))
        Assert.Equal("Sí", web.Texto("ComboWeb"))
        Assert.True(web.Deshabilitado("ComboWeb"))
        web.Boton("BtnEditar")
        web.Elegir("ComboWeb", "No")
        web.Imagen("ImgBtnGuardar")
        Assert.Equal("Datos Modificados Exitosamente", web.Texto("LblMsg"))
        Assert.Equal("No", Navegador.Fila("SELECT web FROM privilegios WHERE grupo = 'Secretaria'")(0))
        web.Imagen("ImgBtnVolver")
        Assert.EndsWith("/PaginaPrincipal.aspx", web.Direccion.AbsolutePath)
        ' With web set to No, secretaria now gets a disabled ComboWeb, whereas the menu test in
        ' SitioTests shows it enabled by default.
        web.Ingresar("secretaria", "clave")
        Assert.True(web.Deshabilitado("ComboWeb"))
    End Sub

    <Fact>
    Public Sub PermisosUsuariosYActualizarDatosMuestranSuGrilla()
        Navegador.Ejecutar("INSERT INTO pacientes (rut, nombre, apellido) VALUES ('9876543-3', 'Elena', 'Vidal')")
        ' The image button on the main page leads to a grid of people that includes the seeded
        ' patient. Actualizar Datos shows that patient in its own grid.
        web.Imagen("ImageButton15")
        Assert.Matches("<table[^>]*id=""\w+_GridPersona""[\s\S]*Elena", web.Html)
        web.ElegirYEnviar("ComboSeguridad", "Actualizar Datos")
        Assert.Matches("<table[^>]*id=""\w+_GridUsuario""[\s\S]*Elena", web.Html)
    End Sub

    <Fact>
    Public Sub BitacoraBuscaPorColumnaAccionYFecha()
        web.ElegirYEnviar("ComboSeguridad", "Ver Bitácora")
        Assert.Equal({"accion", "usuario", "dia", "hora"}, web.Items("ComboUsuario"))
        ' Clicking the 1st shows the page's date format. Log rows stored as '12/01/2026' are then
        ' rewritten into that format so the date search can match them.
        web.Dia("Calendar2", New Date(2026, 12, 1))
        Dim fecha = web.Texto("TxtFecha")
        Navegador.Ejecutar("UPDATE bitacora SET dia = @p0 WHERE dia = '12/01/2026'", fecha)
        web.Elegir("ComboUsuario", "accion")
        web.Escribir("TxtAccion", "alta")
        ' The accion filter "alta" returns "alta paciente" and leaves out "baja paciente".
        web.Imagen("ImgBtnBuscar")
        Assert.Contains("alta paciente", web.Html)
        Assert.DoesNotContain("baja paciente", web.Html)
        ' Clearing empties the search text and removes the earlier results.
        web.Imagen("ImgBtnLimpiar")
        Assert.Equal("", web.Texto("TxtAccion"))
        Assert.DoesNotContain("alta paciente", web.Html)
    End Sub

    <Fact>
    Public Sub BitacoraAvisaSinResultadoYCamposVacios()
        web.Abrir("VerBitacora.aspx")
        web.Imagen("ImgBtnBuscar")
        Assert.Equal("Debe Completar los datos requeridos", web.Texto("LblMsg"))
        ' No log row carries the day picked here, so the search reports no match.
        web.Dia("Calendar2", New Date(2026, 12, 3))
        web.Escribir("TxtAccion", "alta")
        web.Imagen("ImgBtnBuscar")
        Assert.Equal("No Existe Registro con ese Criterio", web.Texto("LblMsg"))
    End Sub

    <Fact>
    Public Sub RespaldarConectarAvisa()
        web.ElegirYEnviar("ComboSeguridad", "Respaldar Datos")
        ' Only the alert that Conectar writes into the page is checked.
        web.Boton("BtnConectar")
        Assert.Contains("alert(""conexion establecida"")", web.Html)
    End Sub
End Class
