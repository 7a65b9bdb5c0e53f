Imports System.Web.UI.WebControls
Imports System.Globalization
Imports System.IO
Imports System.Configuration

''' <summary>
''' Shared helpers for the web pages: they convert strings to and from dates and decimals using
''' fixed patterns (mostly the es-CO culture), wrap parsing so that failures become False, add a
''' blank first entry to dropdowns, and save or delete uploaded files in a folder named in app
''' settings. The validation methods simply call the matching parse method and catch its exception,
''' so their rules stay in step with the parsers.
''' </summary>
Public Class WebCambios

    ''' <summary>
    ''' Session key under which the current Sesion object is stored; the site map provider reads it
    ''' to decide which pages a user may reach.
    ''' </summary>
    Public Shared DATOS_SESION As String = "DATOS_SESION"
    Public Const OBSERVADOR As Integer = Perfil.Observador
    Public Const USUARIO_FUNCIONARIO As Integer = Perfil.UsuarioFuncionario

    ''' <summary>The profile ids (Perfil) under the name some pages use.</summary>
    Public MustInherit Class Perfiles
        Inherits Perfil
    End Class

    Private Shared rutaConfigurada As String = ConfigurationManager.AppSettings("CarpetaCargaMasiva")
    ''' <summary>
    ''' Resolved once, when the class is first used, through the current request's MapPath, so that
    ''' first use must happen inside an HTTP request.
    ''' </summary>
    Private Shared rutaPlantillas As String = System.Web.HttpContext.Current.Server.MapPath(rutaConfigurada)

    Public Shared Function adicionaVacioADropDown(ByVal drp As DropDownList) As DropDownList
        Dim vacio As New ListItem("", "")
        drp.Items.Insert(0, vacio)
        Return drp
    End Function

    Public Shared Function ObtenerCadenaComoFecha(ByVal cadena As String) As DateTime
        ' AM and PM are rewritten to the dotted form so the tt designator can match under es-CO;
        ' the second pattern accepts 24-hour times with no designator.
        Return DateTime.ParseExact(cadena.Replace("AM", "A.M.").Replace("PM", "P.M."), New String() {"dd/MM/yyyy hh:mm:ss tt", "dd/MM/yyyy HH:mm:ss"}, CultureInfo.GetCultureInfo("es-CO"), DateTimeStyles.None)
    End Function

    Public Shared Function ObtenerFechaNula() As DateTime
        ' Fixed sentinel date that stands for an empty date.
        Return DateTime.ParseExact("1900/01/01", "yyyy/MM/dd", CultureInfo.GetCultureInfo("es-CO"))
    End Function

    Public Shared Function FechaSinHoraEsValida(ByVal fecha As String) As Boolean
        Try
            ' Only whether an exception is thrown matters: any parse failure, including a Nothing
            ' string, gives False.
            ObtenerCadenaComoFechaSinHora(fecha)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


    Public Shared Function ObtenerFechaComoCadena(ByVal fecha As DateTime) As String
        If IsNothing(fecha) Then Return ""
        ' Uses the current thread culture, then turns lowercase dotted designators back into AM
        ' and PM, the reverse of what ObtenerCadenaComoFecha rewrites.
        Return fecha.ToString("dd/MM/yyyy hh:mm:ss tt").Replace("a.m.", "AM").Replace("p.m.", "PM")
    End Function

    Public Shared Function ObtenerCadenaComoFechaSinHora(ByVal cadena As String) As DateTime
        Return DateTime.ParseExact(cadena, "dd/MM/yyyy", CultureInfo.GetCultureInfo("es-CO"))
    End Function

    Public Shared Function ObtenerFechaComoCadenaSinHora(ByVal fecha As DateTime) As String
        If IsNothing(fecha) Then Return ""
        Return fecha.ToString("dd/MM/yyyy", CultureInfo.GetCultureInfo("es-CO"))
    End Function

    Public Shared Function ObtenerFechaActual() As DateTime
        Return Now
    End Function
    Public Shared Sub LlenarDatosAuditoria(ByVal Ds As Data.DataSet)
    End Sub

    Public Shared Function ObtenerDecimalComoCadena(ByVal numero As Decimal) As String
        Return numero.ToString
    End Function

    Public Shared Function ObtenerCadenaComoDecimal(ByVal cadena As String) As Decimal
        ' Float allows whitespace, a sign, a decimal point and an exponent but no thousands
        ' separators, and the separators follow the current culture.
        Return Decimal.Parse(cadena, NumberStyles.Float)
    End Function

    Public Shared Function DecimalEsValido(ByVal cadena As String) As Boolean
        Try
            ObtenerCadenaComoDecimal(cadena)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


    Public Shared Function NumeroCaracteresEsValido(ByVal numeroCaracter As Integer, ByVal maximoCaracter As Integer) As Boolean
        Try
            ' Gives True only when the maximum strictly exceeds the count; otherwise the function
            ' falls through to its default of False.
            If (maximoCaracter > numeroCaracter) Then
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function


    Public Shared Function GuardarArchivoTemporal(ByVal file As FileUpload, Optional ByVal rand As Boolean = True) As String
        Dim uniqueRand As String = ""
        If rand Then
            Dim rnd As New Random()
            ' A random prefix from 0 to 999999 is placed directly before the file name to make
            ' name clashes between uploads less likely.
            Dim uniqueInt As Integer = rnd.Next(1000000)
            uniqueRand = uniqueInt.ToString
        End If
        ' Path.GetFileName drops any directory part that the client sent with the file name.
        Dim nombreCompleto As String = rutaPlantillas & "\" & uniqueRand & Path.GetFileName(file.FileName)
        file.SaveAs(nombreCompleto)
        Return nombreCompleto
    End Function

    Public Shared Sub BorrarArchivoTemporal(ByVal nombreCompleto As String)
        ' Expects the full path that GuardarArchivoTemporal returned.
        File.Delete(nombreCompleto)
    End Sub

End Class
