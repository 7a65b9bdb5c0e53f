Imports System.Data
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Public Class PerfilRICategoriaRiesgoNivelCuatro
    Inherits BasePage

#Region "Atributos"
    Dim idEstudio As Integer
    Dim idRango As Integer
    Dim idNivel As Integer
    Dim idCategoriaRiesgo As Integer
    Dim idRiesgoAmenazaEstudio As Integer
#End Region

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            If Not IsNothing(Request("IdRango")) Then

                'Se capturan los valores que vienen a partir de la query string
                idRango = Request("IdRango")
                idNivel = Request("IdNivel")

                lblIdNivel.Text = idNivel
                lblIdRango.Text = idRango

                'Se capturan los valores del estudio
                idEstudio = Request("IdEstudio")

                'Se llama al método de negocio encargado de obtener el nombre de la empresa y el estudio
                obtenerNombreEmpresaAndEstudio(idEstudio)

                idRiesgoAmenazaEstudio = Request("IdRiesgoAmenazaEstudio")

                'Se consultan los datos de la categoria y estudio al que pertenece cada amenaza
                ConsultarDatosCategoriaAndEstudio(idRiesgoAmenazaEstudio)

                'Se consultan los identificadores del estudio y la categoria de riesgo seleccionada
                idEstudio = CInt(lblIdEstudio.Text)
                idCategoriaRiesgo = CInt(lblIdCategoriaRiesgo.Text)

                'Consultar amenazas para un rango de perdida y categoria especifica de acuerdo con el estudio seleccionado
                ConsultarAmenazasPorRangoPerdidaAndCategoria(idRango, idNivel, idEstudio, idCategoriaRiesgo)

                'Llenar los datos correspondientes a la categoria de riesgo
                LlenarDatosCategoria(idEstudio, idCategoriaRiesgo)
            End If

            idNivel = lblIdNivel.Text
            idRango = lblIdRango.Text
            idEstudio = lblIdEstudio.Text

        End If
        If Not lblIdNivel.Text = "" Then
            idNivel = lblIdNivel.Text
        End If
        If Not lblIdRango.Text = "" Then
            idRango = lblIdRango.Text
        End If
    End Sub

    ''' <summary>
    ''' Método encargado de obtener el nombre de la empresa y el estudio
    ''' </summary>
    ''' <param name="idEstudio"></param>
    ''' <remarks></remarks>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)

        Dim dataSetEstudio As DsEstudio
        Dim servicioEtapaUno As ISistemaGestionRiesgosEtapaUno

        'Llamar al método de negocio encargado de obtener el nombre de la empresa y el estudio
        servicioEtapaUno = CType(LocalizadorServicios.ObtenerServicio(
                                              LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)

        'Se llena el dataset estudio
        dataSetEstudio = servicioEtapaUno.CargarEstudio(idEstudio)

        'Se obtiene la descripcion del estudio
        lblNombreEstudio.Text = dataSetEstudio.TblEstudio(0).nombreEstudio

        'Se obtiene la descripcion de la empresa
        lblNombreEmpresa.Text = dataSetEstudio.TblEstudio(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' Método que recibe un rango de perdida e identificador de categoria y obtiene el conjunto de las amenazas correspondientes a este rango de perdida y a esta categoria de riesgo
    ''' </summary>
    ''' <param name="idRango"></param>
    ''' <param name="idEstudio"></param>
    ''' <param name="idCategoriaRiesgo"></param>
    ''' <remarks></remarks>
    Private Sub ConsultarAmenazasPorRangoPerdidaAndCategoria(ByVal idRango As Integer,
                                                    ByVal idNivel As Integer,
                                                    ByVal idEstudio As Integer,
                                                    ByVal idCategoriaRiesgo As Integer)

        Dim servicioEtapaDos As ISistemaGestionRiesgosEtapaDos
        Dim objDs As DsRiesgoAmenazaEstudio

        servicioEtapaDos = CType(LocalizadorServicios.ObtenerServicio(
                                                               LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)
        'Llamar al método de negocio que obtiene las amenazas agrupadas por rango de perdida
        objDs = servicioEtapaDos.ConsultarAmenazasPorRangoPerdidaAndCategoria(idRango, idNivel, idEstudio, idCategoriaRiesgo)

        'Se enlaza la fuente de datos obtenida a la vista para ser pintada en pantalla
        gvAmenazasPorRangoPerdida.DataSource = objDs
        gvAmenazasPorRangoPerdida.DataBind()
        gvAmenazasPorRangoPerdida.Visible = True

    End Sub

    ''' <summary>
    ''' Método encargado de consultar el estudio y la categoria de riesgo que se relacionan con una amenaza determinada
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ConsultarDatosCategoriaAndEstudio(ByVal idRiesgoAmenazaEstudio As Integer)

        Dim servicioEtapaDos As ISistemaGestionRiesgosEtapaDos
        Dim objDs As DsRiesgoAmenazaEstudio

        servicioEtapaDos = CType(LocalizadorServicios.ObtenerServicio(
                                                               LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)

        'Llamar al método de negocio que obtiene los identificadores de la categoria de riesgo y estudio
        objDs = servicioEtapaDos.CargarIdentificadoresDeEstudioAndCategoriaRiesgo(idRiesgoAmenazaEstudio)

        'Al valor del label se le asigna el identificador del estudio y la categoria
        lblIdEstudio.Text = objDs.TblRiesgoAmenazaEstudio(0).idEstudio
        lblIdCategoriaRiesgo.Text = objDs.TblRiesgoAmenazaEstudio(0).idCategoriaRiesgo

    End Sub

    ''' <summary>
    ''' Método encargado de llenar los controles correspondientes a los datos de la categoria de riesgo
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LlenarDatosCategoria(ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer)


        Dim servicioEtapaDos As ISistemaGestionRiesgosEtapaDos
        Dim objDs As DsRiesgoAmenazaEstudio

        servicioEtapaDos = CType(LocalizadorServicios.ObtenerServicio(
                                                               LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)

        'Llamar al método de negocio que obtiene los datos correspondientes a la categoria de riesgo
        objDs = servicioEtapaDos.ConsultarDatosCategoriaRiesgo(idEstudio, idCategoriaRiesgo)

        'Llenar los datos generales de la categoria de riesgo
        lblAmenazas.Text = objDs.TblRiesgoAmenazaEstudio(0).TotalAmenazas
        lblCategoria.Text = objDs.TblRiesgoAmenazaEstudio(0).descripcionCategoria
        lblRiesgoInherente.Text = objDs.TblRiesgoAmenazaEstudio(0).RInherente
        lblSignificadoRiesgo.Text = objDs.TblRiesgoAmenazaEstudio(0).significadoRiesgo

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click

        idRiesgoAmenazaEstudio = Request("IdRiesgoAmenazaEstudio")

        Response.Redirect("PerfilRICategoriaRiesgoNivelTres.aspx?IdRiesgoAmenazaEstudio=" & idRiesgoAmenazaEstudio & "&IdNivel=" & idNivel)

    End Sub

End Class
