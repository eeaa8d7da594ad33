Imports System.Data
Imports Xunit

''' <summary>New patient, patients, old patients, today's appointments and clinical record, observations.</summary>
Public Class PacientesTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own client and session.
    ''' </summary>
    Private ReadOnly web As New Navegador()

    ''' <summary>
    ''' Each test starts from freshly loaded data with a logged-in admin. The reset must come before
    ''' the login, which reads the usuarios table.
    ''' </summary>
    Public Sub New()
        Navegador.Reiniciar()
        web.Ingresar("admin", "clave")
    End Sub

    Private Shared Sub InsertarPaciente()
        Navegador.Ejecutar("INSERT INTO pacientes VALUES ('9876543-3', 'Elena', 'Vidal', '3/4/1980', 'Fonasa', '911', '412', 'Pedro', 'elena@example.com', 'Calle 1', 'Providencia', 'Santiago', 'ninguna')")
    End Sub

    Private Sub LlenarPaciente(rut As String)
        web.Abrir("EntradaPrincipal.aspx")
        web.Escribir("TxtRut", rut)
        ' Each text box gets "x" plus its id, so TxtDirec holds "xTxtDirec", which the grid check
        ' looks for. TxtCiudad and TxtComuna are lists on this page and are chosen by text.
        For Each campo In {"TxtNom", "TxtApellido", "TxtNac", "TxtMovil", "TxtFijo", "TxtContacto", "TxtEmail", "TxtDirec", "TxtObs"}
            web.Escribir(campo, "x" & campo)
        Next
        web.Elegir("ComboPrevision", "Isapre")
        web.Elegir("TxtCiudad", "Valparaíso")
        web.Elegir("TxtComuna", "Viña del Mar")
    End Sub

    <Fact>
    Public Sub NuevoPacienteSeGuardaYSeMuestra()
        ' The master's list leads to the new patient page, whose three lists must come filled from
        ' the loaded data.
        web.ElegirYEnviar("ComboPacientes", "Nuevo Paciente")
        Assert.Equal({"Concepción", "Santiago", "Valparaíso"}, web.Items("TxtCiudad"))
        Assert.Equal({"Providencia", "Talcahuano", "Viña del Mar"}, web.Items("TxtComuna"))
        Assert.Equal({"Seleccione", "Fonasa", "Isapre"}, web.Items("ComboPrevision"))
        LlenarPaciente("12345678-5")
        web.Imagen("ImgBtnGuardar")
        Assert.Equal("DATOS ALMACENADOS EXITOSAMENTE", web.Texto("lblMsg"))
        ' The saved row must appear in GrillaPaciente, with the rut before the address.
        Assert.Matches("id=""\w+_GrillaPaciente""[\s\S]*12345678-5[\s\S]*xTxtDirec", web.Html)
        Assert.Equal("Isapre", Navegador.Fila("SELECT prevision FROM pacientes WHERE rut = '12345678-5'")(0))
    End Sub

    <Fact>
    Public Sub NuevoPacienteRechazaRutMaloRepetidoYCampoVacio()
        ' 12345678-5 has the correct modulo 11 check digit: weights 2 to 7 from the right give
        ' 138, and 11 − (138 mod 11) = 5. This rut differs only in that digit and is answered with
        ' a script alert.
        LlenarPaciente("12345678-4")
        web.Imagen("ImgBtnGuardar")
        Assert.Contains("alert(""INGRESE NUEVAMENTE SU RUT"")", web.Html)
        InsertarPaciente()
        ' 9876543-3 is the rut that InsertarPaciente stored.
        LlenarPaciente("9876543-3")
        web.Imagen("ImgBtnGuardar")
        Assert.Equal("Este RUT ya está Ingresado", web.Texto("lblMsg"))
        LlenarPaciente("12345678-5")
        ' One empty field is enough to refuse the save.
        web.Escribir("TxtObs", "")
        web.Imagen("ImgBtnGuardar")
        Assert.Equal("Complete los datos que faltan", web.Texto("lblMsg"))
        ' None of the three attempts stored a row; only the inserted patient is there.
        Assert.Equal(1, Navegador.Consultar("SELECT * FROM pacientes").Rows.Count)
    End Sub

    <Fact>
    Public Sub VerPacienteBuscaEditaYElimina()
        InsertarPaciente()
        web.ElegirYEnviar("ComboPacientes", "Ver Paciente")
        ' Searching nombre for "Ele" finds Elena; selecting row 0 then loads her fields.
        web.Elegir("ComboCriterio", "nombre")
        web.Escribir("TxtBuscar", "Ele")
        web.Imagen("ImgBtnBuscar")
        web.Seleccionar("DataPaciente", 0)
        Assert.Equal("9876543-3", web.Texto("TxtRut"))
        Assert.Equal("Vidal", web.Texto("TxtApellido"))
        ' After Button1 the rut box is read-only, while other fields can still change.
        web.Boton("Button1")
        Assert.True(web.SoloLectura("TxtRut"))
        web.Escribir("TxtCiudad", "Concepción")
        ' ImageButton5 saves the change; ImageButton4 later deletes the row selected again.
        web.Imagen("ImageButton5")
        Assert.Equal("Datos Modificados Satisfactoriamente", web.Texto("lblMsg"))
        Assert.Equal("Concepción", Navegador.Fila("SELECT ciudad FROM pacientes")(0))
        web.Seleccionar("DataPaciente", 0)
        web.Imagen("ImageButton4")
        Assert.Contains("alert(""REGISTRO ELIMINADO EXITOSAMENTE"")", web.Html)
        Assert.Equal(0, Navegador.Consultar("SELECT * FROM pacientes").Rows.Count)
    End Sub

    <Fact>
    Public Sub VerPacienteAvisaBusquedaVaciaSinResultadoYDetalleVacio()
        ' Opened directly with nothing typed or selected, each button must answer with its own
        ' message.
        web.Abrir("WebForm1.aspx")
        web.Imagen("ImgBtnBuscar")
        Assert.Equal("Complete el Criterio de Búsqueda", web.Texto("lblMsg"))
        web.Escribir("TxtBuscar", "zz")
        web.Imagen("ImgBtnBuscar")
        Assert.Equal("No Existe Paciente con ese Criterio", web.Texto("lblMsg"))
        web.Imagen("ImageButton4")
        Assert.Equal("Debe Primero Buscar el Registro", web.Texto("lblMsg"))
        web.Imagen("ImageButton5")
        Assert.Equal("Complete la Información que falta", web.Texto("lblMsg"))
    End Sub

    <Fact>
    Public Sub PacienteAntiguoBuscaSeleccionaYElimina()
        ' Relies on the loaded data holding old patients Carlos and Cristóbal, both matched by
        ' "C", with Cristóbal in row 1.
        web.ElegirYEnviar("ComboPacientes", "Pacientes Antiguos")
        web.Escribir("TxtNom", "C")
        web.Imagen("ImageButton4")
        Assert.Contains("Carlos", web.Html)
        web.Seleccionar("DataPaciente", 1)
        Assert.Equal("Cristóbal", web.Texto("TxtNom"))
        web.Imagen("BtnEliminar")
        Assert.Equal("Registro Eliminado Exitosamente", web.Texto("LblMsg"))
        ' Only Cristóbal's row is gone.
        Assert.Equal({"Carlos"}, Navegador.Consultar("SELECT nombre FROM paciente_antiguo").Rows.Cast(Of DataRow).Select(Function(f) CStr(f(0))))
    End Sub

    <Fact>
    Public Sub PacienteAntiguoAvisaVacioYSinResultado()
        web.Abrir("PacienteAntiguo.aspx")
        web.Imagen("ImageButton4")
        Assert.Equal("Complete el Recuadro de Búsqueda", web.Texto("LblMsg"))
        web.Imagen("BtnEliminar")
        Assert.Equal("Debe primero seleccionar el registro", web.Texto("LblMsg"))
        web.Escribir("TxtNom", "Zo")
        web.Imagen("ImageButton4")
        Assert.Equal("No existe paciente antiguo con ese criterio", web.Texto("LblMsg"))
    End Sub

    <Fact>
    Public Sub IntervencionDeHoyLlevaALaFichaYSeGuarda()
        InsertarPaciente()
        web.ElegirYEnviar("ComboPacientes", "Intervenciones")
        ' The page's own date text becomes the appointments' date, so they match whatever format
        ' the page shows for today.
        Dim hoy = web.Texto("LblFecha")
        Navegador.Ejecutar("INSERT INTO pacientes (rut, nombre, apellido, f_nacim, prevision) VALUES ('7654321-6', 'Pablo', 'Soto', '1/2/1990', 'Isapre')")
        ' Two appointments today: row 0 for Elena, and row 1 for Pablo, whose phone is empty.
        Navegador.Ejecutar("INSERT INTO agendamiento VALUES (1, 'Rosa  Muñoz', '9876543-3', 'Elena', 'Vidal', '911', 'Fonasa', @p0, '09:00', '20000'), (2, 'Tomás  Reyes', '7654321-6', 'Pablo', 'Soto', '', 'Isapre', @p0, '10:00', '20000')", hoy)
        web.Evento("LinkButton1")
        web.Seleccionar("GridHoras", 0)
        Assert.EndsWith("/FichaPaciente.aspx", web.Direccion.AbsolutePath)
        Assert.Equal("Elena Vidal", web.Texto("LblRutPaciente"))
        Assert.Equal("Fonasa", web.Texto("TxtPrevision"))
        ' A second client has its own cookies and so its own session. Choosing row 1 there must
        ' not change what the first session shows.
        Dim otro As New Navegador()
        otro.Ingresar("admin", "clave")
        otro.Abrir("Intervenciones.aspx")
        otro.Evento("LinkButton1")
        otro.Seleccionar("GridHoras", 1)
        Assert.Equal("Pablo Soto", otro.Texto("LblRutPaciente"))
        ' Pablo was inserted without an address, which shows as empty text.
        Assert.Equal("", otro.Texto("TxtDireccion"))
        ' The entry box is not rendered until BtnIngresar is clicked.
        Assert.Null(web.Texto("TxtFicha"))
        web.Boton("BtnIngresar")
        ' Still Rosa's, although the other session chose Tomás's appointment in the meantime.
        Assert.Equal("Rosa  Muñoz", web.Texto("TxtProf"))
        web.Imagen("ImgBtnGuardar")
        Assert.Equal("Debe Ingresar la Intervención", web.Texto("LblMsg"))
        web.Escribir("TxtFicha", "Control de presión")
        web.Imagen("ImgBtnGuardar")
        Assert.Equal("Información Ingresada Exitosamente", web.Texto("LblMsg"))
        Dim fila = Navegador.Fila("SELECT profesional, rut_paciente, nom_paciente, ficha FROM intervenciones")
        ' The stored row takes the professional, rut and first name from the appointment chosen in
        ' this session.
        Assert.Equal({"Rosa  Muñoz", "9876543-3", "Elena", "Control de presión"}, fila)
        web.Imagen("ImgBtnCerrar")
        ' Closing hides the entry box again.
        Assert.Null(web.Texto("TxtFicha"))
    End Sub

    <Fact>
    Public Sub IntervencionesSinHorasHoyAvisa()
        web.Abrir("Intervenciones.aspx")
        web.Evento("LinkButton1")
        ' The reset leaves no appointments for today.
        Assert.Equal("No Existen Horas Pendientes para el Día de Hoy", web.Texto("LblMsg"))
    End Sub

    <Fact>
    Public Sub ObservacionSeGuardaSinLeerYSeLista()
        InsertarPaciente()
        ' Two professionals, each listed as nombre, two spaces, apellido; patients are listed the
        ' same way.
        Navegador.Ejecutar("INSERT INTO profesionales (rut, nombre, apellido) VALUES ('1-9', 'Rosa', 'Muñoz'), ('2-7', 'Tomás', 'Reyes')")
        web.ElegirYEnviar("ComboObs", "Observaciones Pacientes")
        Assert.Equal({"Elena  Vidal"}, web.Items("ComboPaciente"))
        Assert.Null(web.Texto("TxtObs"))
        ' TxtObs appears only after LinkButton2 is clicked.
        web.Evento("LinkButton2")
        ' The AutoPostBack list copies the chosen name into TxtProfesional.
        web.ElegirYEnviar("ComboProfesional", "Tomás  Reyes")
        Assert.Equal("Tomás  Reyes", web.Texto("TxtProfesional"))
        web.Imagen("ImgBtnGuardar")
        Assert.Equal("Complete los Datos Requeridos", web.Texto("LblMsg"))
        ' The date text depends on the server's culture, so only the day is checked. The stored
        ' value is compared with what the page shows.
        web.Dia("Calendar1", New Date(2026, 12, 14))
        Dim fecha = web.Texto("TxtFecha")
        Assert.Contains("14", fecha)
        web.Escribir("TxtObs", "Llamar a la familia")
        web.Imagen("ImgBtnGuardar")
        Assert.Equal("Datos Almacenados Satisfactoriamente", web.Texto("LblMsg"))
        Dim fila = Navegador.Fila("SELECT estado, profesional, fecha, paciente, obs FROM observaciones")
        ' New observations are stored as "Sin Leer", the value ObservacionesSinLeer filters on.
        Assert.Equal({"Sin Leer", "Tomás  Reyes", fecha, "Elena  Vidal", "Llamar a la familia"}, fila)
        web.Imagen("BtnCerrar")
        Assert.Null(web.Texto("TxtObs"))

        ' The master's other list leads to the unread list, which must now include this
        ' observation.
        web.ElegirYEnviar("ComboObs", "Observaciones Sin Leer")
        Assert.Contains("Llamar a la familia", web.Html)
    End Sub

    <Fact>
    Public Sub ObservacionesSinLeerSoloLasSinLeer()
        web.Abrir("ObservacionesSinLeer.aspx")
        Assert.Equal("No Existen Observaciones Sin Leer", web.Texto("LblMsg"))
        ' One read row and one unread row; the page must list only the second.
        Navegador.Ejecutar("INSERT INTO observaciones VALUES ('Leída', 'Rosa  Muñoz', '1/12/2026', 'Elena  Vidal', 'ya vista'), ('Sin Leer', 'Rosa  Muñoz', '2/12/2026', 'Elena  Vidal', 'nueva')")
        web.Abrir("ObservacionesSinLeer.aspx")
        Assert.Contains("nueva", web.Html)
        Assert.DoesNotContain("ya vista", web.Html)
    End Sub
End Class
