''' <summary>
''' Values that one page sets and another reads, kept in the session of the user who set them.
''' </summary>
Module Module1
    ''' <summary>
    ''' Each property reads and writes the session entry keyed by its own name, so the module's
    ''' shared members still hold separate values for each user's session.
    ''' </summary>
    Public Property RutPaciente As String
        Get
            ' A key that was never set reads back as Nothing. The Object from Session is converted
            ' to String implicitly, and outside a web request HttpContext.Current is Nothing, so
            ' this throws.
            Return System.Web.HttpContext.Current.Session("RutPaciente")
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session("RutPaciente") = value
        End Set
    End Property
    Public Property RutProfesional As String
        Get
            Return System.Web.HttpContext.Current.Session("RutProfesional")
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session("RutProfesional") = value
        End Set
    End Property
    Public Property NomProfesional As String
        Get
            Return System.Web.HttpContext.Current.Session("NomProfesional")
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session("NomProfesional") = value
        End Set
    End Property
    ''' <summary>
    ''' Mes is stored as text with no check, so readers must parse or validate it themselves. The
    ''' same holds for Año.
    ''' </summary>
    Public Property Mes As String
        Get
            Return System.Web.HttpContext.Current.Session("Mes")
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session("Mes") = value
        End Set
    End Property
    Public Property Año As String
        Get
            Return System.Web.HttpContext.Current.Session("Año")
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session("Año") = value
        End Set
    End Property
    ''' <summary>
    ''' Like the others, this only works during a request with session state enabled.
    ''' </summary>
    Public Property RutUsuario As String
        Get
            Return System.Web.HttpContext.Current.Session("RutUsuario")
        End Get
        Set(value As String)
            System.Web.HttpContext.Current.Session("RutUsuario") = value
        End Set
    End Property

End Module
