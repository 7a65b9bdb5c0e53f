Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Resources

Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.Reportes

Partial Public Class HistoricoMonitoreo

    Inherits BasePage


    ''' <summary>
    ''' Variables globales
    ''' </summary>
    ''' <remarks></remarks>
    Private idEmpresa As Integer
    Private idEstudio As Integer
    Private tipoMonitoreo As Integer
    Private actualizarEstado As Boolean


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Not IsPostBack Then

            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
            End If

            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = CInt(Request("IdEstudio"))

                'Obtiene el tipo de monitoreo
                ConsultarMonitoreoActual(idEstudio)

                CargarNombreEstudio(idEstudio)

                'Consulta y maneja el estado 'Ver Historico Monitoreos' para el estudio seleccionado
                ManejarEstadoVerHistoricoMonitoreos(idEstudio)

                rblElemento.SelectedValue = "areas"
                cargarListaElementos("areas")

            End If
            'Si viene de la pagina HistoricoMonitoreoOficinas , el radio button se debe seleccionar en areas y en las cajas de texto  
            'debe estar conservada la informacion
            If Not IsNothing(Request("IdArea")) Then

                rblElemento.SelectedValue = "areas"
                cargarListaElementos("areas")

            End If

            lblIdEmpresa.Text = idEmpresa
            lblIdEstudio.Text = idEstudio

        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If

        If lblTipoMonitoreo.Text <> "" Then
            tipoMonitoreo = CInt(lblTipoMonitoreo.Text)
        End If
        habilitarControles()
    End Sub

    Public Function habilitarControles()
        'El perfiles 6 (Solo Consulta) solo debe poder visualizar los gráficos
        Dim usuario As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        If usuario.IdPerfil = 6 Then
            ControlesExcluidosReadOnly.Add(rblElemento)
            ControlesExcluidosReadOnly.Add(gvAreas)
            ControlesExcluidosReadOnly.Add(gvCategorias)
            ControlesExcluidosReadOnly.Add(gvEscenarios)

        End If
        Return ControlesExcluidosReadOnly

    End Function

    ''' <summary>
    '''Consulta el monitoreo actual para obtener el tipo de monitoreo
    ''' </summary>
    ''' <param name="idEstudio">Id del estudio 'Identificador del estudio'</param>
    ''' <remarks></remarks>
    Private Sub ConsultarMonitoreoActual(ByVal idEstudio As Integer)

        Dim elementoSeleccionado As String

        Dim servicio As ISistemaGestionRiesgosEtapaSiete = _
             CType(LocalizadorServicios.ObtenerServicio( _
             LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), _
             ISistemaGestionRiesgosEtapaSiete)

        Dim monitoreos As DsMonitoreo
        monitoreos = servicio.CargarMonitoreoActual(idEstudio)

        'Obtiene el tipo del monitoreo actual (sinergia o gestion de riesgo)
        tipoMonitoreo = monitoreos.TblMonitoreo(0).tipoMonitoreo
        lblTipoMonitoreo.Text = CType(tipoMonitoreo, String)

        'Rellena el grid de areas por defecto
        rblElemento.SelectedValue = "areas"
        elementoSeleccionado = rblElemento.SelectedValue()
        cargarListaElementos(elementoSeleccionado)

    End Sub

    ''' <summary>
    ''' Selecciona el tipo de elemento a paretir del cual se hara el seguimiento de riesgos
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub rblElemento_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rblElemento.SelectedIndexChanged

        tblElemento.Visible = False
        lblElemento.Visible = False

        Dim elementoSeleccionado As String

        elementoSeleccionado = rblElemento.SelectedValue()
        cargarListaElementos(elementoSeleccionado)

    End Sub

    ''' <summary>
    ''' Carga la grilla de elementos de riesgo
    ''' </summary>
    ''' <param name="elementoSeleccionado"></param>
    ''' <remarks></remarks>
    Private Sub cargarListaElementos(ByVal elementoSeleccionado As String)

        'Obtiene la interfaz unificada
        Dim interfazSGGR As ISistemaGestionRiesgosEtapaDos = CType(LocalizadorServicios.ObtenerServicio( _
             LocalizadorServicios.SistemaGestionRiesgosEtapaDos), _
             ISistemaGestionRiesgosEtapaDos)

        'Carga las areas, escenarios o categorias de acuerdo
        'al elemento seleccionado
        Select Case elementoSeleccionado
            Case "areas"

                trAreas.Visible = True
                trEscenarios.Visible = False
                trCategorias.Visible = False

                ' Carga el listado de elementos de riego asociados a las areas seleccionadas
                Dim dsAreas As DsEstudioArea
                dsAreas = interfazSGGR.ConsultarAreasPorIdEstudio(idEstudio)

                'Rellena el grid con las areas obtenidas
                gvAreas.DataSource = dsAreas
                gvAreas.DataBind()

            Case "escenarios"

                trAreas.Visible = False
                trEscenarios.Visible = True
                trCategorias.Visible = False

                ' Carga el listado de elementos de riego asociados a los escenarios seleccionados
                Dim dsEscenarios As DsEstudioEscenario
                dsEscenarios = interfazSGGR.ConsultarEscenariosPorIdEstudio(idEstudio)

                'Rellena el grid con los escenarios obtenidos
                gvEscenarios.DataSource = dsEscenarios
                gvEscenarios.DataBind()

            Case Else

                trAreas.Visible = False
                trEscenarios.Visible = False
                trCategorias.Visible = True

                ' Carga el listado de elementos de riego asociados a las categorias de riesgos
                Dim dsCategorias As DsEstudioCategoria
                dsCategorias = interfazSGGR.ConsultarCategoriasCriticasPorEstudio(idEstudio)

                'Rellena el grid con las categorias obtenidas
                gvCategorias.DataSource = dsCategorias
                gvCategorias.DataBind()

        End Select

    End Sub

    ''' <summary>
    ''' Consulta el seguimiento y monitoreo de de un area en especifico
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub chkSeleccionarArea_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim chkBox As CheckBox = CType(sender, CheckBox)
        Dim chkBuscar As CheckBox
        Dim existe As Boolean = False

        'Los controles que están dentro de una grilla solo pueden ser accedidos a través de su fila 'Row'
        Dim row As GridViewRow = CType(chkBox.NamingContainer, GridViewRow)

        Dim lblIdEstudioArea As Label = CType(row.FindControl("lblIdEstudioArea"), Label)

        'Cargar nuevamente grid con el nuevo formulario
        If chkBox.Checked Then

            Me.tblElemento.Visible = True
            Me.lblElemento.Visible = True

            Me.gvMonitoreos.Visible = True

            existe = True
            For Each gvr As GridViewRow In gvAreas.Rows

                'Evalua si en efecto se esta recorriendo una fila en vez de otro control
                If gvr.RowType = DataControlRowType.DataRow Then

                    chkBuscar = CType(gvr.FindControl("chkArea"), CheckBox)

                    'Si todas los checkbox chkArea son verdaderos no marcar
                    If Not chkBuscar.Equals(chkBox) Then
                        chkBuscar.Checked = False
                    End If

                End If

            Next


            'Obtiene la interfaz unificada
            Dim interfazSGGREtapaSiete As ISistemaGestionRiesgosEtapaSiete = CType( _
                LocalizadorServicios.ObtenerServicio( _
                LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), _
                ISistemaGestionRiesgosEtapaSiete)

            Dim dsHistoricoMonitoreo As DsHistoricoMonitoreo

            dsHistoricoMonitoreo = interfazSGGREtapaSiete.ConsultarHistoricoPorIdEstudioArea( _
                idEmpresa, idEstudio, CInt(lblIdEstudioArea.Text), tipoMonitoreo)

            gvMonitoreos.DataSource = dsHistoricoMonitoreo
            gvMonitoreos.DataBind()

            If dsHistoricoMonitoreo.TblHistoricoMonitoreo.Count > 0 Then

                If existe Then

                    'Obtiene la interfaz unificada
                    Dim interfazSGGRE3 As ISistemaGestionRiesgosEtapaTres = CType( _
                        LocalizadorServicios.ObtenerServicio( _
                        LocalizadorServicios.SistemaGestionRiesgosEtapaTres), _
                        ISistemaGestionRiesgosEtapaTres)

                    Dim dsEstudioArea As DsEstudioArea
                    dsEstudioArea = interfazSGGRE3.ConsultarEstudioAreaPorIdEstudioArea(CInt(lblIdEstudioArea.Text))

                    lblElemento.Text = dsEstudioArea.TblEstudioArea(0).idArea & " - " & dsEstudioArea.TblEstudioArea(0).nombreArea

                    'Actualizar los parametros del reporte
                    Dim reporte As ReporteGraficaHistoricosMonitoreosPorArea = CType(Me.rvGraficaHistorico.Report, ReporteGraficaHistoricosMonitoreosPorArea)
                    reporte.IdEmpresa = idEmpresa
                    reporte.IdEstudio = idEstudio
                    reporte.IdEstudioArea = CInt(lblIdEstudioArea.Text)
                    reporte.IdEstudioEscenario = 0
                    reporte.IdEstudioCategoria = 0
                    reporte.TipoMonitoreo = tipoMonitoreo

                    Me.lblNoMonitoreo.Visible = False
                    Me.rvGraficaHistorico.Visible = True

                    gvMonitoreos.Focus()

                End If

            Else

                lblNoMonitoreo.Text = String.Format(CType(Me.GetGlobalResourceObject("Idioma", "lblAreaNoMonitoreada"), String))
                Me.lblNoMonitoreo.Visible = True
                Me.rvGraficaHistorico.Visible = False

            End If

        Else

            'Si el check box no esta seleccionado...
            If Not chkBox.Checked Then

                'Ocultar reporte y deshabilitar controles
                Me.rvGraficaHistorico.Visible = False
                Me.lblElemento.Visible = False
                Me.gvMonitoreos.Visible = False
                Me.lblNoMonitoreo.Visible = False

            End If

        End If

    End Sub


    ''' <summary>
    ''' Consulta el seguimiento y monitoreo de de un escenarios en especifico
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub chkSeleccionarEscenario_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim chkBox As CheckBox = CType(sender, CheckBox)
        Dim chkBuscar As CheckBox
        Dim existe As Boolean = False

        'Los controles que están dentro de una grilla solo pueden ser accedidos a través de su fila 'Row'
        Dim row As GridViewRow = CType(chkBox.NamingContainer, GridViewRow)

        Dim lblIdEstudioEscenario As Label = CType(row.FindControl("lblIdEstudioEscenario"), Label)

        'Cargar nuevamente grid con el nuevo formulario
        If chkBox.Checked Then

            Me.tblElemento.Visible = True
            Me.lblElemento.Visible = True

            Me.gvMonitoreos.Visible = True

            existe = True

            For Each gvr As GridViewRow In gvEscenarios.Rows


                'Evalua si en efecto se esta recorriendo una fila en vez de otro control
                If gvr.RowType = DataControlRowType.DataRow Then


                    chkBuscar = CType(gvr.FindControl("chkEscenario"), CheckBox)

                    'Si todas los checkbox chkArea son verdaderos no marcar
                    If Not chkBuscar.Equals(chkBox) Then
                        chkBuscar.Checked = False
                    End If

                End If

            Next


            'Obtiene la interfaz unificada
            Dim interfazSGGREtapaSiete As ISistemaGestionRiesgosEtapaSiete = CType( _
                LocalizadorServicios.ObtenerServicio( _
                LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), _
                ISistemaGestionRiesgosEtapaSiete)

            Dim dsHistoricoMonitoreo As DsHistoricoMonitoreo

            dsHistoricoMonitoreo = interfazSGGREtapaSiete.ConsultarHistoricoPorIdEstudioEscenario _
                (idEmpresa, idEstudio, CInt(lblIdEstudioEscenario.Text), tipoMonitoreo)

            gvMonitoreos.DataSource = dsHistoricoMonitoreo
            gvMonitoreos.DataBind()

            If dsHistoricoMonitoreo.TblHistoricoMonitoreo.Count > 0 Then

                If existe Then

                    'Obtiene la interfaz unificada
                    Dim interfazSGGRE3 As ISistemaGestionRiesgosEtapaTres = CType( _
                        LocalizadorServicios.ObtenerServicio( _
                        LocalizadorServicios.SistemaGestionRiesgosEtapaTres), _
                        ISistemaGestionRiesgosEtapaTres)


                    Dim dsEstudioEscenario As DsEstudioEscenario
                    dsEstudioEscenario = interfazSGGRE3.ConsultarEstudioEscenarioPorIdEstudioEscenario(CInt(lblIdEstudioEscenario.Text))

                    lblElemento.Text = dsEstudioEscenario.TblEstudioEscenario(0).idEscenario & " - " & dsEstudioEscenario.TblEstudioEscenario(0).descripcionEscenario

                    'Actualizar los parametros del reporte
                    Dim reporte As ReporteGraficaHistoricosMonitoreosPorArea = CType(Me.rvGraficaHistorico.Report, ReporteGraficaHistoricosMonitoreosPorArea)
                    reporte.IdEmpresa = idEmpresa
                    reporte.IdEstudio = idEstudio
                    reporte.IdEstudioArea = 0
                    reporte.IdEstudioEscenario = CInt(lblIdEstudioEscenario.Text)
                    reporte.IdEstudioCategoria = 0
                    reporte.TipoMonitoreo = tipoMonitoreo

                    Me.lblNoMonitoreo.Visible = False
                    Me.rvGraficaHistorico.Visible = True

                    gvMonitoreos.Focus()

                End If

            Else

                lblNoMonitoreo.Text = String.Format(CType(Me.GetGlobalResourceObject("Idioma", "lblEscenarioNoMonitoreada"), String))
                Me.lblNoMonitoreo.Visible = True
                Me.rvGraficaHistorico.Visible = False

            End If

        Else

            'Si el check box no esta seleccionado...
            If Not chkBox.Checked Then

                'Ocultar reporte y deshabilitar controles
                Me.rvGraficaHistorico.Visible = False
                Me.lblElemento.Visible = False
                Me.gvMonitoreos.Visible = False
                Me.lblNoMonitoreo.Visible = False

            End If

        End If

    End Sub


    ''' <summary>
    ''' Consulta el seguimiento y monitoreo de de un ctegorias en especifico
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub chkSeleccionarCategoria_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim chkBox As CheckBox = CType(sender, CheckBox)
        Dim chkBuscar As CheckBox
        Dim existe As Boolean = False

        'Los controles que están dentro de una grilla solo pueden ser accedidos a través de su fila 'Row'
        Dim row As GridViewRow = CType(chkBox.NamingContainer, GridViewRow)

        Dim lblIdEstudioCategoria As Label = CType(row.FindControl("lblIdEstudioCategoria"), Label)

        existe = False

        'Cargar nuevamente grid con el nuevo formulario
        If chkBox.Checked Then

            Me.tblElemento.Visible = True
            Me.lblElemento.Visible = True

            Me.gvMonitoreos.Visible = True

            existe = True

            For Each gvr As GridViewRow In gvCategorias.Rows

                'Evalua si en efecto se esta recorriendo una fila en vez de otro control
                If gvr.RowType = DataControlRowType.DataRow Then

                    chkBuscar = CType(gvr.FindControl("chkCategoria"), CheckBox)

                    'Si todas los checkbox chkArea son verdaderos no marcar
                    If Not chkBuscar.Equals(chkBox) Then
                        chkBuscar.Checked = False
                    End If

                End If

            Next

            'Obtiene la interfaz unificada
            Dim interfazSGGREtapaSiete As ISistemaGestionRiesgosEtapaSiete = CType( _
                LocalizadorServicios.ObtenerServicio( _
                LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), _
                ISistemaGestionRiesgosEtapaSiete)

            Dim dsHistoricoMonitoreo As DsHistoricoMonitoreo

            dsHistoricoMonitoreo = interfazSGGREtapaSiete.ConsultarHistoricoPorIdEstudioCategoria( _
                idEmpresa, idEstudio, CInt(lblIdEstudioCategoria.Text), tipoMonitoreo)

            gvMonitoreos.DataSource = dsHistoricoMonitoreo
            gvMonitoreos.DataBind()

            If dsHistoricoMonitoreo.TblHistoricoMonitoreo.Count > 0 Then

                If existe Then

                    'Obtiene la interfaz unificada
                    Dim interfazSGGRE2 As ISistemaGestionRiesgosEtapaDos = CType( _
                        LocalizadorServicios.ObtenerServicio( _
                        LocalizadorServicios.SistemaGestionRiesgosEtapaDos), _
                        ISistemaGestionRiesgosEtapaDos)

                    Dim dsRiesgoAmenazaEstudio As DsRiesgoAmenazaEstudio
                    dsRiesgoAmenazaEstudio = interfazSGGRE2.CargarIdentificadoresDeEstudioAndCategoriaRiesgoPoridEstudioCategoria(CInt(lblIdEstudioCategoria.Text))

                    lblElemento.Text = dsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudio(0).idCategoriaRiesgo & " - " & dsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudio(0).descripcionCategoria

                    'Actualizar los parametros del reporte
                    Dim reporte As ReporteGraficaHistoricosMonitoreosPorArea = CType(Me.rvGraficaHistorico.Report, ReporteGraficaHistoricosMonitoreosPorArea)
                    reporte.IdEmpresa = idEmpresa
                    reporte.IdEstudio = idEstudio
                    reporte.IdEstudioArea = 0
                    reporte.IdEstudioEscenario = 0
                    reporte.IdEstudioCategoria = CInt(lblIdEstudioCategoria.Text)
                    reporte.TipoMonitoreo = tipoMonitoreo

                    gvMonitoreos.Focus()

                    Me.lblNoMonitoreo.Visible = False
                    Me.rvGraficaHistorico.Visible = True

                End If

            Else

                lblNoMonitoreo.Text = String.Format(CType(Me.GetGlobalResourceObject("Idioma", "lblCategoriaNoMonitoreada"), String))
                Me.lblNoMonitoreo.Visible = True
                Me.rvGraficaHistorico.Visible = False

            End If

        Else

            'Si el check box no esta seleccionado...
            If Not chkBox.Checked Then

                'Ocultar reporte y deshabilitar controles
                Me.rvGraficaHistorico.Visible = False
                Me.lblElemento.Visible = False
                Me.gvMonitoreos.Visible = False
                Me.lblNoMonitoreo.Visible = False

            End If

        End If

    End Sub


    ''' <summary>
    ''' Carga el LinkButton ver oficinas
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub gvAreas_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs) Handles gvAreas.RowDataBound

        If e.Row.RowType = DataControlRowType.DataRow Then

            Dim lnkVerOficinas As LinkButton = _
            CType(e.Row.FindControl("lnkVerOficinas"), LinkButton)

            Dim lblTieneOficinas As Label = _
            CType(e.Row.FindControl("lblTieneOficinas"), Label)

            'Si el area tiene oficinas, el link ver oficinas debe mostrar, en caso de que no lo tenga debe permanecer oculto
            If lblTieneOficinas.Text = Boolean.TrueString Then
                lnkVerOficinas.Visible = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' Maneja la entrada de registro de datos por oficina cuando el 
    ''' estudio no se hizo por oficina y viceversa
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub gvAreas_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs) Handles gvAreas.RowCommand

        Try

            If e.CommandName = "VER_OFICINAS" Then

                Dim idEstudioArea As Integer = CInt(e.CommandArgument())
                Response.Redirect("HistoricoMonitoreoOficinas.aspx?IdArea=" & idEstudioArea & "&IdEstudio=" & idEstudio)

            End If

        Catch ex As ExceptionLogicaNegocio

            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Carga el enlace ver monitoreos
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub gvMonitoreos_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs) Handles gvMonitoreos.RowDataBound

        If e.Row.RowType = DataControlRowType.DataRow Then

            Dim lblFechaMonitoreoPresentacion As Label = _
                CType(e.Row.FindControl("lblFechaMonitoreoPresentacion"), Label)

            Dim lblFechaMonitoreo As Label = _
               CType(e.Row.FindControl("lblFechaMonitoreo"), Label)

            lblFechaMonitoreoPresentacion.Text = WebCambios.ObtenerFechaComoCadenaSinHora _
                (CType(lblFechaMonitoreo.Text, Date))

        End If

    End Sub

    ''' <summary>
    ''' Devuelve a la pagina anterior (Índice de Monitoreos)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnVolver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVolver.Click

        Response.Redirect("PerfilPERRMonitoreo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

    End Sub

    ''' <summary>
    ''' Consulta y maneja el estado 'Ver Historico Monitoreos' para el estudio seleccionado
    ''' </summary>
    ''' <param name="idEstudio">El identificador del estudio</param>
    ''' <remarks></remarks>
    Private Sub ManejarEstadoVerHistoricoMonitoreos(ByVal idEstudio As Integer)

        'Obtiene la interfaz unificada
        Dim interfazServicioSGRR7 As ISistemaGestionRiesgosEtapaSiete = CType( _
            LocalizadorServicios.ObtenerServicio( _
            LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), _
            ISistemaGestionRiesgosEtapaSiete)

        Dim usuario As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)

        If usuario.IdPerfil <> 6 And actualizarEstado = True Then

            interfazServicioSGRR7.ManejarEstadoVerHistoricoMonitoreos(idEstudio)

        End If

    End Sub

    ''' <summary>
    ''' Muestra el reporte de los monitoreos de el area, escenario o categoria seleccionada
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnReporte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReporte.Click

        Dim tipoElementoSeleccionado As String
        tipoElementoSeleccionado = rblElemento.SelectedValue()


        Dim check As Boolean = False

        If tipoElementoSeleccionado = "areas" Then

            Dim chkBuscar As CheckBox
            Dim lblIdEstudioArea As New Label

            'Busca los elementos del grid gvAreas
            For Each gvr As GridViewRow In gvAreas.Rows

                'Evalua si en efecto se esta recorriendo una fila en vez de otro control
                If gvr.RowType = DataControlRowType.DataRow Then

                    'Verifica el check box con el fin de establecer la variable 'check' para evaluarla mas adelante
                    chkBuscar = CType(gvr.FindControl("chkArea"), CheckBox)

                    If chkBuscar.Checked Then

                        check = True

                        'Obtiene el identificador del elemento seleccionado
                        lblIdEstudioArea = CType(gvr.FindControl("lblIdEstudioArea"), Label)

                        Exit For

                    End If

                End If

            Next

            If check Then

                'Si es seleccionado un elemento del grid gvAreas
                Response.Redirect("../Reportes/Etapa7/ReporteHistoricoMonitoreosPorAreas.aspx?IdEmpresa=" & idEmpresa & _
                                "&IdEstudio=" & idEstudio & "&IdEstudioArea=" & lblIdEstudioArea.Text & _
                                "&TipoMonitoreo=" & tipoMonitoreo)

            Else

                'Si no se selecciona un elemento del gvAreas el reporte debe estar oculto
                lblNoMonitoreo.Text = String.Format(CType(Me.GetGlobalResourceObject("Idioma", "lblSeleccionElementoReporte"), String))
                Me.lblNoMonitoreo.Visible = True
                Me.rvGraficaHistorico.Visible = False
                Me.lblElemento.Visible = False

            End If

        ElseIf tipoElementoSeleccionado = "escenarios" Then

            Dim chkBuscar As CheckBox
            Dim lblIdEstudioEscenario As New Label

            'Busca los elementos del grid gvEscenarios
            For Each gvr As GridViewRow In gvEscenarios.Rows

                'Evalua si en efecto se esta recorriendo una fila en vez de otro control
                If gvr.RowType = DataControlRowType.DataRow Then

                    'Verifica el check box con el fin de establecer la variable 'check' para evaluarla mas adelante
                    chkBuscar = CType(gvr.FindControl("chkEscenario"), CheckBox)

                    If chkBuscar.Checked Then

                        check = True

                        'Obtiene el identificador del elemento seleccionado
                        lblIdEstudioEscenario = CType(gvr.FindControl("lblIdEstudioEscenario"), Label)

                        Exit For

                    End If

                End If

            Next

            If check Then

                'Si es seleccionado un elemento del grid gvEscenarios
                Response.Redirect("../Reportes/Etapa7/ReporteHistoricoMonitoreosPorEscenarios.aspx?IdEmpresa=" & idEmpresa & _
                                 "&IdEstudio=" & idEstudio & "&IdEstudioEscenario=" & lblIdEstudioEscenario.Text & _
                                 "&TipoMonitoreo=" & tipoMonitoreo)

            Else

                'Si no se selecciona un elemento del gvEscenarios el reporte debe estar oculto
                lblNoMonitoreo.Text = String.Format(CType(Me.GetGlobalResourceObject("Idioma", "lblSeleccionElementoReporte"), String))
                Me.lblNoMonitoreo.Visible = True
                Me.rvGraficaHistorico.Visible = False
                Me.lblElemento.Visible = False

            End If

        Else

            Dim chkBuscar As CheckBox
            Dim lblIdEstudioCategoria As New Label

            'Busca los elementos del grid gvCategorias
            For Each gvr As GridViewRow In gvCategorias.Rows

                'Evalua si en efecto se esta recorriendo una fila en vez de otro control
                If gvr.RowType = DataControlRowType.DataRow Then

                    'Verifica el check box con el fin de establecer la variable 'check' para evaluarla mas adelante
                    chkBuscar = CType(gvr.FindControl("chkCategoria"), CheckBox)

                    If chkBuscar.Checked Then

                        check = True

                        'Obtiene el identificador del elemento seleccionado
                        lblIdEstudioCategoria = CType(gvr.FindControl("lblIdEstudioCategoria"), Label)

                        Exit For

                    End If

                End If

            Next

            If check Then

                'Si es seleccionado un elemento del grid gvCategorias
                Response.Redirect("../Reportes/Etapa7/ReporteHistoricoMonitoreosPorCategoriasDeRiesgo.aspx?IdEmpresa=" & idEmpresa & _
                                 "&IdEstudio=" & idEstudio & "&IdEstudioCategoria=" & lblIdEstudioCategoria.Text & _
                                 "&TipoMonitoreo=" & tipoMonitoreo)

            Else

                'Si no se selecciona un elemento del gvCategorias el reporte debe estar oculto
                lblNoMonitoreo.Text = String.Format(CType(Me.GetGlobalResourceObject("Idioma", "lblSeleccionElementoReporte"), String))
                Me.lblNoMonitoreo.Visible = True
                Me.rvGraficaHistorico.Visible = False
                Me.lblElemento.Visible = False

            End If

        End If

    End Sub

    ''' <summary>
    ''' Cargar el nombre del estudio seleccionado
    ''' </summary>
    ''' <param name="idEstudioSeleccionado">El identificador del estudio</param>
    ''' <remarks></remarks>
    Private Sub CargarNombreEstudio(ByVal idEstudioSeleccionado As Integer)

        'Busca el nombre de la empresa y el del estudio seleccionados
        Dim IntefazSGGRE1 As ISistemaGestionRiesgosEtapaUno = CType( _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), _
            ISistemaGestionRiesgosEtapaUno)

        Dim estudio As DsEstudio
        estudio = IntefazSGGRE1.CargarEstudio(idEstudioSeleccionado)
        Me.lblNombreEstudio.Text = estudio.TblEstudio(0).nombreEstudio
        Me.lblNombreEmpresa.Text = estudio.TblEstudio(0).nombreEmpresa

        ''Revisa si el estado del estudio esta terminado, si es así no puede realizar modificaciones  a los monitoreos, sólo consultarlos.
        If Not estudio.TblEstudio(0).terminado Then

            'Esto indica que  se debe actualizar el estado ver historico monitoreos
            actualizarEstado = True

        End If

    End Sub

End Class
