Imports System.Data
Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports MySql.Data.MySqlClient
Imports Xunit

' The tests empty and reload one database, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the running site over HTTP as a browser does: it keeps the last page, posts its form
''' back with the hidden fields and the controls' values, and follows redirects.
''' </summary>
Public Class Navegador
    ''' <summary>
    ''' Base address that every page name is appended to, as in Abrir("PaginaPrincipal.aspx").
    ''' </summary>
    Public Const Sitio As String = "http://127.0.0.1:8080/"
    Public Const Conexion As String = "database=alrovik_sistema2;data source=127.0.0.1;User Id=alrovik;password=alrovik;SslMode=None;AllowUserVariables=true"

    ''' <summary>
    ''' One client per Navegador. Its default handler keeps cookies and follows redirects, so a
    ''' login lasts across calls and a second Navegador is a separate session.
    ''' </summary>
    Private ReadOnly cliente As New HttpClient()
    ''' <summary>
    ''' The form as it will be posted, mapping field name to value. Leer rebuilds it from each page,
    ''' and Escribir and Elegir change it.
    ''' </summary>
    Private ReadOnly valores As New Dictionary(Of String, String)
    ''' <summary>
    ''' Files for the next post. Leer empties it, so an attachment applies to one post only; while
    ''' it holds anything, Enviar sends multipart.
    ''' </summary>
    Private ReadOnly archivos As New Dictionary(Of String, (Nombre As String, Contenido As Byte()))
    Public Html As String
    Private codificacion As Text.Encoding = Text.Encoding.UTF8
    ''' <summary>
    ''' Final address of the last response after redirects; the form's action is resolved against
    ''' it.
    ''' </summary>
    Public Direccion As Uri

    ''' <summary>Empties the database and loads the schema and the test data again.</summary>
    Public Shared Sub Reiniciar()
        Dim tablas As New List(Of String)
        ' Table names are read first, then each is dropped with its name in backticks.
        For Each fila As DataRow In Consultar("SELECT table_name FROM information_schema.tables WHERE table_schema = DATABASE()").Rows
            tablas.Add(CStr(fila(0)))
        Next
        For Each tabla In tablas
            Ejecutar("DROP TABLE `" & tabla & "`")
        Next
        Dim carpeta = AppContext.BaseDirectory
        ' The schema script must run before data.sql, whose rows go into the tables it creates.
        ' Both files are read from the test output folder.
        Ejecutar(File.ReadAllText(Path.Combine(carpeta, "alrovik.sql")))
        Ejecutar(File.ReadAllText(Path.Combine(carpeta, "data.sql")))
    End Sub

    ''' <summary>
    ''' Runs a statement and discards what it returns; a statement without rows just yields an empty
    ''' table.
    ''' </summary>
    Public Shared Sub Ejecutar(sql As String, ParamArray valores() As Object)
        Consultar(sql, valores)
    End Sub

    Public Shared Function Consultar(sql As String, ParamArray valores() As Object) As DataTable
        Using cn As New MySqlConnection(Conexion), cmd As New MySqlCommand(sql, cn)
            For n = 0 To valores.Length - 1
                cmd.Parameters.AddWithValue("@p" & n, valores(n))
            Next
            Dim tabla As New DataTable
            cn.Open()
            Using lector = cmd.ExecuteReader()
                tabla.Load(lector)
            End Using
            Return tabla
        End Using
    End Function

    ''' <summary>The first row of a query, each value as text.</summary>
    Public Shared Function Fila(sql As String, ParamArray valores() As Object) As String()
        ' Needs at least one row. Every value is turned to text by CStr, so dates come back in the
        ' current culture's format.
        Return Consultar(sql, valores).Rows(0).ItemArray.Select(Function(v) CStr(v)).ToArray()
    End Function

    Public Function Abrir(pagina As String) As String
        Return Leer(cliente.GetAsync(Sitio & pagina).Result)
    End Function

    ''' <summary>Opens the home page and logs in; the master then knows the user.</summary>
    Public Sub Ingresar(usuario As String, clave As String)
        ' Starts from a freshly loaded login page, so its hidden fields are current when
        ' BtnIngresar posts them.
        Abrir("PaginaPrincipal.aspx")
        Escribir("TxtUsuario", usuario)
        Escribir("TxtClave", clave)
        Boton("BtnIngresar")
    End Sub

    Private Function Leer(respuesta As HttpResponseMessage) As String
        ' The page says its encoding in its meta tag; the browser posts the form back in the same one.
        Dim bytes = respuesta.Content.ReadAsByteArrayAsync().Result
        ' The bytes are read as ASCII only to find the charset name in the meta tag.
        Dim meta = Regex.Match(Text.Encoding.ASCII.GetString(bytes), "<meta charset=""([^""]+)""")
        codificacion = If(meta.Success, Text.Encoding.GetEncoding(meta.Groups(1).Value), Text.Encoding.UTF8)
        Html = codificacion.GetString(bytes)
        Direccion = respuesta.RequestMessage.RequestUri
        ' Any non-success status fails the test, with the status, address and page in the message.
        Assert.True(respuesta.IsSuccessStatusCode, CInt(respuesta.StatusCode) & " " & Direccion.ToString() & vbLf & Html)
        ' The form is rebuilt from this page alone, dropping values typed on the page before.
        valores.Clear()
        archivos.Clear()
        For Each m As Match In Regex.Matches(Html, "<input\b[^>]*>", RegexOptions.IgnoreCase)
            Dim a = Atributos(m.Value)
            Dim tipo = If(a.ContainsKey("type"), a("type").ToLower(), "text")
            ' This follows how a browser posts a form. Unnamed and disabled inputs are left out,
            ' buttons are added only by the click methods, files go through archivos, and
            ' unchecked boxes send nothing. An input without a value attribute sends "".
            If Not a.ContainsKey("name") OrElse a.ContainsKey("disabled") Then Continue For
            If {"submit", "image", "button", "file", "reset"}.Contains(tipo) Then Continue For
            If (tipo = "checkbox" OrElse tipo = "radio") AndAlso Not a.ContainsKey("checked") Then Continue For
            valores(a("name")) = If(a.ContainsKey("value"), a("value"), "")
        Next
        ' A list posts its selected option, or its first one when none is marked, and nothing when
        ' it has no options. For example, options A, B (selected), C post B, while A, B, C with
        ' none marked post A.
        For Each m As Match In Regex.Matches(Html, "<select\b([^>]*)>(.*?)</select>", RegexOptions.Singleline Or RegexOptions.IgnoreCase)
            Dim a = Atributos(m.Groups(1).Value)
            If a.ContainsKey("disabled") Then Continue For
            Dim elegido As String = Nothing
            For Each o In Opciones(m.Groups(2).Value)
                If elegido Is Nothing OrElse o.Elegida Then elegido = o.Valor
                If o.Elegida Then Exit For
            Next
            If elegido IsNot Nothing Then valores(a("name")) = elegido
        Next
        For Each m As Match In Regex.Matches(Html, "<textarea\b([^>]*)>(.*?)</textarea>", RegexOptions.Singleline Or RegexOptions.IgnoreCase)
            Dim a = Atributos(m.Groups(1).Value)
            ' A line break right after the opening textarea tag is not part of the value, so
            ' leading CR and LF are trimmed before decoding.
            If Not a.ContainsKey("disabled") Then valores(a("name")) = WebUtility.HtmlDecode(m.Groups(2).Value.TrimStart(ChrW(13), ChrW(10)))
        Next
        Return Html
    End Function

    ''' <summary>
    ''' Maps each lowercased attribute name to its HTML-decoded value. A bare attribute such as
    ''' disabled or checked maps to "", so callers test ContainsKey. Only double-quoted values are
    ''' read.
    ''' </summary>
    Private Shared Function Atributos(etiqueta As String) As Dictionary(Of String, String)
        Dim a As New Dictionary(Of String, String)
        For Each m As Match In Regex.Matches(etiqueta, "([\w-]+)(?:=""([^""]*)"")?")
            a(m.Groups(1).Value.ToLower()) = WebUtility.HtmlDecode(m.Groups(2).Value)
        Next
        Return a
    End Function

    Private Shared Iterator Function Opciones(html As String) As IEnumerable(Of (Valor As String, Texto As String, Elegida As Boolean))
        For Each m As Match In Regex.Matches(html, "<option\b([^>]*)>(.*?)</option>", RegexOptions.Singleline)
            Dim a = Atributos(m.Groups(1).Value)
            Dim texto = WebUtility.HtmlDecode(m.Groups(2).Value)
            ' An option without a value attribute posts its text, as in HTML.
            Yield (If(a.ContainsKey("value"), a("value"), texto), texto, a.ContainsKey("selected"))
        Next
    End Function

    ''' <summary>The last match in the page: the content page's controls come after the master's.</summary>
    Private Function Ultimo(patron As String, Optional opciones As RegexOptions = RegexOptions.None) As Match
        Dim todos = Regex.Matches(Html, patron, opciones)
        Return If(todos.Count > 0, todos(todos.Count - 1), Match.Empty)
    End Function

    ''' <summary>The full name of the control whose ID is id (its UniqueID).</summary>
    Public Function Nombre(id As String) As String
        ' The id must be a whole last segment of the name: TxtRut matches "ctl00$Contenido$TxtRut"
        ' but not "ctl00$OtroTxtRut".
        Dim m = Ultimo("name=""((?:\w+\$)*" & Regex.Escape(id) & ")""")
        If m.Success Then Return m.Groups(1).Value
        ' Grids, calendars and LinkButtons have no name: their ClientID is the UniqueID with _ for $.
        m = Ultimo("id=""((?:\w+_)*" & Regex.Escape(id) & ")""")
        Assert.True(m.Success, "No hay control " & id & " en " & Direccion.ToString())
        ' For example, id "ctl00_Contenido_GridHoras" becomes "ctl00$Contenido$GridHoras".
        Return m.Groups(1).Value.Replace("_", "$")
    End Function

    ''' <summary>The text a control shows: a box's value, a list's chosen item, a label's text.</summary>
    Public Function Texto(id As String) As String
        Dim m = Ultimo("<(span|input|textarea|select)\b[^>]*\bid=""(?:\w+_)*" & Regex.Escape(id) & """[^>]*>", RegexOptions.IgnoreCase)
        ' Nothing when the control is not rendered; the tests check this with Assert.Null.
        If Not m.Success Then Return Nothing
        Dim etiqueta = m.Groups(1).Value.ToLower()
        If etiqueta = "input" Then
            Dim nombreCampo = Atributos(m.Value)("name")
            ' For an input the pending form value wins, so text set by Escribir reads back before
            ' any post.
            Return If(valores.ContainsKey(nombreCampo), valores(nombreCampo), Atributos(m.Value).GetValueOrDefault("value", ""))
        End If
        Dim fin = Html.IndexOf("</" & etiqueta, m.Index + m.Length, StringComparison.OrdinalIgnoreCase)
        Dim interior = Html.Substring(m.Index + m.Length, fin - m.Index - m.Length)
        If etiqueta = "select" Then
            ' A list reads the selected option's text as rendered, or its first text. Elegir's
            ' pending choice does not show here.
            Dim elegida = Opciones(interior).Where(Function(o) o.Elegida).Select(Function(o) o.Texto).FirstOrDefault()
            Return If(elegida, Opciones(interior).Select(Function(o) o.Texto).FirstOrDefault())
        End If
        Return WebUtility.HtmlDecode(Regex.Replace(interior, "<[^>]*>", "")).Trim()
    End Function

    ''' <summary>The item texts of a list.</summary>
    Public Function Items(id As String) As List(Of String)
        Return OpcionesDe(id).Select(Function(o) o.Texto).ToList()
    End Function

    Private Function OpcionesDe(id As String) As IEnumerable(Of (Valor As String, Texto As String, Elegida As Boolean))
        ' Singleline lets the options span lines; the last matching list wins, as in Ultimo.
        Dim m = Ultimo("<select\b[^>]*\bid=""(?:\w+_)*" & Regex.Escape(id) & """[^>]*>(.*?)</select>", RegexOptions.Singleline)
        Assert.True(m.Success, "No hay lista " & id)
        Return Opciones(m.Groups(1).Value)
    End Function

    ''' <summary>Whether the control is rendered disabled.</summary>
    Public Function Deshabilitado(id As String) As Boolean
        Return TieneAtributo(id, "disabled")
    End Function

    ''' <summary>Whether the box is rendered read-only, so that a user can't type in it.</summary>
    Public Function SoloLectura(id As String) As Boolean
        Return TieneAtributo(id, "readonly")
    End Function

    Private Function TieneAtributo(id As String, atributo As String) As Boolean
        Dim m = Ultimo("<\w+\b[^>]*\bid=""(?:\w+_)*" & Regex.Escape(id) & """[^>]*>")
        ' Looks for the attribute's word anywhere in the last tag that has that id.
        Return m.Success AndAlso Regex.IsMatch(m.Value, "\b" & atributo & "\b")
    End Function

    Public Sub Escribir(id As String, texto As String)
        ' Only changes the pending form; nothing reaches the server until a click.
        valores(Nombre(id)) = texto
    End Sub

    ''' <summary>Chooses the item whose text is texto, as a user does in the list.</summary>
    Public Sub Elegir(id As String, texto As String)
        Dim opcion = OpcionesDe(id).Where(Function(o) o.Texto = texto).ToList()
        Assert.True(opcion.Count > 0, "La lista " & id & " no tiene " & texto)
        ' Posts the option's value, which may differ from the text shown. If several options share
        ' the text, the first is used.
        valores(Nombre(id)) = opcion(0).Valor
    End Sub

    Public Sub Adjuntar(id As String, nombreArchivo As String, contenido As Byte())
        ' Keyed by the file input's name; the next post goes as multipart.
        archivos(Nombre(id)) = (nombreArchivo, contenido)
    End Sub

    ''' <summary>Clicks a button.</summary>
    Public Function Boton(id As String) As String
        ' A submit button raises its Click only when its own name and value are posted, so that
        ' pair is added here. A button missing from the page posts an empty value.
        Dim nombreBoton = Nombre(id)
        Dim m = Regex.Match(Html, "<input\b[^>]*name=""" & Regex.Escape(nombreBoton) & """[^>]*>")
        Return Enviar({(nombreBoton, Atributos(m.Value).GetValueOrDefault("value", ""))})
    End Function

    ''' <summary>Clicks an ImageButton, which posts the point clicked.</summary>
    Public Function Imagen(id As String) As String
        Dim nombreBoton = Nombre(id)
        ' An ImageButton is recognised by its name.x and name.y pair; any point serves.
        Return Enviar({(nombreBoton & ".x", "5"), (nombreBoton & ".y", "5")})
    End Function

    ''' <summary>A postback through __doPostBack: LinkButtons, AutoPostBack lists, grids, calendars.</summary>
    Public Function Evento(id As String, Optional argumento As String = "") As String
        ' The target is the UniqueID, and the control reads the argument, for example "Select$0"
        ' for a grid row.
        Return Enviar({("__EVENTTARGET", Nombre(id)), ("__EVENTARGUMENT", argumento)})
    End Function

    ''' <summary>Chooses an item of an AutoPostBack list.</summary>
    Public Function ElegirYEnviar(id As String, texto As String) As String
        Elegir(id, texto)
        Return Evento(id)
    End Function

    Public Function Seleccionar(grilla As String, fila As Integer) As String
        ' fila is the zero-based index of the row as rendered.
        Return Evento(grilla, "Select$" & fila)
    End Function

    ''' <summary>Clicks a day of a Calendar.</summary>
    Public Function Dia(calendario As String, fecha As Date) As String
        ' The Calendar's postback argument counts days from 1 January 2000, so 14 December 2026
        ' posts "9844".
        Return Evento(calendario, (fecha - New Date(2000, 1, 1)).Days.ToString())
    End Function

    Private Function Enviar(extra As IEnumerable(Of (String, String))) As String
        ' Event fields kept from the page are dropped so that exactly one pair goes out: empty for
        ' a button click, or the ones in extra.
        Dim campos = valores.Where(Function(v) v.Key <> "__EVENTTARGET" AndAlso v.Key <> "__EVENTARGUMENT").
            Select(Function(v) (v.Key, v.Value)).ToList()
        Dim evento = extra.Any(Function(c) c.Item1 = "__EVENTTARGET")
        If Not evento Then campos.AddRange({("__EVENTTARGET", ""), ("__EVENTARGUMENT", "")})
        campos.AddRange(extra)
        ' Posts to the first form's action, HTML-decoded for &amp; and resolved against the
        ' current address when it is relative.
        Dim accion = Regex.Match(Html, "<form\b[^>]*action=""([^""]*)""").Groups(1).Value
        Dim destino = New Uri(Direccion, WebUtility.HtmlDecode(accion))
        Dim contenido As HttpContent
        If archivos.Count = 0 Then
            ' Names and values are URL-encoded in the page's encoding, which leaves only ASCII
            ' characters, so ASCII bytes carry them unchanged.
            contenido = New ByteArrayContent(Text.Encoding.ASCII.GetBytes(String.Join("&", campos.Select(Function(c) Web.HttpUtility.UrlEncode(c.Item1, codificacion) & "=" & Web.HttpUtility.UrlEncode(c.Item2, codificacion)))))
            contenido.Headers.TryAddWithoutValidation("Content-Type", "application/x-www-form-urlencoded")
        Else
            ' Written by hand as a browser does: names such as TxtAño go raw, in the page's encoding.
            Dim limite = "----alrovik" & Guid.NewGuid().ToString("N")
            Dim cuerpo As New MemoryStream()
            Dim escribirTexto = Sub(t As String)
                                    Dim b = codificacion.GetBytes(t)
                                    cuerpo.Write(b, 0, b.Length)
                                End Sub
            ' Fields come first, then each file with its name and bytes, then the closing boundary
            ' with two extra dashes.
            For Each c In campos
                escribirTexto("--" & limite & vbCrLf & "Content-Disposition: form-data; name=""" & c.Item1 & """" & vbCrLf & vbCrLf & c.Item2 & vbCrLf)
            Next
            For Each f In archivos
                escribirTexto("--" & limite & vbCrLf & "Content-Disposition: form-data; name=""" & f.Key & """; filename=""" & f.Value.Nombre & """" & vbCrLf & "Content-Type: application/octet-stream" & vbCrLf & vbCrLf)
                cuerpo.Write(f.Value.Contenido, 0, f.Value.Contenido.Length)
                escribirTexto(vbCrLf)
            Next
            escribirTexto("--" & limite & "--" & vbCrLf)
            contenido = New ByteArrayContent(cuerpo.ToArray())
            contenido.Headers.TryAddWithoutValidation("Content-Type", "multipart/form-data; boundary=" & limite)
        End If
        ' Leer reloads all state from the response, so the next call works on the page that came
        ' back.
        Return Leer(cliente.PostAsync(destino, contenido).Result)
    End Function
End Class
