Imports System.Data
Imports Xunit

''' <summary>Professionals, hours of a day, bookings, their reports and rented hours.</summary>
Public Class ProfesionalesTests
    ''' <summary>
    ''' xUnit builds a new instance of the class for each Fact, so every test gets its own
    ''' Navegador, and the constructor below runs again before each test.
    ''' </summary>
    Private ReadOnly web As New Navegador()

    ''' <summary>
    ''' Reiniciar is shared and runs before the log-in, so each test starts logged in as admin after
    ''' a fresh reset. The row-count assertions, such as the 2 at the end of the rejection test,
    ''' depend on the state the reset leaves.
    ''' </summary>
    Public Sub New()
        Navegador.Reiniciar()
        web.Ingresar("admin", "clave")
    End Sub

    ''' <summary>
    ''' Seeds two professionals straight into the table without going through the page. The pages
    ''' show each one as name, two spaces, surname, so later steps select "Tomás  Reyes" with a
    ''' double space.
    ''' </summary>
    Private Shared Sub InsertarProfesionales()
        Navegador.Ejecutar("INSERT INTO profesionales (rut, nombre, apellido, ciudad, comuna) VALUES ('1-9', 'Rosa', 'Muñoz', 'Santiago', 'Providencia'), ('2-7', 'Tomás', 'Reyes', 'Concepción', 'Talcahuano')")
    End Sub

    ''' <summary>
    ''' Opens the form directly and fills each text box with "x" plus its control id. A stored value
    ''' then shows which field it came from: nombre becomes "xTxtNom". The method leaves the form
    ''' unsaved, so a caller can blank a field before pressing ImgBtnGuardar.
    ''' </summary>
    Private Sub LlenarProfesional(rut As String)
        web.Abrir("NuevoProfesional.aspx")
        web.Escribir("TxtRut", rut)
        For Each campo In {"TxtNom", "TxtApellido", "TxtDirec", "TxtEmail", "TxtConsulta", "TxtObs"}
            web.Escribir(campo, "x" & campo)
        Next
        web.Elegir("ComboCiudad", "Santiago")
        web.Elegir("ComboComuna", "Providencia")
    End Sub

    <Fact>
    Public Sub NuevoProfesionalSeGuardaYSeMuestra()
        ' Reaching the page through the menu combo also checks that the menu entry leads to the
        ' new-professional form.
        web.ElegirYEnviar("ComboProfesionales", "Nuevo Profesional")
        Assert.Equal({"Concepción", "Santiago", "Valparaíso"}, web.Items("ComboCiudad"))
        LlenarProfesional("12345678-5")
        web.Imagen("ImgBtnGuardar")
        Assert.Equal("Datos Almacenados Satisfactoriamente", web.Texto("LblMsg"))
        ' [\s\S]* spans line breaks, which . would not. The grid whose id ends in
        ' _GrillaProfesional must come before the saved rut, and the rut before the consulta
        ' value.
        Assert.Matches("id=""\w+_GrillaProfesional""[\s\S]*12345678-5[\s\S]*xTxtConsulta", web.Html)
        ' Fila returns one row's columns in SELECT order. Each expected value traces back to what
        ' LlenarProfesional typed or chose.
        Assert.Equal({"xTxtNom", "Santiago", "Providencia", "xTxtEmail"}, Navegador.Fila("SELECT nombre, ciudad, comuna, email FROM profesionales"))
    End Sub

    <Fact>
    Public Sub NuevoProfesionalRechazaRutMaloRepetidoYCampoVacio()
        ' Only the final digit differs from the RUT accepted in the previous test. The rejection
        ' therefore comes from the check-digit validation, and it arrives as a script alert rather
        ' than in LblMsg.
        LlenarProfesional("12345678-9")
        web.Imagen("ImgBtnGuardar")
        Assert.Contains("alert(""INGRESE NUEVAMENTE SU RUT"")", web.Html)
        ' Seeding happens after the first attempt, so "1-9" now already exists and the next save
        ' must hit the duplicate rule.
        InsertarProfesionales()
        LlenarProfesional("1-9")
        web.Imagen("ImgBtnGuardar")
        Assert.Equal("Este RUT ya está ingresado", web.Texto("LblMsg"))
        ' The RUT is valid and new, and only TxtObs is blanked, so the empty-field rule is the
        ' only one left to reject the save.
        LlenarProfesional("12345678-5")
        web.Escribir("TxtObs", "")
        web.Imagen("ImgBtnGuardar")
        Assert.Equal("Complete los datos que faltan", web.Texto("LblMsg"))
        ' Two rows are exactly the seeded ones, proving that none of the three rejected attempts
        ' stored anything.
        Assert.Equal(2, Navegador.Consultar("SELECT * FROM profesionales").Rows.Count)
    End Sub

    <Fact>
    Public Sub VerProfesionalBuscaEditaYElimina()
        InsertarProfesionales()
        web.ElegirYEnviar("ComboProfesionales", "Ver Profesional")
        web.Elegir("ComboCriterio", "apellido")
        ' The partial surname "Rey" matches only Reyes, so row 0 of the result grid is the
        ' professional with rut 2-7.
        web.Escribir("TxtBuscar", "Rey")
        web.Imagen("ImageButton4")
        web.Seleccionar("DataProfesional", 0)
        Assert.Equal("2-7", web.Texto("TxtRut"))
        Assert.Equal("Tomás", web.Texto("TxtNom"))
        ' Button1 switches the form to edit mode while the rut stays read-only. The rut is the key
        ' that the update's check at the next assertions filters on.
        web.Boton("Button1")
        Assert.True(web.SoloLectura("TxtRut"))
        web.Escribir("TxtComuna", "Viña del Mar")
        web.Imagen("ImageButton6")
        Assert.Equal("Datos Modificados Satisfactoriamente", web.Texto("LblMsg"))
        Assert.Equal({"Viña del Mar"}, Navegador.Fila("SELECT comuna FROM profesionales WHERE rut = '2-7'"))
        ' The grid HTML-encodes the accented text, so it is decoded before searching for the new
        ' comuna.
        Assert.Contains("Viña del Mar", Net.WebUtility.HtmlDecode(web.Html))
        ' The search and selection are repeated so that ImageButton5 (delete) has a loaded record
        ' to remove.
        web.Imagen("ImageButton4")
        web.Seleccionar("DataProfesional", 0)
        web.Imagen("ImageButton5")
        Assert.Contains("alert(""REGISTRO ELIMINADO EXITOSAMENTE"")", web.Html)
        ' One row remains: Rosa's, since only Reyes was deleted.
        Assert.Equal(1, Navegador.Consultar("SELECT * FROM profesionales").Rows.Count)
    End Sub

    <Fact>
    Public Sub VerProfesionalAvisaBusquedaVaciaSinResultadoYDetalleVacio()
        ' Exercises the empty paths in order: search with no text, search with no match, then
        ' delete with nothing loaded.
        web.Abrir("VerProfesional.aspx")
        web.Imagen("ImageButton4")
        Assert.Equal("Complete el Criterio de Búsqueda", web.Texto("LblMsg"))
        web.Escribir("TxtBuscar", "zz")
        web.Imagen("ImageButton4")
        Assert.Equal("No existe Profesional con ese Criterio", web.Texto("LblMsg"))
        web.Imagen("ImageButton5")
        Assert.Equal("Complete la Información que Falta", web.Texto("LblMsg"))
    End Sub

    <Fact>
    Public Sub HorarioDelDiaSeCreaUnaVez()
        InsertarProfesionales()
        web.ElegirYEnviar("ComboProfesionales", "Administración Horarios")
        ' The combo lists both seeded professionals as name, double space, surname. That same text
        ' is stored in the schedule row below.
        Assert.Equal({"Rosa  Muñoz", "Tomás  Reyes"}, web.Items("ComboProfesional"))
        ' Saving with no professional and no date is refused before anything is written.
        web.Imagen("ImgBtnGuardar")
        Assert.Equal("Complete los Campos Requeridos", web.Texto("LblMsg"))
        web.Elegir("ComboProfesional", "Tomás  Reyes")
        ' The page writes the clicked day into TxtDia in its own format. Reading it back keeps the
        ' assertion independent of that format.
        web.Dia("Calendar1", New Date(2026, 12, 16))
        Dim dia = web.Texto("TxtDia")
        web.Imagen("ImgBtnGuardar")
        Assert.Equal("Horario Creado Satisfactoriamente", web.Texto("LblMsg"))
        ' The schedule row holds the day, the professional, then one time per slot. The first
        ' slots are 08:30, 09:00 and 09:30, and the last column is 20:30.
        Dim horario = Navegador.Fila("SELECT * FROM horario_disponible")
        Assert.Equal({dia, "Tomás  Reyes", "08:30", "09:00", "09:30"}, horario.Take(5))
        Assert.Equal("20:30", horario.Last())
        ' A second save for the same professional and day is refused, and the count of 1 shows no
        ' duplicate row was added.
        web.Imagen("ImgBtnGuardar")
        Assert.Equal("Esta fecha ya ha sido Creada", web.Texto("LblMsg"))
        Assert.Equal(1, Navegador.Consultar("SELECT * FROM horario_disponible").Rows.Count)
    End Sub

    <Fact>
    Public Sub ReservarHoraMarcaElBloqueReservado()
        InsertarProfesionales()
        ' Seeds the patient whose rut is looked up later with BtnPaciente.
        Navegador.Ejecutar("INSERT INTO pacientes (rut, nombre, apellido, movil, prevision) VALUES ('9876543-3', 'Elena', 'Vidal', '911', 'Fonasa')")
        web.Abrir("AdministracionHoras.aspx")
        web.Elegir("ComboProfesional", "Tomás  Reyes")
        ' Schedules are created for two consecutive days so the test can show that booking on the
        ' 16th leaves the 17th untouched.
        web.Dia("Calendar1", New Date(2026, 12, 16))
        web.Imagen("ImgBtnGuardar")
        web.Dia("Calendar1", New Date(2026, 12, 17))
        web.Imagen("ImgBtnGuardar")

        web.ElegirYEnviar("ComboHoras", "Reservar Horas")
        web.Elegir("ComboProfesional", "Tomás  Reyes")
        web.Dia("Calendar1", New Date(2026, 12, 16))
        ' After a search, each free slot button shows its own time, from Btn830 through Btn2030.
        web.Imagen("ImgBtnBuscar")
        Assert.Equal("08:30", web.Texto("Btn830"))
        Assert.Equal("20:30", web.Texto("Btn2030"))
        ' BtnNuevo proposes the next booking id: 1 while agendamiento is empty here, and 2 once
        ' one booking exists.
        web.Boton("BtnNuevo")
        Assert.Equal("1", web.Texto("TxtId"))
        web.Escribir("TxtPaciente", "9876543-3")
        ' Looks the patient up by rut and fills the name fields from the pacientes row.
        web.Imagen("BtnPaciente")
        Assert.Equal("Vidal", web.Texto("TxtApellido"))
        ' Clicking a slot button copies its time into TxtHora.
        web.Boton("Btn930")
        Assert.Equal("09:30", web.Texto("TxtHora"))
        web.Escribir("TxtValor", "20000")
        web.Imagen("ImgBtnGuardar")
        Assert.Equal("Datos Guardados Satisfactoriamente", web.Texto("LblMsg"))
        Assert.Equal({"1", "Tomás  Reyes", "9876543-3", "Elena", "09:30"}, Navegador.Fila("SELECT id_agendamiento, profesional, rut_paciente, nom_paciente, hora FROM agendamiento"))
        ' Only the booked slot's column changes to "Reservada". The neighbouring nueve column
        ' keeps "09:00".
        Assert.Equal({"Reservada", "09:00"}, Navegador.Fila("SELECT nueve_treinta, nueve FROM horario_disponible"))
        web.Dia("Calendar1", New Date(2026, 12, 17))
        web.Imagen("ImgBtnBuscar")
        Assert.Equal("09:30", web.Texto("Btn930"))
        ' On the 17th the same slot still shows its time and stays clickable.
        Assert.False(web.Deshabilitado("Btn930"))
        web.Dia("Calendar1", New Date(2026, 12, 16))
        web.Imagen("ImgBtnBuscar")
        Assert.Equal("Reservada", web.Texto("Btn930"))
        web.Boton("BtnNuevo")
        Assert.Equal("2", web.Texto("TxtId"))
    End Sub

    <Fact>
    Public Sub ReservarAvisaIdUsadoCamposYFechaNoCreada()
        ' With nothing chosen, this page reports missing fields through a script alert rather than
        ' LblMsg.
        web.Abrir("ReservarAnularHoras.aspx")
        web.Imagen("ImgBtnBuscar")
        Assert.Contains("alert(""Complete los Campos Requeridos"")", web.Html)
        InsertarProfesionales()
        ' A bare booking with id 1 gives the duplicate-id check at the end something to collide
        ' with.
        Navegador.Ejecutar("INSERT INTO agendamiento (id_agendamiento) VALUES (1)")
        web.Abrir("ReservarAnularHoras.aspx")
        ' "1-1" is not among the patients, since each test starts from the reset and this one
        ' seeds none.
        web.Escribir("TxtPaciente", "1-1")
        web.Imagen("BtnPaciente")
        Assert.Equal("No Existe Paciente con ese Rut", web.Texto("LblMsg"))
        ' No schedule row exists for this day, so searching reports that the date has not been
        ' created.
        web.Dia("Calendar1", New Date(2026, 12, 17))
        web.Imagen("ImgBtnBuscar")
        Assert.Equal("Esta fecha aún no ha Sido Creada", web.Texto("LblMsg"))
        web.Imagen("ImgBtnGuardar")
        Assert.Equal("Complete la Información Requerida", web.Texto("LblMsg"))
        ' Every required field gets a placeholder and TxtId reuses the existing 1. That leaves
        ' only the duplicate-id rule, whose message is matched by prefix.
        web.Escribir("TxtPaciente", "1")
        For Each campo In {"TxtNombre", "TxtApellido", "TxtPrevision", "TxtHora", "TxtValor"}
            web.Escribir(campo, "x")
        Next
        web.Escribir("TxtId", "1")
        web.Imagen("ImgBtnGuardar")
        Assert.StartsWith("El Id de este agendamiento ya a sido ingresado", web.Texto("LblMsg"))
    End Sub

    <Fact>
    Public Sub ReporteAgendamientoFiltraPorColumnaTextoYFechas()
        web.ElegirYEnviar("ComboHoras", "Ver Citas")
        ' On this page ComboProfesional lists column names to search by, not professionals.
        Assert.Contains("nom_paciente", web.Items("ComboProfesional"))
        ' Clicking the 12th shows the date format the page uses. The range is then set from the
        ' 10th to the 20th.
        web.Dia("DateDesde", New Date(2026, 12, 12))
        Dim dentro = web.Texto("TxtDesde")
        web.Dia("DateDesde", New Date(2026, 12, 10))
        web.Dia("Datehasta", New Date(2026, 12, 20))
        ' The extra arguments fill @p0 and @p1 in order. Elena and Pablo fall inside the range.
        ' Ernesto gets the same text with 2025, which is outside it. Eduardo's 1/5/2026 is January
        ' or May in either order, also outside.
        Navegador.Ejecutar("INSERT INTO agendamiento (id_agendamiento, profesional, nom_paciente, dia, hora) VALUES (1, 'Rosa  Muñoz', 'Elena', @p0, '09:00'), (2, 'Rosa  Muñoz', 'Eduardo', '1/5/2026', '10:00'), (3, 'Rosa  Muñoz', 'Pablo', @p0, '11:00'), (4, 'Rosa  Muñoz', 'Ernesto', @p1, '12:00')", dentro, dentro.Replace("2026", "2025"))
        web.Elegir("ComboProfesional", "nom_paciente")
        web.Escribir("TxtBuscar", "E")
        web.Imagen("ImgBtnBuscar")
        ' Searching nom_paciente for "E" with the date range returns only Elena. Eduardo and
        ' Ernesto match the text but fail the dates, and Pablo passes the dates but has no "E".
        Assert.Contains("Elena", web.Html)
        Assert.DoesNotContain("Eduardo", web.Html)
        Assert.DoesNotContain("Pablo", web.Html)
        Assert.DoesNotContain("Ernesto", web.Html)
        ' No name matches "Z", so the page reports that no report exists for the criterion.
        web.Escribir("TxtBuscar", "Z")
        web.Imagen("ImgBtnBuscar")
        Assert.Equal("No Existe Reporte con ese Criterio", web.Texto("LblMsg"))
        ' An empty search box gives the criterion-required message instead of a search.
        web.Escribir("TxtBuscar", "")
        web.Imagen("ImgBtnBuscar")
        Assert.Equal("Seleccione Criterio de Búsqueda y Escriba En el Recuadro", web.Texto("LblMsg"))
    End Sub

    <Fact>
    Public Sub ImpresionAgendamientoAbre()
        ' Only checks that the print page opens and renders TxtProfesional; its content is not
        ' asserted.
        web.Abrir("ImpresionAgendamiento.aspx")
        Assert.NotNull(web.Texto("TxtProfesional"))
    End Sub

    <Fact>
    Public Sub ArriendoSeGuardaSeleccionaYModifica()
        InsertarProfesionales()
        web.ElegirYEnviar("ComboAdministracion", "Administración")
        web.Elegir("ComboProfesionales", "Rosa  Muñoz")
        ' Choosing only a professional is not enough to save a rental.
        web.Boton("BtnGuardar")
        Assert.Equal("Debe Completar Todos los Datos", web.Texto("LblMsg"))
        ' The columns are professional, day, month, hours and modality, as the Fila checks below
        ' confirm. The Lunes row exists so the later edit can be shown to touch only the selected
        ' row.
        Navegador.Ejecutar("INSERT INTO arriendo VALUES ('Rosa  Muñoz', 'Lunes', 'Enero', 2, 'Por Hora')")
        web.Elegir("ComboDia", "Martes")
        web.Elegir("ComboMes", "Marzo")
        web.Escribir("TxtCant", "6")
        web.Elegir("ComboModalidad", "Mensual")
        web.Boton("BtnGuardar")
        Assert.Equal("Datos Almacenados Exitosamente", web.Texto("LblMsg"))
        Assert.Matches("id=""\w+_GridHoras""[\s\S]*Martes[\s\S]*Marzo", web.Html)
        ' The combo is switched to Tomás first, so the assertion below proves that selecting grid
        ' row 1, the Martes row, reloads the combo from that row.
        web.Elegir("ComboProfesionales", "Tomás  Reyes")
        web.Seleccionar("GridHoras", 1)
        Assert.Equal("Rosa  Muñoz", web.Texto("ComboProfesionales"))
        Assert.Equal("Martes", web.Texto("ComboDia"))
        Assert.Equal("6", web.Texto("TxtCant"))
        ' BtnEditar must come before BtnModificar, because it enables the fields for editing.
        web.Boton("BtnEditar")
        web.Escribir("TxtCant", "8")
        web.Boton("BtnModificar")
        Assert.Equal("Datos Modificados Satisfactoriamente", web.Texto("LblMsg"))
        ' Only the Martes row took the new hours. The Lunes row still has 2.
        Assert.Equal({"Rosa  Muñoz", "Martes", "Marzo", "8", "Mensual"}, Navegador.Fila("SELECT * FROM arriendo WHERE dia = 'Martes'"))
        Assert.Equal({"Rosa  Muñoz", "Lunes", "Enero", "2", "Por Hora"}, Navegador.Fila("SELECT * FROM arriendo WHERE dia = 'Lunes'"))
    End Sub

    <Fact>
    Public Sub ReporteArriendoSumaLasHorasDelMes()
        InsertarProfesionales()
        ' March holds 4 + 3 = 7 hours whatever the modality. April's 9 hours belong to another
        ' month and are left out.
        Navegador.Ejecutar("INSERT INTO arriendo VALUES ('Rosa  Muñoz', 'Lunes', 'Marzo', 4, 'Mensual'), ('Rosa  Muñoz', 'Jueves', 'Marzo', 3, 'Por Hora'), ('Rosa  Muñoz', 'Lunes', 'Abril', 9, 'Mensual')")
        web.ElegirYEnviar("ComboAdministracion", "Reportes")
        web.Elegir("ComboProfesionales", "Rosa  Muñoz")
        web.ElegirYEnviar("ComboMes", "Marzo")
        ' The total row has three blank cells, then "total", then the March sum of 7.
        Assert.Matches("<tr[^>]*>\s*<td>&nbsp;</td><td>&nbsp;</td><td>&nbsp;</td><td>total</td><td>7</td>", web.Html)
        web.ElegirYEnviar("ComboMes", "Mayo")
        ' May has no rental rows, so the page reports that no report exists.
        Assert.Equal("No existe reporte con ese criterio", web.Texto("LblMsg"))
    End Sub
End Class
