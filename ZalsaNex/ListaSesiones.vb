' Keeps the in-memory registry of logged-in sessions and decides whether a new one fits the
' licence limit. One shared instance holds a Hashtable keyed by tenant, which is 0 for all
' sessions in ModoLicenciamiento and the session's IdEmpresa otherwise, each mapping login to
' Sesion. RegistrarSesion first asks AlcanzaLicenciaParaRegistrarSesion, which compares the
' tenant's count with a limit taken from the numLics application value, from SesionesEmpresas per
' company, or a fixed 1 for ModoConsultaWeb. The mode is reread from the Arr app setting on each
' call.
Imports System.Configuration

Public Class ListaSesiones

    Private sesiones As Hashtable

    Private Shared instance As ListaSesiones = Nothing

    Private Sub New()
        sesiones = New Hashtable()
    End Sub

    ''' <summary>
    ''' Created on first call; all callers share this one registry.
    ''' </summary>
    Public Shared Function getInstance() As ListaSesiones
        If IsNothing(instance) Then
            instance = New ListaSesiones
        End If
        Return instance
    End Function

    Public Sub RegistrarSesion(ByVal sesion As Sesion)

        Dim idTenant As Integer
        Dim modoActual As ModoLicencia = ObtenerModoLicencia()

        If modoActual = ModoLicencia.ModoLicenciamiento Then
            idTenant = 0
        Else
            idTenant = sesion.IdEmpresa
        End If

        ' When the limit is reached the session is not registered and this method gives the caller
        ' no indication.
        If AlcanzaLicenciaParaRegistrarSesion(sesion) Then
            If Not sesiones.ContainsKey(idTenant) Then
                sesiones.Add(idTenant, New Dictionary(Of String, Sesion))
            End If
            Dim ses As Dictionary(Of String, Sesion) = sesiones.Item(idTenant)

            If Not ses.ContainsKey(sesion.Login) Then
                ses.Add(sesion.Login, sesion)
            Else
                'Se actualiza la sesion ---------------------------------------------------
                Dim s As Sesion = ses.Item(sesion.Login)
                ' A second login with the same name replaces the stored Sesion and flags the
                ' previous object with Logout, which any other holder of that object will see.
                s.Logout = True
                ses.Item(sesion.Login) = sesion
                '--------------------------------------------------------------------------
            End If
        End If
    End Sub

    Public Sub DesregistrarSesion(ByVal sesion As Sesion)
        Dim id As Integer
        Dim modoActual As ModoLicencia = ObtenerModoLicencia()

        If modoActual = ModoLicencia.ModoLicenciamiento Then
            id = 0
        Else
            id = sesion.IdEmpresa
        End If

        ' A missing tenant or login is ignored, so unregistering twice has no effect.
        If sesiones.ContainsKey(id) Then
            Dim ses As Dictionary(Of String, Sesion) = sesiones.Item(id)

            If ses.ContainsKey(sesion.Login) Then
                ses.Remove(sesion.Login)
            End If
        End If
    End Sub

    Public Enum ModoLicencia
        ModoArriendo = 0
        ModoLicenciamiento = 1
        ModoConsultaWeb = 2
    End Enum

    Public Function ObtenerModoLicencia() As ModoLicencia
        ' Setting values do not follow the enum numbers: "0" gives ModoLicenciamiento (1) and "1"
        ' gives ModoArriendo (0); any other or missing value matches no case and the function
        ' returns the default 0, ModoArriendo.
        Select Case ConfigurationManager.AppSettings("Arr")
            Case "0"
                Return ModoLicencia.ModoLicenciamiento
            Case "1"
                Return ModoLicencia.ModoArriendo

            Case "2"
                Return ModoLicencia.ModoConsultaWeb
        End Select
    End Function

    ''' <summary>
    ''' Returned as Object, so the comparisons with this value in AlcanzaLicenciaParaRegistrarSesion
    ''' are late-bound.
    ''' </summary>
    Private Function ObtenerMaxNumeroSesionesConcurrentes(ByVal idEmpresa As Integer) As Object
        Dim modoActual As ModoLicencia = ObtenerModoLicencia()
        Select Case modoActual
            Case ModoLicencia.ModoLicenciamiento
                Return ObtenerNumeroLicencias()
            Case ModoLicencia.ModoArriendo
                Return ObtenerNumeroLicencias(idEmpresa)
            Case ModoLicencia.ModoConsultaWeb
                Return 1
        End Select
    End Function

    Private Function ObtenerNumeroLicencias() As Integer
        Dim httpContext As System.Web.HttpContext = System.Web.HttpContext.Current
        Dim num As Integer = 0
        ' numLics is written by ManejadorLlave.Licenciar; when it is absent or not numeric the
        ' limit is 0, which blocks every registration in ModoLicenciamiento.
        If Integer.TryParse(httpContext.Application.Item("numLics"), num) Then
            Return num
        End If
        Return 0
    End Function

    Private Function ObtenerNumeroLicencias(ByVal idEmpresa As Integer) As Integer

        Dim sesEmpresas As SesionesEmpresas = SesionesEmpresas.getInstance()
        Return sesEmpresas.ObtenerValorEmpresa(idEmpresa)

    End Function

    Public Function AlcanzaLicenciaParaRegistrarSesion(ByVal sesion As Sesion) As Boolean

        Dim modoActual As ModoLicencia = ObtenerModoLicencia()
        ' In ModoArriendo, profile 1 bypasses the limit entirely.
        If modoActual = ModoLicencia.ModoArriendo And sesion.IdPerfil = 1 Then
            Return True
        End If

        Dim idTenant As Integer
        If modoActual = ModoLicencia.ModoLicenciamiento Then
            idTenant = 0
        Else
            idTenant = sesion.IdEmpresa
        End If

        If sesiones.ContainsKey(idTenant) Then
            Dim listaSes As Dictionary(Of String, Sesion) = sesiones.Item(idTenant)
            ' Strict less-than: with a limit of 5 and 5 sessions already registered, a sixth is
            ' refused.
            If listaSes.Count < ObtenerMaxNumeroSesionesConcurrentes(idTenant) Then
                Return True

            End If
            Return False
        Else
            ' A tenant with no entry yet is admitted when its limit is positive; with a limit of 0
            ' no branch returns and the function yields the Boolean default False.
            If ObtenerMaxNumeroSesionesConcurrentes(idTenant) > 0 Then
                Return True
            End If
        End If

    End Function

End Class
