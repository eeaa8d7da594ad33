' Records patient observations in a MySQL database through a web form. On first load it fills the
' patient and professional dropdowns and hides the entry form. The link reveals the form, the
' calendar writes the chosen date into the date box, and the save button checks the required
' fields before inserting a row into observaciones. Every query goes through CONSULTA, which
' reuses one shared connection, command, adapter and table, so parameters must be added to the
' command before it is called.
Imports System.Web.UI
Imports MySql.Data.MySqlClient
Public Class ObservacionesPacientes
    Inherits System.Web.UI.Page
    Protected WithEvents Image41 As Global.System.Web.UI.WebControls.Image
    Protected WithEvents Label3 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Label4 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents ComboPaciente As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents Label7 As Global.System.Web.UI.WebControls.Label
    Protected WithEvents ComboProfesional As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents LinkButton2 As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents LblFecha As Global.System.Web.UI.WebControls.Label
    Protected WithEvents LblProfesional As Global.System.Web.UI.WebControls.Label
    Protected WithEvents TxtFecha As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents TxtProfesional As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents LblMsg As Global.System.Web.UI.WebControls.Label
    Protected WithEvents Calendar1 As Global.System.Web.UI.WebControls.Calendar
    Protected WithEvents TxtObs As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents TxtEstado As Global.System.Web.UI.WebControls.TextBox
    Protected WithEvents ImgBtnGuardar As Global.System.Web.UI.WebControls.ImageButton
    Protected WithEvents BtnCerrar As Global.System.Web.UI.WebControls.ImageButton
    Friend nuevaconexion As New MySqlConnection()
    Friend comando As New MySqlCommand
    Friend datostabla As New DataTable
    Friend adap As New MySqlDataAdapter
    Friend datos As New DataSet
    Friend mipos As Integer
    ''' <summary>
    ''' Runs any SQL and leaves its rows in datostabla, replacing the previous result. The caller's
    ''' parameters on comando are kept, which is how Guardar sends its values. Fill opens the closed
    ''' connection and closes it again itself. For an INSERT, Fill runs the statement and the table
    ''' ends up empty.
    ''' </summary>
    Sub CONSULTA(varsql As String)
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
    ''' Returns the form to its hidden, empty state. The link button reveals it again.
    ''' </summary>
    Sub Limpiar()
        TxtFecha.Text = ""
        TxtObs.Text = ""
        TxtProfesional.Text = ""

        TxtObs.Visible = False
        Calendar1.Visible = False
        LblFecha.Visible = False
        LblProfesional.Visible = False
        TxtFecha.Text = ""
        TxtProfesional.Text = ""

        TxtFecha.Visible = False
        TxtProfesional.Visible = False

        ImgBtnGuardar.Visible = False
        BtnCerrar.Visible = False

        LblMsg.Visible = False

    End Sub

    Sub LLenarComboPaciente()
        ' Combo Pacientes
        CONSULTA("SELECT * FROM pacientes ORDER BY nombre ASC")
        ComboPaciente.Items.Clear()
        Dim a As Integer
        ' Looking up the table by datostabla.TableName returns datostabla itself. Each item is
        ' added as text only, so its value equals its text, for example "Ana  Pérez" with two
        ' spaces. That full-name string is what later gets saved.
        For a = 0 To datos.Tables(datostabla.TableName).Rows.Count - 1
            ComboPaciente.Items.Add(datos.Tables(datostabla.TableName).Rows(a).Item("nombre") & "  " & datos.Tables(datostabla.TableName).Rows(a).Item("apellido"))
        Next
    End Sub
    Sub LLenarComboProfesional()
        ' Combo Profesional
        CONSULTA("SELECT * FROM profesionales ORDER BY nombre ASC")
        ComboProfesional.Items.Clear()
        Dim b As Integer
        For b = 0 To datos.Tables(datostabla.TableName).Rows.Count - 1
            ComboProfesional.Items.Add(datos.Tables(datostabla.TableName).Rows(b).Item("nombre") & "  " & datos.Tables(datostabla.TableName).Rows(b).Item("apellido"))
        Next
    End Sub


    ''' <summary>
    ''' The connection string is set on every request, including postbacks, so that any handler can
    ''' query. The dropdowns are filled only on the first load; on postbacks their items come back
    ''' from view state.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' CONEXION REMOTA
        nuevaconexion.ConnectionString = ConfigurationManager.ConnectionStrings("conexion").ConnectionString
        If Not IsPostBack Then

            LLenarComboPaciente()
            LLenarComboProfesional()
            Limpiar()
        End If
    End Sub
    Sub Guardar()
        ' The command is shared with every CONSULTA call, so earlier parameters are cleared before
        ' the insert values are bound.
        comando.Parameters.Clear()
        comando.Parameters.AddWithValue("@estado", TxtEstado.Text)
        comando.Parameters.AddWithValue("@profesional", ComboProfesional.Text)
        comando.Parameters.AddWithValue("@fecha", TxtFecha.Text)
        comando.Parameters.AddWithValue("@paciente", ComboPaciente.Text)
        comando.Parameters.AddWithValue("@obs", TxtObs.Text)
        ' The insert stores the dropdowns' selected text for the professional and the patient, and
        ' the date exactly as it was typed or picked.
        CONSULTA("INSERT INTO observaciones(estado,profesional,fecha, paciente,obs)VALUES(@estado,@profesional, @fecha, @paciente, @obs)")
        ' Clearing the parameters here means later SELECTs run through CONSULTA do not carry these
        ' parameters with them.
        comando.Parameters.Clear()
        LblMsg.Visible = True
        LblMsg.Text = "Datos Almacenados Satisfactoriamente"
    End Sub
    Protected Sub ImgBtnGuardar_Click(sender As Object, e As ImageClickEventArgs) Handles ImgBtnGuardar.Click
        ' The And operator evaluates every condition. TxtEstado is not checked, so an empty estado
        ' is still saved.
        If TxtFecha.Text <> "" And ComboProfesional.Text <> "" And ComboPaciente.Text <> "" And TxtObs.Text <> "" Then

            Guardar()
        Else
            LblMsg.Visible = True
            LblMsg.Text = "Complete los Datos Requeridos"
        End If

    End Sub

    Protected Sub Calendar1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Calendar1.SelectionChanged
        ' SelectedDate is turned into text using the server's current culture format. That text is
        ' what becomes @fecha.
        TxtFecha.Text = Calendar1.SelectedDate
    End Sub

    Protected Sub LinkButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkButton2.Click
        Calendar1.Visible = True
        Calendar1.Visible = True
        ImgBtnGuardar.Visible = True
        BtnCerrar.Visible = True
        TxtObs.Visible = True
        LblFecha.Visible = True
        LblProfesional.Visible = True
        TxtFecha.Visible = True
        TxtProfesional.Visible = True
    End Sub

    Protected Sub ComboProfesional_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboProfesional.SelectedIndexChanged
        ' Because the item values equal their text, this copies the displayed name, for example
        ' "Ana  Pérez".
        TxtProfesional.Text = ComboProfesional.SelectedValue
    End Sub

    Protected Sub BtnCerrar_Click(sender As Object, e As ImageClickEventArgs) Handles BtnCerrar.Click
        Limpiar()
    End Sub
End Class
