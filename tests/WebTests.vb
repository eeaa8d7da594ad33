Imports System.IO
Imports System.Text
Imports Xunit

''' <summary>Web comments, the activities calendar with its uploads, and pending activities.</summary>
Public Class WebTests
    Private ReadOnly web As New Navegador()

    Public Sub New()
        Navegador.Reiniciar()
        web.Ingresar("admin", "clave")
    End Sub

    <Fact>
    Public Sub ComentariosSeListanYSeMuestraUno()
        web.ElegirYEnviar("ComboWeb", "Ver Comentarios")
        ' With the comments table empty, Mostrar answers with a script alert.
        web.Boton("BtnMostrar")
        Assert.Contains("alert(""No existen Comentarios para mostrar"")", web.Html)
        ' The doubled quote escapes the apostrophe in SQL. The <3 and <b> in the comments check
        ' that the text comes back literally, not as markup.
        Navegador.Ejecutar("INSERT INTO comentarios_web VALUES ('12/2/2026', 'luis@example.com', 'Luis Núñez', 'Muy buena atención <3'), ('12/1/2026', 'ana@example.com', 'Ana', 'Hola'), ('12/3/2026', 'maría.o''higgins@example.cl', 'María', 'Excelente <b>atención</b>')")
        web.Boton("BtnMostrar")
        ' The grid is ordered by date, so row 1 is the 12/2 comment even though Ana's was inserted
        ' second.
        web.Seleccionar("GridComentarios", 1)
        Assert.Equal("luis@example.com", web.Texto("LblEmail"))
        Assert.Equal("Luis Núñez", web.Texto("LblNombre"))
        Assert.Equal("12/2/2026", web.Texto("LblFecha"))
        Assert.Equal("Muy buena atención <3", web.Texto("TxtComentarios"))
        web.Seleccionar("GridComentarios", 2)
        Assert.Equal("María", web.Texto("LblNombre"))
        Assert.Equal("Excelente <b>atención</b>", web.Texto("TxtComentarios"))
        ' Pressing Mostrar again after a selection must simply not fail; nothing is asserted.
        web.Boton("BtnMostrar")
    End Sub

    <Fact>
    Public Sub ActividadSeGuardaYSeVeEnPendientes()
        web.ElegirYEnviar("ComboWeb", "Calendario Actividades")
        web.Elegir("TxtMes", "Marzo")
        web.Elegir("TxtAño", "2027")
        web.Escribir("TxtDetalle", "Charla de nutrición")
        web.Escribir("TxtTitulo1", "Afiche")
        ' Attaches a file named afiche.pdf with the given bytes to the first upload control.
        web.Adjuntar("FileUpload1", "afiche.pdf", Encoding.ASCII.GetBytes("%PDF-1.4"))
        web.Imagen("ImgBtnGuardar")
        Assert.Equal("Registro de Actividad guardada exitosamente", web.Texto("LblMsg"))
        Dim fila = Navegador.Fila("SELECT mes, año, detalle, titulo_archivo1, archivo1, archivo2 FROM calendario_actividades")
        ' archivo1 keeps the uploaded file's name, and archivo2 stays empty because no second file
        ' was sent.
        Assert.Equal({"Marzo", "2027", "Charla de nutrición", "Afiche", "afiche.pdf", ""}, fila)
        web.Elegir("ComboMes", "Marzo")
        web.Elegir("ComboAño", "2027")
        ' Searching by month and year moves to the pending-activities page.
        web.Imagen("ImgBtnBuscar")
        Assert.EndsWith("/ActividadesPendientes.aspx", web.Direccion.AbsolutePath)
        Assert.Contains("Charla de nutrición", Net.WebUtility.HtmlDecode(web.Html))
    End Sub

    <Fact>
    Public Sub ActividadesPendientesSoloDelMesYAño()
        ' One row matches the year but not the month, the other the month but not the year, so
        ' neither belongs to March 2027.
        Navegador.Ejecutar("INSERT INTO calendario_actividades (mes, año, detalle) VALUES ('Marzo', '2026', 'del año pasado'), ('Abril', '2027', 'de otro mes')")
        web.Abrir("CalendarioActividades.aspx")
        web.Elegir("ComboMes", "Marzo")
        web.Elegir("ComboAño", "2027")
        web.Imagen("ImgBtnBuscar")
        Assert.Equal("No Existen Actividades para ese Mes", web.Texto("LblMsg"))
        Assert.DoesNotContain("del año pasado", web.Html)
    End Sub

    <Fact>
    Public Sub CalendarioPideCamposYSoloSubeExtensionesPermitidas()
        web.Abrir("CalendarioActividades.aspx")
        web.Imagen("ImgBtnBuscar")
        Assert.Equal("Debe Completar el criterio de búsqueda", web.Texto("LblMsg"))
        web.Elegir("TxtMes", "Marzo")
        web.Imagen("ImgBtnGuardar")
        Assert.Equal("Debe ingresar al menos la fecha y el nombre de la actividad", web.Texto("LblMsg"))
        Assert.Equal(0, Navegador.Consultar("SELECT * FROM calendario_actividades").Rows.Count)

        ' The site's upload folder: four levels up from the test output, then src/Archivos.
        Dim carpeta = Path.Combine(AppContext.BaseDirectory, "..", "..", "..", "..", "src", "Archivos")
        ' A GUID in "N" format gives a name no existing upload can share, so the file can be
        ' checked and deleted.
        Dim nombre = "prueba" & Guid.NewGuid().ToString("N")
        ' An .exe sent through the second control is refused, and nothing is written to the
        ' folder.
        web.Adjuntar("FileUpload2", nombre & ".exe", {1, 2, 3})
        web.Boton("BtnSubir2")
        Assert.Equal("Seleecione el Archivo a subir", web.Texto("LblMsg"))
        Assert.False(File.Exists(Path.Combine(carpeta, nombre & ".exe")))
        ' A .png through the first control is saved byte for byte, then deleted so the folder is
        ' left as before.
        web.Adjuntar("FileUpload1", nombre & ".png", {1, 2, 3})
        web.Boton("BtnSubir")
        Assert.Equal("Archivo Cargado Correctamente", web.Texto("LblMsg"))
        Dim subido = Path.Combine(carpeta, nombre & ".png")
        Assert.Equal({CByte(1), CByte(2), CByte(3)}, File.ReadAllBytes(subido))
        File.Delete(subido)
        ' No file is attached at save time, yet archivo1 gets the name uploaded earlier, so the
        ' page carries that name over to the save.
        web.Elegir("TxtAño", "2027")
        web.Escribir("TxtDetalle", "Taller")
        web.Imagen("ImgBtnGuardar")
        Assert.Equal({nombre & ".png", ""}, Navegador.Fila("SELECT archivo1, archivo2 FROM calendario_actividades"))
    End Sub
End Class
