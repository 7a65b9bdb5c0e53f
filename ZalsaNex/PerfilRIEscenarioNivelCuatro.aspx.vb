Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.HttpRequest
Imports System.Web.HttpServerUtility
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Partial Class PerfilRIEscenarioNivelCuatro
    Inherits BasePage

    Private idEstudio As Integer
    Private idRango As Integer
    Private idNivel As Integer
    Private idEscenario As Integer
    Private idEstudioAmenazaEscenario As Integer

#Region "PageEvent"

    ''' <summary>
    ''' Page load
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Data is loaded only on the first request; the labels keep their text across postbacks,
        ' while the private fields start at zero on every request.
        If Not IsPostBack Then
            If Not IsNothing(Request("IdRango")) Then
                ' A non-numeric query value fails the implicit conversion to Integer.
                idRango = Request("IdRango")
                idNivel = Request("IdNivel")
                lblIdNivel.Text = idNivel
                idEstudio = Request("IdEstudio")
                idEstudioAmenazaEscenario = Request("IdEstudioAmenazaEscenario")
                Me.ConsultarDatosEscenarioAndEstudio(idEstudioAmenazaEscenario)
                ' The study and scenario ids come from the labels just filled by
                ' ConsultarDatosEscenarioAndEstudio, so this step must follow that call and
                ' replaces the IdEstudio read from the query string.
                idEstudio = CInt(lblIdEstudio.Text)
                idEscenario = CInt(lblIdEscenario.Text)
                Me.ConsultarAmenazasPorRangoPerdidaAndEscenario(idRango, idNivel, idEstudio, idEscenario)
                Me.LlenarDatosEscenario(idEstudio, idEscenario)
                Me.obtenerNombreEmpresaAndEstudio(idEstudio)
            End If
            idNivel = lblIdNivel.Text
        End If
        ' Restores the level from its label on every request, so click handlers see the value
        ' after a postback.
        If lblIdNivel.Text <> "" Then
            idNivel = lblIdNivel.Text
        End If

        If lblIdRango.Text <> "" Then
            idRango = lblIdRango.Text
        End If

    End Sub
#End Region

#Region "Metodos privados"

    ''' <summary>
    ''' Método encargado de cargar el nombre de la empresa y el estudio
    ''' </summary>
    ''' <param name="idEstudio"></param>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        'creamos la variable para llenar los datos del DataSet
        Dim dataSet As DsEstudio
        'se instancia el servicio a utilizar
        Dim servicio As ISistemaGestionRiesgosEtapaUno = _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        dataSet = servicio.CargarEstudio(idEstudio)
        ' Only the first row of the study is used for both names.
        lblNombreEstudio.Text = dataSet.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dataSet.TblEstudio(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Consultar id de empresa, estudio y escenario
    ''' </summary>
    ''' <param name="idEstudioAmenazaEscenario"></param>
    Public Sub ConsultarDatosEscenarioAndEstudio(ByVal idEstudioAmenazaEscenario As Integer)
        'se necesita una instancia del Servicio
        Dim servicio As ISistemaGestionRiesgosEtapaDos = _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim dataSet As DsEstudioAmenazaEscenario
        dataSet = servicio.CargarIdentificadoresDeEstudioAndEscenario(idEstudioAmenazaEscenario)
        ' Only the first row is read; an empty result raises an exception here.
        lblIdEstudio.Text = dataSet.TblEstudioAmenazaEscenario(0).idEstudio
        lblIdEscenario.Text = dataSet.TblEstudioAmenazaEscenario(0).idEscenario
    End Sub

    ''' <summary>
    ''' Consultar el nombre del escenario, la cantidad de amenazas, riesgo inherente del escenario y el significado de Riesgo
    ''' </summary>
    ''' <param name="idEstudio"></param>
    ''' <param name="idEscenario"></param>
    Private Sub LlenarDatosEscenario(ByVal idEstudio As Integer, ByVal idEscenario As Integer)

        'se necesita una instancia del Servicio
        Dim servicio As ISistemaGestionRiesgosEtapaDos = _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        Dim dataSet As DsEstudioAmenazaEscenario
        dataSet = servicio.ConsultarDatosEscenario(idEstudio, idEscenario)
        ' Only the first row is used; the count, description, risk and meaning all come from that
        ' row.
        lblAmenazas.Text = dataSet.TblEstudioAmenazaEscenario(0).TotalAmenazas
        lblEscenario.Text = dataSet.TblEstudioAmenazaEscenario(0).descripcionEscenario
        lblRiesgoInherente.Text = dataSet.TblEstudioAmenazaEscenario(0).RiesgoInherente
        lblSignificadoRiesgo.Text = dataSet.TblEstudioAmenazaEscenario(0).significadoRiesgo
    End Sub

    ''' <summary>
    ''' Consultar amenazas por rango de perdida y por el escenario que se ha seleccionado
    ''' </summary>
    ''' <param name="idRango"></param>
    ''' <param name="idNivel"></param>
    ''' <param name="idEstudio"></param>
    ''' <param name="idEscenario"></param>
    Private Sub ConsultarAmenazasPorRangoPerdidaAndEscenario(ByVal idRango As Integer, ByVal idNivel As Integer, ByVal idEstudio As Integer, ByVal idEscenario As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaDos = _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim dataSetAmenazas As DsEstudioAmenazaEscenario
        dataSetAmenazas = servicio.ConsultarAmenazasPorRangoPerdidaAndEscenario(idRango, idNivel, idEstudio, idEscenario)
        'Se le indica que datos busca tomar el GrdiView
        gvAmenazasPorRangoPerdida.DataSource = dataSetAmenazas
        'Enlace de datos con GridView
        gvAmenazasPorRangoPerdida.DataBind()
        gvAmenazasPorRangoPerdida.Visible = True
    End Sub
#End Region

#Region "ClickEvent"
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' The query string of the first request is still present on postback, so the id is read
        ' again from it.
        idEstudioAmenazaEscenario = Request("IdEstudioAmenazaEscenario")
        ' The idNivel used here was restored from lblIdNivel in Page_Load, which runs before this
        ' handler.
        Response.Redirect("PerfilRIEscenarioNivelTres.aspx?IdEstudioAmenazaEscenario=" & idEstudioAmenazaEscenario & "&IdNivel=" & idNivel)
    End Sub

#End Region
End Class
