' Shows, for one organizational area of a risk study, the threats rated within a chosen loss range
' and level, along with the area's summary and the company and study names. On first load it reads
' the range, level, study and study-threat-area ids from the request. It looks up the study and
' area ids from the study-threat-area record, then fills the grid, the area labels and the names,
' in that order. Hidden labels keep the level, study and area ids. Page_Load reads the level and
' range back from labels on every request.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Public Class PerfilRIAreaOrganizacionalNivelCuatro
    Inherits BasePage

    ''' <summary>
    ''' Integer fields start at zero on each request, so only values kept in labels or the request
    ''' reach event handlers after a postback.
    ''' </summary>
    Dim idEstudio As Integer
    Dim idRango As Integer
    Dim idNivel As Integer
    Dim idArea As Integer

    Dim idEstudioAmenazaArea As Integer


#Region "Métodos Eventos"

    'Permite cargar por primera vez la pantalla PerfilRIAreaOrganizacionalNivelCuatro.aspx
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


        If Not IsPostBack Then
            ' inicializar, setear, llamar y consultar todos los datos
            If Not IsNothing(Request("IdRango")) Then

                ' CType throws if IdRango is present but not numeric; the other request values are
                ' converted without a presence check.
                idRango = CType(Request("IdRango"), Integer)

                idNivel = CType(Request("IdNivel"), Integer)
                ' Writing the level into a label lets it survive postbacks, where btnVolver_Click
                ' needs it.
                lblIdNivel.Text = idNivel

                ' This query-string value is replaced a few lines below by the study id read from
                ' the study-threat-area record.
                idEstudio = CInt(Request("IdEstudio"))

                idEstudioAmenazaArea = CInt(Request("IdEstudioAmenazaArea"))
                ' Must run before the next two assignments, because it is what fills lblIdEstudio
                ' and lblIdArea.
                ConsultarDatosAreaAndEstudio(idEstudioAmenazaArea)

                idEstudio = lblIdEstudio.Text
                idArea = lblIdArea.Text

                ' Uses the ids resolved from the record, not the raw query-string study id.
                ConsultarAmenazasPorRangoPerdidaAndArea(idRango, idNivel, idEstudio, idArea)

                LlenarDatosArea(idEstudio, idArea)

                obtenerNombreEmpresaAndEstudio(idEstudio)

            End If
            idNivel = Me.lblIdNivel.Text
        End If

        ' Runs on every request, including postbacks, so idNivel is restored from the label before
        ' any click handler runs.
        If Not Me.lblIdNivel.Text = "" Then
            idNivel = CType(Me.lblIdNivel.Text, Integer)
        End If

        If Not Me.lblIdRango.Text = "" Then
            idRango = CType(Me.lblIdRango.Text, Integer)
        End If

    End Sub


#End Region

#Region "Métodos Invocar Lógica Negocio"

    ''' <summary>
    ''' Obtiene codigo y nombre de la empresa, tambien el nombre del estudio
    ''' </summary>
    ''' <param name="idEstudio"></param>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        ' The service is fetched by key and cast; a service of another type makes CType throw.
        Dim sistemaGestionRiesgosEtapaUno As ISistemaGestionRiesgosEtapaUno = _
           CType(LocalizadorServicios.ObtenerServicio _
           (LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)

        Dim dsEstudio As DsEstudio = sistemaGestionRiesgosEtapaUno.CargarEstudio(idEstudio)
        ' Only the first row is read, so an empty result makes this line throw.
        Me.lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        Me.lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' Consulta amenazaArea junto con su calificacion por rango de perdida
    ''' </summary>
    ''' <param name="idRango"></param>
    ''' <param name="idNivel"></param>
    ''' <param name="idEstudio"></param>
    ''' <param name="idArea"></param>
    Private Sub ConsultarAmenazasPorRangoPerdidaAndArea(ByVal idRango As Integer, _
                                                    ByVal idNivel As Integer, _
                                                    ByVal idEstudio As Integer, _
                                                    ByVal idArea As Integer)
        Dim sistemaGestionRiesgosEtapaDos As ISistemaGestionRiesgosEtapaDos = CType(LocalizadorServicios.ObtenerServicio _
                     (LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)

        Dim dsEstudioAmenazaArea As DsEstudioAmenazaArea = _
         sistemaGestionRiesgosEtapaDos.ConsultarAmenazasPorRangoPerdidaAndArea(idRango, idNivel, idEstudio, idArea)

        ' Binding the whole dataset makes the grid show its first table.
        gvAmenazasPorRangoPerdida.DataSource = dsEstudioAmenazaArea
        gvAmenazasPorRangoPerdida.DataBind()
        gvAmenazasPorRangoPerdida.Visible = True

    End Sub

    ''' <summary>
    ''' Cargar en caso de venir del grilla de areas los identificadores de estudio y area organizacional
    ''' </summary>
    Public Sub ConsultarDatosAreaAndEstudio(ByVal idEstudioAmenazaArea As Integer)

        Dim sistemaGestionRiesgosEtapaDos As ISistemaGestionRiesgosEtapaDos = CType(LocalizadorServicios.ObtenerServicio _
                                        (LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)

        Dim dsEstudioAmenazaArea As DsEstudioAmenazaArea = sistemaGestionRiesgosEtapaDos.CargarIdentificadoresDeEstudioAndAreaOrganizacional(idEstudioAmenazaArea)
        ' These label values are later converted back to Integer in Page_Load.
        lblIdEstudio.Text = dsEstudioAmenazaArea.TblEstudioAmenazaArea(0).idEstudio
        lblIdArea.Text = dsEstudioAmenazaArea.TblEstudioAmenazaArea(0).idArea

    End Sub

    ''' <summary>
    ''' Llena los datos que muestra el area seleccionada de la grilla de areas
    ''' </summary>
    Private Sub LlenarDatosArea(ByVal idEstudio As Integer, ByVal idArea As Integer)

        Dim sistemaGestionRiesgosEtapaDos As ISistemaGestionRiesgosEtapaDos = CType(LocalizadorServicios.ObtenerServicio _
                                        (LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)

        Dim dsEstudioAmenazaArea As DsEstudioAmenazaArea = sistemaGestionRiesgosEtapaDos.ConsultarDatosArea(idEstudio, idArea)
        ' Each label takes its value from the first row only; no other rows are read.
        lblAmenazas.Text = dsEstudioAmenazaArea.TblEstudioAmenazaArea(0).totalAmenazas
        lblArea.Text = dsEstudioAmenazaArea.TblEstudioAmenazaArea(0).nombreArea
        lblRiesgoInherente.Text = dsEstudioAmenazaArea.TblEstudioAmenazaArea(0).RiesgoInherente
        lblSignificadoRiesgo.Text = dsEstudioAmenazaArea.TblEstudioAmenazaArea(0).significadoRiesgo
    End Sub

#End Region

#Region "Métodos Privados Eventos"

    'Permite volver a la pantalla PerfilRIAreaOrganizacionalNivelTres.aspx
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click

        ' The lookup ignores case, so it finds the IdEstudioAmenazaArea sent on entry. If the
        ' value is absent, CInt of Nothing gives 0.
        idEstudioAmenazaArea = CInt(Request("idEstudioAmenazaArea"))
        ' idNivel here is the value Page_Load restored from lblIdNivel during this postback.
        Response.Redirect("PerfilRIAreaOrganizacionalNivelTres.aspx?IdEstudioAmenazaArea=" & idEstudioAmenazaArea & "&IdNivel=" & idNivel)

    End Sub

#End Region


End Class
