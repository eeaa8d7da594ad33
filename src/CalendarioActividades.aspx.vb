' Web page that records a month's activity with up to two attached files and searches activities
' by month and year. The Subir buttons check each upload's extension and target path, save it
' under ~/Archivos/, and remember its name in ViewState. Guardar then inserts one row, taking each
' file name from the upload box or from ViewState. All SQL runs through CONSULTA on the page's
' shared connection, command, adapter and table fields, so parameters are placed on comando before
' calling it. Page_Load sets the connection string that every query needs.
Imports System.Web.UI
Imports MySql.Data.MySqlClient
Public Class CalendarioActividades
    Inherits System.Web.UI.Page
    Friend nuevaconexion As New MySqlConnection
    Friend comando As New MySqlCommand
    Friend datostabla As New DataTable
    Friend adap As New MySqlDataAdapter
    Friend datos As New DataSet

    Friend mipos As Integer
    ''' <summary>
    ''' Empties the shared DataSet and DataTable, then fills datostabla through the adapter. Fill
    ''' opens a closed connection and closes it again, so no explicit Open is needed. An INSERT
    ''' returns no rows, so the table stays empty. Parameters on comando are left in place, so
    ''' callers add and clear them.
    ''' </summary>
    Public Sub CONSULTA(ByVal varsql As String)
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

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Runs on every request, postbacks included, before the click handlers, so the connection
        ' string is set whenever CONSULTA runs.
        nuevaconexion.ConnectionString = ConfigurationManager.ConnectionStrings("conexion").ConnectionString
    End Sub

    Protected Sub ImgBtnBuscar_Click(sender As Object, e As ImageClickEventArgs) Handles ImgBtnBuscar.Click

        ' Both combos must have a value. Otherwise the message is shown and no redirect happens.
        If ComboMes.Text <> "" And ComboAño.Text <> "" Then
            Mes = ComboMes.Text
            Año = ComboAño.Text

            ' Redirect ends this response. Mes and Año carry the chosen month and year.
            Response.Redirect("ActividadesPendientes.aspx")
        Else
            LblMsg.Visible = True
            LblMsg.Text = "Debe Completar el criterio de búsqueda"
        End If
    End Sub


    Public Sub Guardar()
        ' The command is shared, so parameters left from any earlier use are removed first.
        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@mes", TxtMes.Text)
        comando.Parameters.AddWithValue("@anio", TxtAño.Text)
        comando.Parameters.AddWithValue("@detalle", TxtDetalle.Text)
        comando.Parameters.AddWithValue("@titulo1", TxtTitulo1.Text)
        ' A file sent with Subir on an earlier postback is no longer in the upload box.
        comando.Parameters.AddWithValue("@archivo1", If(FileUpload1.HasFile, FileUpload1.FileName, ViewState("archivo1") & ""))
        comando.Parameters.AddWithValue("@titulo2", TxtTitulo2.Text)
        comando.Parameters.AddWithValue("@archivo2", If(FileUpload2.HasFile, FileUpload2.FileName, ViewState("archivo2") & ""))
        CONSULTA("INSERT INTO calendario_actividades(mes, año, detalle, titulo_archivo1, archivo1, titulo_archivo2, archivo2)" &
    "VALUES(@mes, @anio, @detalle, " &
                 "@titulo1, @archivo1, @titulo2, @archivo2)")
        ' Clearing again keeps these values off the next statement run on the shared command.
        comando.Parameters.Clear()
        LblMsg.Visible = True
        LblMsg.Text = "Registro de Actividad guardada exitosamente"
    End Sub
    Protected Sub ImgBtnGuardar_Click(sender As Object, e As ImageClickEventArgs) Handles ImgBtnGuardar.Click
        ' Only month, year and detail are required. Titles and files may be empty.
        If TxtMes.Text <> "" And TxtAño.Text <> "" And TxtDetalle.Text <> "" Then
            Guardar()
        Else
            LblMsg.Visible = True
            LblMsg.Text = "Debe ingresar al menos la fecha y el nombre de la actividad"
        End If
    End Sub
        ''' <summary>
        ''' Returns True only for the listed image and PDF extensions. A name without an extension
        ''' gives an empty string and returns False.
        ''' </summary>
        Private Function ValidaExtension(ByVal Extension As String) As Boolean

        ' The match ignores case, so ".JPG" and ".PDF" pass too.
        Select Case Extension.ToLower()

            Case ".jpg", ".jpeg", ".png", ".gif", ".bmp", ".pdf"

                Return True

            Case Else

        End Select

        Return False

    End Function

    Private Function RutaArchivo(ByVal nombre As String) As String
        ' A trailing separator is ensured so the prefix test below cannot match a sibling folder
        ' such as "Archivos2".
        Dim carpeta As String = System.IO.Path.GetFullPath(MapPath("~/Archivos/"))
        If Not carpeta.EndsWith(System.IO.Path.DirectorySeparatorChar.ToString()) Then
            carpeta &= System.IO.Path.DirectorySeparatorChar
        End If
        ' GetFileName keeps only the last segment of the client name, so "fotos\a.pdf" becomes
        ' "a.pdf" inside the folder.
        Dim ruta As String = System.IO.Path.GetFullPath(System.IO.Path.Combine(carpeta, System.IO.Path.GetFileName(nombre)))
        ' Nothing when the resolved path leaves the folder, or equals the folder itself because
        ' the name was empty.
        If Not ruta.StartsWith(carpeta, StringComparison.OrdinalIgnoreCase) OrElse ruta.Length = carpeta.Length Then
            Return Nothing
        End If
        Return ruta
    End Function


    ''' <summary>
    ''' Without a selected file nothing happens and no message is set. On success the original name
    ''' is kept in ViewState so Guardar can use it after the upload box empties.
    ''' </summary>
    Protected Sub BtnSubir_Click(sender As Object, e As EventArgs) Handles BtnSubir.Click
        Dim sfile As String = String.Empty
        Dim extension As String = String.Empty
        If Me.FileUpload1.HasFile Then
            sfile = Me.FileUpload1.FileName
            extension = System.IO.Path.GetExtension(sfile)
            '*Validacion para subir tipos de Archivos
            Dim ruta As String = RutaArchivo(sfile)

            If ValidaExtension(extension) AndAlso ruta IsNot Nothing Then
                FileUpload1.SaveAs(ruta)
                ViewState("archivo1") = sfile
                LblMsg.Text = "Archivo Cargado Correctamente"
            Else
                LblMsg.Visible = True
                LblMsg.Text = "Seleecione el Archivo a subir"

            End If

        End If
    End Sub

    ''' <summary>
    ''' Same steps as BtnSubir_Click for the second upload, stored under ViewState("archivo2").
    ''' </summary>
    Protected Sub BtnSubir2_Click(sender As Object, e As EventArgs) Handles BtnSubir2.Click
        Dim sfile As String = String.Empty
        Dim extension As String = String.Empty
        If Me.FileUpload2.HasFile Then
            sfile = Me.FileUpload2.FileName
            extension = System.IO.Path.GetExtension(sfile)
            '*Validacion para subir tipos de Archivos
            Dim ruta As String = RutaArchivo(sfile)

            If ValidaExtension(extension) AndAlso ruta IsNot Nothing Then
                FileUpload2.SaveAs(ruta)
                ViewState("archivo2") = sfile
                LblMsg.Text = "Archivo Cargado Correctamente"
            Else
                LblMsg.Visible = True
                LblMsg.Text = "Seleecione el Archivo a subir"

            End If

        End If
    End Sub
End Class
