' Books half-hour appointment slots for a professional on an ASP.NET page backed by MySQL. Every
' query goes through CONSULTA, which refills one shared DataTable that the other methods then
' read, so each caller must read its results before the next query replaces them. A day's slots
' are loaded into 25 buttons, and clicking a free one copies its caption into TxtHora. Saving
' needs a fresh id from CrearCodigo, patient details (which BuscarPaciente can fill from
' pacientes), a professional and a day. It checks that the id is unused, inserts the booking,
' marks the chosen column of horario_disponible as 'Reservada' and clears the form.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports MySql.Data.MySqlClient
Public Class ReservarAnularHoras
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Runs one SQL statement and leaves its result in datostabla, the only table in datos, so
    ''' later code reads it through datos.Tables(datostabla.TableName). Rows and columns are cleared
    ''' first so a result never mixes with the shape of the previous query. Fill opens the closed
    ''' connection itself and closes it again; the Close calls make sure it starts and ends closed.
    ''' INSERT and UPDATE statements also run through Fill and leave the table with no rows.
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
    Private Sub CONSULTA(ByVal varsql As String, ByVal ParamArray valores() As Object)
        comando.Parameters.Clear()
        For n As Integer = 0 To valores.Length - 1
            comando.Parameters.AddWithValue("@p" & n, valores(n))
        Next
        CONSULTA(varsql)
        comando.Parameters.Clear()
    End Sub
    ''' <summary>
    ''' Empties the patient and booking boxes and all 25 slot captions, while ComboProfesional and
    ''' the calendar keep their selection. With empty captions, every slot click disables its
    ''' button, so slots must be loaded again through ImgBtnBuscar before another hour can be
    ''' picked.
    ''' </summary>
    Public Sub Limpiar()
        TxtRut.Text = ""
        TxtPaciente.Text = ""
        TxtNombre.Text = ""
        TxtApellido.Text = ""
        TxtTelef.Text = ""
        TxtPrevision.Text = ""
        TxtDia.Text = ""
        TxtHora.Text = ""
        TxtValor.Text = ""
        Btn830.Text = ""
        Btn9.Text = ""
        Btn930.Text = ""
        Btn10.Text = ""
        Btn1030.Text = ""
        Btn11.Text = ""
        Btn1130.Text = ""
        Btn12.Text = ""
        Btn1230.Text = ""
        Btn13.Text = ""
        Btn1330.Text = ""
        Btn14.Text = ""
        Btn1430.Text = ""
        Btn15.Text = ""
        Btn1530.Text = ""
        Btn16.Text = ""
        Btn1630.Text = ""
        Btn17.Text = ""
        Btn1730.Text = ""
        Btn18.Text = ""
        Btn1830.Text = ""
        Btn19.Text = ""
        Btn1930.Text = ""
        Btn20.Text = ""
        Btn2030.Text = ""

    End Sub
    ''' <summary>
    ''' Shared query state for one request. ASP.NET builds a new page object for every request, so
    ''' these fields hold nothing between postbacks; only control values kept in view state, such as
    ''' button captions, enabled flags and combo items, survive.
    ''' </summary>
    Friend nuevaconexion As New MySqlConnection
    Friend comando As New MySqlCommand
    Friend datostabla As New DataTable
    Friend adap As New MySqlDataAdapter
    Friend datos As New DataSet
    Friend mipos As Integer
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Set on every request because the connection object is new each time, and it must be set
        ' before any event handler calls CONSULTA.
        nuevaconexion.ConnectionString = ConfigurationManager.ConnectionStrings("conexion").ConnectionString
        ' Professionals are loaded only on the first visit; on postbacks the list comes back from
        ' view state and keeps its selected item.
        If (IsPostBack = False) Then
            LLenarCombo()
        End If
    End Sub
    Public Sub LLenarCombo()
        CONSULTA("SELECT * FROM profesionales ORDER BY nombre ASC")
        ComboProfesional.Items.Clear()
        For i As Integer = 0 To datos.Tables(datostabla.TableName).Rows.Count - 1
            ' The item text is nombre, two spaces, then apellido, so nombre 'A' and apellido 'B'
            ' give 'A  B'. That exact text is later sent as the profesional value in every
            ' horario_disponible query and in the booking, so rows there must store the same
            ' combined form.
            ComboProfesional.Items.Add(datos.Tables(datostabla.TableName).Rows(i).Item("nombre") & "  " & datos.Tables(datostabla.TableName).Rows(i).Item("apellido"))
        Next
    End Sub
    Public Sub MostrarHorasDisponibles()
        If ComboProfesional.Text <> "" Then
            ' The day is the text the calendar put in TxtDia and the professional is the combo
            ' text; only the first matching row is read.
            CONSULTA("SELECT * FROM horario_disponible where fecha_disponible =@p0 and profesional=@p1", TxtDia.Text, ComboProfesional.Text)
            If datos.Tables(datostabla.TableName).Rows.Count > 0 Then

                ' A button disabled by an earlier click or booking is enabled again for this day.
                For Each boton As Button In {Btn830, Btn9, Btn930, Btn10, Btn1030, Btn11, Btn1130, Btn12, Btn1230, Btn13, Btn1330, Btn14, Btn1430, Btn15, Btn1530, Btn16, Btn1630, Btn17, Btn1730, Btn18, Btn1830, Btn19, Btn1930, Btn20, Btn2030}
                    boton.Enabled = True
                Next
                ' Each caption is the stored column value as it is. A slot can be booked only if
                ' its value equals the time CONDICIONAL looks for: column nueve holding '09:00'
                ' shows on Btn9, a click copies '09:00' into TxtHora, and saving updates nueve to
                ' 'Reservada'.
                Btn830.Text = datos.Tables(datostabla.TableName).Rows(0).Item("ocho_treinta")
                Btn9.Text = datos.Tables(datostabla.TableName).Rows(0).Item("nueve")
                Btn930.Text = datos.Tables(datostabla.TableName).Rows(0).Item("nueve_treinta")
                Btn10.Text = datos.Tables(datostabla.TableName).Rows(0).Item("diez")
                Btn1030.Text = datos.Tables(datostabla.TableName).Rows(0).Item("diez_treinta")
                Btn11.Text = datos.Tables(datostabla.TableName).Rows(0).Item("once")
                Btn1130.Text = datos.Tables(datostabla.TableName).Rows(0).Item("once_treinta")
                Btn12.Text = datos.Tables(datostabla.TableName).Rows(0).Item("doce")
                Btn1230.Text = datos.Tables(datostabla.TableName).Rows(0).Item("doce_treinta")
                Btn13.Text = datos.Tables(datostabla.TableName).Rows(0).Item("una")
                Btn1330.Text = datos.Tables(datostabla.TableName).Rows(0).Item("una_treinta")
                Btn14.Text = datos.Tables(datostabla.TableName).Rows(0).Item("dos")
                Btn1430.Text = datos.Tables(datostabla.TableName).Rows(0).Item("dos_treinta")
                Btn15.Text = datos.Tables(datostabla.TableName).Rows(0).Item("tres")
                Btn1530.Text = datos.Tables(datostabla.TableName).Rows(0).Item("tres_treinta")
                Btn16.Text = datos.Tables(datostabla.TableName).Rows(0).Item("cuatro")
                Btn1630.Text = datos.Tables(datostabla.TableName).Rows(0).Item("cuatro_treinta")
                Btn17.Text = datos.Tables(datostabla.TableName).Rows(0).Item("cinco")
                Btn1730.Text = datos.Tables(datostabla.TableName).Rows(0).Item("cinco_treinta")
                Btn18.Text = datos.Tables(datostabla.TableName).Rows(0).Item("seis")
                Btn1830.Text = datos.Tables(datostabla.TableName).Rows(0).Item("seis_treinta")
                Btn19.Text = datos.Tables(datostabla.TableName).Rows(0).Item("siete")
                Btn1930.Text = datos.Tables(datostabla.TableName).Rows(0).Item("siete_treinta")
                ' The 20:00 button reads column ocho and the 20:30 button reads veinte_treinta;
                ' CONDICIONAL writes back to the same two columns.
                Btn20.Text = datos.Tables(datostabla.TableName).Rows(0).Item("ocho")
                Btn2030.Text = datos.Tables(datostabla.TableName).Rows(0).Item("veinte_treinta")
            Else
                ' No row means there is no schedule for that professional and day, and the buttons
                ' keep whatever they showed before.
                LblMsg.Visible = True
                LblMsg.Text = "Esta fecha aún no ha Sido Creada"
            End If
        Else
            ' Only the professional is checked; an empty day still runs the query and normally
            ' ends in the message above.
            MsgBox("Complete los Campos Requeridos")
        End If
    End Sub

    Protected Sub ImgBtnBuscar_Click(sender As Object, e As ImageClickEventArgs) Handles ImgBtnBuscar.Click
        MostrarHorasDisponibles()
    End Sub

    Protected Sub Calendar1_SelectionChanged(sender As Object, e As EventArgs) Handles Calendar1.SelectionChanged
        ' The Date is turned into text with the server's current culture, and that text is sent
        ' unchanged as fecha_disponible and stored as dia, so a day is found only when the text
        ' matches what horario_disponible holds.
        TxtDia.Text = Calendar1.SelectedDate
    End Sub

    ''' <summary>
    ''' The order matters here. CONDICIONAL reads TxtHora, TxtDia and ComboProfesional to mark the
    ''' slot, so it must run after the INSERT and before Limpiar clears those boxes. TxtId is not
    ''' cleared, so the next booking needs 'Nuevo' pressed again or ValidarIdIngreso rejects it.
    ''' </summary>
    Public Sub GUARDAR()

        ' The ten values map in order to @p0 through @p9; hora is the caption copied from the
        ' clicked slot and valor is sent as the typed text.
        CONSULTA("INSERT INTO agendamiento(id_agendamiento,profesional,rut_paciente,nom_paciente,apellidos,telefono,prevision,dia,hora,valor)VALUES(@p0,@p1,@p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9)", TxtId.Text, ComboProfesional.Text, TxtRut.Text, TxtNombre.Text, TxtApellido.Text, TxtTelef.Text, TxtPrevision.Text, TxtDia.Text, TxtHora.Text, TxtValor.Text)
        CONDICIONAL()
        LblMsg.Visible = True
        LblMsg.Text = "Datos Guardados Satisfactoriamente"
        Limpiar()
    End Sub

    Protected Sub Btn9_Click(sender As Object, e As EventArgs) Handles Btn9.Click
        ' An empty caption means slots were never loaded or were cleared, and 'Reservada' means
        ' taken. Either way the button is disabled and TxtHora keeps its previous hour; any other
        ' caption becomes the hour to book. Each of the other slot handlers follows this same
        ' pattern for its own button.
        If Btn9.Text = "" Or Btn9.Text = "Reservada" Then
            Btn9.Enabled = False
        Else
            TxtHora.Text = Btn9.Text
        End If
    End Sub

    Protected Sub Btn10_Click(sender As Object, e As EventArgs) Handles Btn10.Click
        If Btn10.Text = "" Or Btn10.Text = "Reservada" Then
            Btn10.Enabled = False
        Else
            TxtHora.Text = Btn10.Text
        End If
    End Sub

    Protected Sub Btn11_Click(sender As Object, e As EventArgs) Handles Btn11.Click
        If Btn11.Text = "" Or Btn11.Text = "Reservada" Then
            Btn11.Enabled = False
        Else
            TxtHora.Text = Btn11.Text
        End If
    End Sub

    Protected Sub Btn12_Click(sender As Object, e As EventArgs) Handles Btn12.Click
        If Btn12.Text = "" Or Btn12.Text = "Reservada" Then
            Btn12.Enabled = False
        Else
            TxtHora.Text = Btn12.Text
        End If
    End Sub

    Protected Sub Btn13_Click(sender As Object, e As EventArgs) Handles Btn13.Click
        If Btn13.Text = "" Or Btn13.Text = "Reservada" Then
            Btn13.Enabled = False
        Else
            TxtHora.Text = Btn13.Text
        End If
    End Sub

    Protected Sub Btn15_Click(sender As Object, e As EventArgs) Handles Btn15.Click
        If Btn15.Text = "" Or Btn15.Text = "Reservada" Then
            Btn15.Enabled = False
        Else
            TxtHora.Text = Btn15.Text
        End If
    End Sub

    Protected Sub Btn16_Click(sender As Object, e As EventArgs) Handles Btn16.Click
        If Btn16.Text = "" Or Btn16.Text = "Reservada" Then
            Btn16.Enabled = False
        Else
            TxtHora.Text = Btn16.Text
        End If
    End Sub

    Protected Sub Btn17_Click(sender As Object, e As EventArgs) Handles Btn17.Click
        If Btn17.Text = "" Or Btn17.Text = "Reservada" Then
            Btn17.Enabled = False
        Else
            TxtHora.Text = Btn17.Text
        End If
    End Sub

    Protected Sub Btn18_Click(sender As Object, e As EventArgs) Handles Btn18.Click
        If Btn18.Text = "" Or Btn18.Text = "Reservada" Then
            Btn18.Enabled = False
        Else
            TxtHora.Text = Btn18.Text
        End If
    End Sub

    Protected Sub Btn19_Click(sender As Object, e As EventArgs) Handles Btn19.Click
        If Btn19.Text = "" Or Btn19.Text = "Reservada" Then
            Btn19.Enabled = False
        Else
            TxtHora.Text = Btn19.Text
        End If
    End Sub

    ''' <summary>
    ''' Turns the booked hour into its column by exact text match, so '14:30' updates dos_treinta,
    ''' then marks that button as taken so it cannot be picked again until slots are reloaded. The
    ''' row is chosen by TxtDia and ComboProfesional, so those must still hold the booking's day and
    ''' professional. Text that matches no branch, including an empty box, updates nothing.
    ''' </summary>
    Public Sub CONDICIONAL()
        If (TxtHora.Text = "08:30") Then
            CONSULTA("UPDATE horario_disponible SET ocho_treinta = 'Reservada' WHERE fecha_disponible=@p0 and profesional=@p1", TxtDia.Text, ComboProfesional.Text)
            Btn830.Text = "Reservada"
            Btn830.Enabled = False
        ElseIf (TxtHora.Text = "09:00") Then

            CONSULTA("UPDATE horario_disponible SET nueve = 'Reservada' WHERE fecha_disponible=@p0 and profesional=@p1", TxtDia.Text, ComboProfesional.Text)
            Btn9.Text = "Reservada"
            Btn9.Enabled = False
        ElseIf (TxtHora.Text = "09:30") Then

            CONSULTA("UPDATE horario_disponible SET nueve_treinta = 'Reservada' WHERE fecha_disponible=@p0 and profesional=@p1", TxtDia.Text, ComboProfesional.Text)
            Btn930.Text = "Reservada"
            Btn930.Enabled = False
        ElseIf (TxtHora.Text = "10:00") Then

            CONSULTA("UPDATE horario_disponible SET diez='Reservada' WHERE fecha_disponible=@p0 and profesional=@p1", TxtDia.Text, ComboProfesional.Text)
            Btn10.Text = "Reservada"
            Btn10.Enabled = False
        ElseIf (TxtHora.Text = "10:30") Then

            CONSULTA("UPDATE horario_disponible SET diez_treinta= 'Reservada' WHERE fecha_disponible=@p0 and profesional=@p1", TxtDia.Text, ComboProfesional.Text)
            Btn1030.Text = "Reservada"
            Btn1030.Enabled = False
        ElseIf (TxtHora.Text = "11:00") Then

            CONSULTA("UPDATE horario_disponible SET once= 'Reservada' WHERE fecha_disponible=@p0 and profesional=@p1", TxtDia.Text, ComboProfesional.Text)
            Btn11.Text = "Reservada"
            Btn11.Enabled = False
        ElseIf (TxtHora.Text = "11:30") Then

            CONSULTA("UPDATE horario_disponible SET once_treinta= 'Reservada' WHERE fecha_disponible=@p0 and profesional=@p1", TxtDia.Text, ComboProfesional.Text)
            Btn1130.Text = "Reservada"
            Btn1130.Enabled = False
        ElseIf (TxtHora.Text = "12:00") Then

            CONSULTA("UPDATE horario_disponible SET doce='Reservada' WHERE fecha_disponible=@p0 and profesional=@p1", TxtDia.Text, ComboProfesional.Text)
            Btn12.Text = "Reservada"
            Btn12.Enabled = False
        ElseIf (TxtHora.Text = "12:30") Then

            CONSULTA("UPDATE horario_disponible SET doce_treinta='Reservada' WHERE fecha_disponible=@p0 and profesional=@p1", TxtDia.Text, ComboProfesional.Text)
            Btn1230.Text = "Reservada"
            Btn1230.Enabled = False
        ElseIf (TxtHora.Text = "13:00") Then

            CONSULTA("UPDATE horario_disponible SET una= 'Reservada' WHERE fecha_disponible=@p0 and profesional=@p1", TxtDia.Text, ComboProfesional.Text)
            Btn13.Text = "Reservada"
            Btn13.Enabled = False
        ElseIf (TxtHora.Text = "13:30") Then

            CONSULTA("UPDATE horario_disponible SET una_treinta='Reservada' WHERE fecha_disponible=@p0 and profesional=@p1", TxtDia.Text, ComboProfesional.Text)
            Btn1330.Text = "Reservada"
            Btn1330.Enabled = False
        ElseIf (TxtHora.Text = "14:00") Then

            CONSULTA("UPDATE horario_disponible SET dos = 'Reservada' WHERE fecha_disponible=@p0 and profesional=@p1", TxtDia.Text, ComboProfesional.Text)
            Btn14.Text = "Reservada"
            Btn14.Enabled = False
        ElseIf (TxtHora.Text = "14:30") Then
            CONSULTA("UPDATE horario_disponible SET dos_treinta = 'Reservada' WHERE fecha_disponible=@p0 and profesional=@p1", TxtDia.Text, ComboProfesional.Text)
            Btn1430.Text = "Reservada"
            Btn1430.Enabled = False
        ElseIf (TxtHora.Text = "15:00") Then

            CONSULTA("UPDATE horario_disponible SET tres= 'Reservada' WHERE fecha_disponible=@p0 and profesional=@p1", TxtDia.Text, ComboProfesional.Text)
            Btn15.Text = "Reservada"
            Btn15.Enabled = False
        ElseIf (TxtHora.Text = "15:30") Then

            CONSULTA("UPDATE horario_disponible SET tres_treinta= 'Reservada' WHERE fecha_disponible=@p0 and profesional=@p1", TxtDia.Text, ComboProfesional.Text)
            Btn1530.Text = "Reservada"
            Btn1530.Enabled = False
            ' This branch also clears the form here, so TxtHora and TxtDia are already empty when
            ' GUARDAR calls Limpiar again.
            Limpiar()
        ElseIf (TxtHora.Text = "16:00") Then

            CONSULTA("UPDATE horario_disponible SET cuatro= 'Reservada' WHERE fecha_disponible=@p0 and profesional=@p1", TxtDia.Text, ComboProfesional.Text)
            Btn16.Text = "Reservada"
            Btn16.Enabled = False
        ElseIf (TxtHora.Text = "16:30") Then

            CONSULTA("UPDATE horario_disponible SET cuatro_treinta='Reservada' where fecha_disponible=@p0 and profesional=@p1", TxtDia.Text, ComboProfesional.Text)
            Btn1630.Text = "Reservada"
            Btn1630.Enabled = False
            ' Clears the form early, like the 15:30 branch.
            Limpiar()
        ElseIf (TxtHora.Text = "17:00") Then

            CONSULTA("UPDATE horario_disponible SET cinco = 'Reservada' WHERE fecha_disponible=@p0 and profesional=@p1", TxtDia.Text, ComboProfesional.Text)
            Btn17.Text = "Reservada"
            Btn17.Enabled = False
        ElseIf (TxtHora.Text = "17:30") Then

            CONSULTA("UPDATE horario_disponible SET cinco_treinta='Reservada' WHERE fecha_disponible=@p0 and profesional=@p1", TxtDia.Text, ComboProfesional.Text)
            Btn1730.Text = "Reservada"
            Btn1730.Enabled = False
            ' Clears the form early, like the 15:30 and 16:30 branches.
            Limpiar()
        ElseIf (TxtHora.Text = "18:00") Then

            CONSULTA("UPDATE horario_disponible SET seis ='Reservada' WHERE fecha_disponible=@p0 and profesional=@p1", TxtDia.Text, ComboProfesional.Text)
            Btn18.Text = "Reservada"
            Btn18.Enabled = False
        ElseIf (TxtHora.Text = "18:30") Then

            CONSULTA("UPDATE horario_disponible SET seis_treinta='Reservada' WHERE fecha_disponible=@p0 and profesional=@p1", TxtDia.Text, ComboProfesional.Text)
            Btn1830.Text = "Reservada"
            Btn1830.Enabled = False
        ElseIf (TxtHora.Text = "19:00") Then

            CONSULTA("UPDATE horario_disponible SET siete='Reservada' WHERE fecha_disponible=@p0 and profesional=@p1", TxtDia.Text, ComboProfesional.Text)
            Btn19.Text = "Reservada"
            Btn19.Enabled = False
        ElseIf (TxtHora.Text = "19:30") Then

            CONSULTA("UPDATE horario_disponible SET siete_treinta='Reservada' WHERE fecha_disponible=@p0 and profesional=@p1", TxtDia.Text, ComboProfesional.Text)
            Btn1930.Text = "Reservada"
            Btn1930.Enabled = False
        ElseIf (TxtHora.Text = "20:00") Then

            CONSULTA("UPDATE horario_disponible SET ocho='Reservada' WHERE fecha_disponible=@p0 and profesional=@p1", TxtDia.Text, ComboProfesional.Text)
            Btn20.Text = "Reservada"
            Btn20.Enabled = False
        ElseIf (TxtHora.Text = "20:30") Then

            CONSULTA("UPDATE horario_disponible SET veinte_treinta='Reservada' WHERE fecha_disponible=@p0 and profesional=@p1", TxtDia.Text, ComboProfesional.Text)
            Btn2030.Text = "Reservada"
            Btn2030.Enabled = False
        Else
            MsgBox("NADA")
        End If

    End Sub

    ''' <summary>
    ''' Proposes the next id as the current maximum plus one. With 41 as the highest id_agendamiento
    ''' the box gets 42, and with no bookings the box gets 1. The id is only shown, not reserved, so
    ''' ValidarIdIngreso checks it again at save time.
    ''' </summary>
    Public Sub CrearCodigo()
        CONSULTA("select max(id_agendamiento) as ncodigo from agendamiento")
        ' An aggregate MAX always returns exactly one row, so Rows(0) exists even on an empty
        ' table; in that case its column is NULL.
        If TypeOf (datos.Tables(datostabla.TableName).Rows(0).Item("ncodigo")) Is DBNull Then
            TxtId.Text = 1
        Else
            If datos.Tables(datostabla.TableName).Rows.Count > 0 Then
                Dim codigo As Integer = datos.Tables(datostabla.TableName).Rows(0).Item("ncodigo")
                ' codigo contine el valor maximo
                TxtId.Text = (codigo + 1)
            End If
        End If
    End Sub

    Protected Sub BtnNuevo_Click(sender As Object, e As EventArgs) Handles BtnNuevo.Click
        CrearCodigo()
    End Sub
    ''' <summary>
    ''' Saves only when no booking already uses the id in TxtId. A taken id, such as one left in the
    ''' box after an earlier save, shows the message and inserts nothing.
    ''' </summary>
    Public Sub ValidarIdIngreso()
        CONSULTA("SELECT * FROM agendamiento WHERE id_agendamiento= @p0", TxtId.Text)
        If datos.Tables(datostabla.TableName).Rows.Count > 0 Then
            LblMsg.Visible = True
            LblMsg.Text = "El Id de este agendamiento ya a sido ingresado, por favor presione el botón 'Nuevo'"
        Else
            GUARDAR()
        End If
    End Sub

    Protected Sub ImgBtnGuardar_Click(sender As Object, e As ImageClickEventArgs) Handles ImgBtnGuardar.Click
        ' The required boxes are id, patient search, names, previsión, day, hour and value; TxtRut
        ' and TxtTelef are not checked before saving.
        If TxtId.Text <> "" And TxtPaciente.Text <> "" And TxtNombre.Text <> "" And TxtApellido.Text <> "" And TxtPrevision.Text <> "" And TxtDia.Text <> "" And TxtHora.Text <> "" And TxtValor.Text <> "" Then
            ValidarIdIngreso()
        Else
            LblMsg.Visible = True
            LblMsg.Text = "Complete la Información Requerida"
        End If

    End Sub
    ''' <summary>
    ''' Copies row i of the last query into the patient boxes, so it must follow a query on
    ''' pacientes. Only movil goes through ToString, which turns a DBNull into empty text.
    ''' </summary>
    Public Sub MostrarPaciente(ByVal i As Integer)
        TxtRut.Text = datos.Tables(datostabla.TableName).Rows(i).Item("rut")
        TxtNombre.Text = datos.Tables(datostabla.TableName).Rows(i).Item("nombre")
        TxtApellido.Text = datos.Tables(datostabla.TableName).Rows(i).Item("apellido")
        TxtTelef.Text = datos.Tables(datostabla.TableName).Rows(i).Item("movil").ToString
        TxtPrevision.Text = datos.Tables(datostabla.TableName).Rows(i).Item("prevision")
    End Sub
    Public Sub BuscarPaciente()
        ' The rut typed in TxtPaciente selects the patient, and only the first match is shown.
        CONSULTA("SELECT * FROM pacientes WHERE rut= @p0", TxtPaciente.Text)
        If datos.Tables(datostabla.TableName).Rows.Count > 0 Then
            MostrarPaciente(0)
        Else
            LblMsg.Text = "No Existe Paciente con ese Rut"
        End If
    End Sub

    Protected Sub BtnPaciente_Click(sender As Object, e As ImageClickEventArgs) Handles BtnPaciente.Click
        ' The guard tests ComboPaciente while BuscarPaciente reads TxtPaciente, so both must be
        ' non-empty for a search to return a patient.
        If ComboPaciente.Text <> "" Then

            BuscarPaciente()
        Else
            LblMsg.Text = "No Existe Paciente con ese Criterio"
        End If
    End Sub

    Protected Sub Btn830_Click(sender As Object, e As EventArgs) Handles Btn830.Click
        ' The 08:30 caption comes from column ocho_treinta, the first slot of the day.
        If Btn830.Text = "" Or Btn830.Text = "Reservada" Then
            Btn830.Enabled = False
        Else
            TxtHora.Text = Btn830.Text
        End If
    End Sub

    Protected Sub Btn930_Click(sender As Object, e As EventArgs) Handles Btn930.Click
        If Btn930.Text = "" Or Btn930.Text = "Reservada" Then
            Btn930.Enabled = False
        Else
            TxtHora.Text = Btn930.Text
        End If
    End Sub

    Protected Sub Btn1030_Click(sender As Object, e As EventArgs) Handles Btn1030.Click
        If Btn1030.Text = "" Or Btn1030.Text = "Reservada" Then
            Btn1030.Enabled = False
        Else
            TxtHora.Text = Btn1030.Text
        End If
    End Sub

    Protected Sub Btn1130_Click(sender As Object, e As EventArgs) Handles Btn1130.Click
        If Btn1130.Text = "" Or Btn1130.Text = "Reservada" Then
            Btn1130.Enabled = False
        Else
            TxtHora.Text = Btn1130.Text
        End If
    End Sub

    Protected Sub Btn1230_Click(sender As Object, e As EventArgs) Handles Btn1230.Click
        If Btn1230.Text = "" Or Btn1230.Text = "Reservada" Then
            Btn1230.Enabled = False
        Else
            TxtHora.Text = Btn1230.Text
        End If
    End Sub

    Protected Sub Btn1330_Click(sender As Object, e As EventArgs) Handles Btn1330.Click
        If Btn1330.Text = "" Or Btn1330.Text = "Reservada" Then
            Btn1330.Enabled = False
        Else
            TxtHora.Text = Btn1330.Text
        End If
    End Sub

    ''' <summary>
    ''' The caption comes from column dos; a click only sets TxtHora, and nothing is stored until
    ''' ImgBtnGuardar runs the save.
    ''' </summary>
    Protected Sub Btn14_Click(sender As Object, e As EventArgs) Handles Btn14.Click
        If Btn14.Text = "" Or Btn14.Text = "Reservada" Then
            Btn14.Enabled = False
        Else
            TxtHora.Text = Btn14.Text
        End If
    End Sub

    Protected Sub Btn1430_Click(sender As Object, e As EventArgs) Handles Btn1430.Click
        If Btn1430.Text = "" Or Btn1430.Text = "Reservada" Then
            Btn1430.Enabled = False
        Else
            TxtHora.Text = Btn1430.Text
        End If
    End Sub

    Protected Sub Btn1530_Click(sender As Object, e As EventArgs) Handles Btn1530.Click
        If Btn1530.Text = "" Or Btn1530.Text = "Reservada" Then
            Btn1530.Enabled = False
        Else
            TxtHora.Text = Btn1530.Text
        End If
    End Sub

    Protected Sub Btn1630_Click(sender As Object, e As EventArgs) Handles Btn1630.Click
        If Btn1630.Text = "" Or Btn1630.Text = "Reservada" Then
            Btn1630.Enabled = False
        Else
            TxtHora.Text = Btn1630.Text
        End If
    End Sub

    Protected Sub Btn1730_Click(sender As Object, e As EventArgs) Handles Btn1730.Click
        If Btn1730.Text = "" Or Btn1730.Text = "Reservada" Then
            Btn1730.Enabled = False
        Else
            TxtHora.Text = Btn1730.Text
        End If
    End Sub

    Protected Sub Btn1830_Click(sender As Object, e As EventArgs) Handles Btn1830.Click
        If Btn1830.Text = "" Or Btn1830.Text = "Reservada" Then
            Btn1830.Enabled = False
        Else
            TxtHora.Text = Btn1830.Text
        End If
    End Sub

    Protected Sub Btn1930_Click(sender As Object, e As EventArgs) Handles Btn1930.Click
        If Btn1930.Text = "" Or Btn1930.Text = "Reservada" Then
            Btn1930.Enabled = False
        Else
            TxtHora.Text = Btn1930.Text
        End If
    End Sub

    Protected Sub Btn20_Click(sender As Object, e As EventArgs) Handles Btn20.Click
        If Btn20.Text = "" Or Btn20.Text = "Reservada" Then
            Btn20.Enabled = False
        Else
            TxtHora.Text = Btn20.Text
        End If
    End Sub

    Protected Sub Btn2030_Click(sender As Object, e As EventArgs) Handles Btn2030.Click
        ' The last slot of the day, with its caption from column veinte_treinta.
        If Btn2030.Text = "" Or Btn2030.Text = "Reservada" Then
            Btn2030.Enabled = False
        Else
            TxtHora.Text = Btn2030.Text
        End If
    End Sub
End Class
