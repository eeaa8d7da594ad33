Imports Xunit

''' <summary>Log-in on the home page and the master's menus.</summary>
Public Class SitioTests
    Private ReadOnly web As New Navegador()

    ''' <summary>
    ''' Only resets and does not log in, because each test logs in with its own credentials.
    ''' </summary>
    Public Sub New()
        Navegador.Reiniciar()
    End Sub

    <Fact>
    Public Sub IngresarMuestraUsuarioYGrupo()
        web.Ingresar("admin", "clave")
        Assert.EndsWith("/PaginaPrincipal.aspx", web.Direccion.AbsolutePath)
        Assert.Equal("admin", web.Texto("LblRutUsuario"))
        Assert.Equal("Admin", web.Texto("Label3"))
        ' A second Navegador logs in as secretaria, but the first still shows admin, so one
        ' browser's log-in does not change another's session.
        Dim otro As New Navegador()
        otro.Ingresar("secretaria", "clave")
        web.Abrir("PaginaPrincipal.aspx")
        Assert.Equal("admin", web.Texto("LblRutUsuario"))
    End Sub

    <Fact>
    Public Sub ClaveIncorrectaOVaciaDaMensaje()
        web.Ingresar("admin", "otra")
        Assert.Equal("Usuario o Contraseña Incorrectos", web.Texto("LblMsg"))
        ' A case and accent variant of the right password is still rejected.
        web.Ingresar("admin", "CLÁVE")
        Assert.Equal("Usuario o Contraseña Incorrectos", web.Texto("LblMsg"))
        ' An empty password gets its own message, distinct from a wrong one.
        web.Ingresar("admin", "")
        Assert.Equal("Ingrese Usuario y Contraseña", web.Texto("LblMsg"))
    End Sub

    <Fact>
    Public Sub MenusSiguenPrivilegios()
        web.Ingresar("secretaria", "clave")
        Assert.False(web.Deshabilitado("ComboPacientes"))
        Assert.False(web.Deshabilitado("ComboWeb"))
        Assert.True(web.Deshabilitado("ComboObs"))
        Assert.True(web.Deshabilitado("ComboSeguridad"))
        ' The privilege change takes effect on the next page load without logging in again.
        Navegador.Ejecutar("UPDATE privilegios SET seguridad = 'Sí' WHERE grupo = 'Secretaria'")
        web.Abrir("PaginaPrincipal.aspx")
        Assert.False(web.Deshabilitado("ComboSeguridad"))
    End Sub

    <Fact>
    Public Sub MenuEImagenLlevanASusPaginas()
        web.Ingresar("admin", "clave")
        web.ElegirYEnviar("ComboPacientes", "Nuevo Paciente")
        Assert.EndsWith("/EntradaPrincipal.aspx", web.Direccion.AbsolutePath)
        web.Abrir("PaginaPrincipal.aspx")
        ' The patients image on the main page lands on WebForm1.aspx.
        web.Imagen("ImgVerPacientes")
        Assert.EndsWith("/WebForm1.aspx", web.Direccion.AbsolutePath)
    End Sub
End Class
