Imports Com.Alvozo.Comunes
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Public Class SeleccionarMetPriorizacionCRiesgos
    Inherits BasePage

    'Declacion de Variables privadas
    Dim idEmpresa As Integer
    Dim idEstudio As Integer

    ''' <summary>
    ''' Método que se ejecuta siempre cuando se presenta la página por el servidor
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Not IsPostBack Then

            'Se recupera los parámetros enviados del formulario anterior
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
            End If

            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = Request("IdEstudio")
                obtenerNombreEmpresaAndEstudio(idEstudio)
            End If

            'Se almacenan los valores recuperados en los control label, con la finalidad de poder seguir utilizando 
            'esta valor en las siguientes visitas del formulario 
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudio.Text = Request("IdEstudio")

        End If

        'Se recupera de los label los valores de las llaves primarias del estudio 
        If (lblIdEmpresa.Text <> "") Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If (lblIdEstudio.Text <> "") Then
            idEstudio = lblIdEstudio.Text
        End If

        habilitarControles()

    End Sub

    Public Function habilitarControles()
        Dim sesionActual As Sesion = Session(WebCambios.DATOS_SESION)

        If sesionActual.IdPerfil = 6 Then
            ControlesExcluidosReadOnly.Add(btnAceptar)
            ControlesExcluidosReadOnly.Add(rblMetodoPriorizacion)
        End If

        Return ControlesExcluidosReadOnly
    End Function

    ''' <summary>
    ''' obtenerNombreEmpresaAndEstudio(idEstudio As Integer)
    ''' </summary>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim datosEstudio As DsEstudio
        Dim servicio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio( _
                                                LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        'Se obtienes los datos del estudio 
        datosEstudio = servicio.CargarEstudio(idEstudio)

        'Se almacena el nombre de la empresa
        lblNombreEstudio.Text = datosEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = datosEstudio.TblEstudio(0).nombreEmpresa

        'Se verifica si el estudio paso de la pestana valorar riesgos potenciales 
        'y el rigor de los datos (evaluacionDelphy) no se encuentra null,
        'entonces se verifica el metodo de priorización y se inicia la pestaña de priorización
        If Not (datosEstudio.TblEstudio(0).IsevaluacionDelphyNull) Then

            Me.rblMetodoPriorizacion.SelectedValue = IIf(datosEstudio.TblEstudio(0).evaluacionDelphy = True, 1, 2)

        End If


    End Sub


    ''' <summary>
    ''' btnAceptar_Click(sender As Object, e As System.EventArgs)
    ''' </summary>
    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click

        If (Me.rblMetodoPriorizacion.SelectedValue = 1) Then

            Me.Response.Redirect("MetodoDelphy.aspx?IdEstudio=" & idEstudio & "&IdEmpresa=" & idEmpresa)

        ElseIf (Me.rblMetodoPriorizacion.SelectedValue = 2) Then

            Me.Response.Redirect("MetodoChurmanAckoff.aspx?IdEstudio=" & idEstudio & "&IdEmpresa=" & idEmpresa)

        End If

    End Sub

    ''' <summary>
    ''' btnCancelar_Click(sender As Object, e As System.EventArgs)
    ''' </summary>
    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click

        Me.Response.Redirect("ValorarRiesgosPotenciales.aspx?IdEstudio=" & idEstudio & "&IdEmpresa=" & idEmpresa)

    End Sub

End Class
