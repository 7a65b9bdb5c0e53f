Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos

Public Class SeleccionarReporteRI
    Inherits BasePage
    Private idEmpresa As Integer
    Private idEstudio As Integer

    ''' <summary>
    ''' This follows the same pattern as the profile page: query string on the first load, hidden
    ''' labels on postbacks, and 0 when a label is empty.
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        If (Not IsPostBack) Then
            If (Not IsNothing(Request("IdEmpresa"))) Then
                idEmpresa = Request("IdEmpresa")
            End If
            If (Not IsNothing(Request("IdEstudio"))) Then
                idEstudio = Request("IdEstudio")
                obtenerNombreEmpresaAndEstudio(idEstudio)
            End If
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudio.Text = Request("IdEstudio")
        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdEstudio.Text <> "" Then
            idEstudio = lblIdEstudio.Text
        End If

        habilitarControles()
    End Sub

    ''' <summary>
    ''' Runs on every load. When the session profile is 6, it adds btnAceptar and rblReporteRI to
    ''' ControlesExcluidosReadOnly; for any other profile the list is left unchanged. The function
    ''' has no As clause, so it returns Object.
    ''' </summary>
    Public Function habilitarControles()
        ' Requires a Sesion stored under WebCambios.DATOS_SESION; if the entry is missing, sesion
        ' is Nothing and reading IdPerfil throws.
        Dim sesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        If (sesion.IdPerfil = 6) Then
            ControlesExcluidosReadOnly.Add(btnAceptar)
            ControlesExcluidosReadOnly.Add(rblReporteRI)
        End If
        Return ControlesExcluidosReadOnly
    End Function


    'Carga los nombres de la empresa y estudio de al parte de arriba antes de los botones de cada estudio
    Protected Sub obtenerNombreEmpresaAndEstudio(idEstudio As Integer)
        Dim ctrGestorRiesgos As ISistemaGestionRiesgosEtapaUno
        ctrGestorRiesgos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dtsEstudios As DsEstudio
        dtsEstudios = ctrGestorRiesgos.CargarEstudio(idEstudio)
        lblNombreEstudio.Text = dtsEstudios.TblEstudio.Item(0).nombreEstudio
        lblNombreEmpresa.Text = dtsEstudios.TblEstudio.Item(0).nombreEmpresa
    End Sub

    Protected Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        Dim respuesta As String
        respuesta = rblReporteRI.SelectedValue
        ' Options 1 to 3 open the same listing page with VistaReporte equal to the choice, and
        ' option 4 opens a separate report. Any other value, including an empty selection, does
        ' nothing and leaves the page in place.
        If (respuesta = CStr(1)) Then
            Response.Redirect("ListarElementosReporteRI.aspx?IdEstudio=" & idEstudio & "&VistaReporte=1")
        ElseIf (respuesta = CStr(2)) Then
            Response.Redirect("ListarElementosReporteRI.aspx?IdEstudio=" & idEstudio & "&VistaReporte=2")
        ElseIf (respuesta = CStr(3)) Then
            Response.Redirect("ListarElementosReporteRI.aspx?IdEstudio=" & idEstudio & "&VistaReporte=3")
        ElseIf (respuesta = CStr(4)) Then
            Response.Redirect("ReportesRiesgoInherenteAmenaza.aspx?IdEstudio=" & idEstudio)
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to btnVolver.
    ''' </summary>
    Protected Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        Response.Redirect("ValorarRiesgosPotenciales.aspx" & "?IdEstudio=" & idEstudio & "&IdEmpresa=" & idEmpresa)
    End Sub

End Class
