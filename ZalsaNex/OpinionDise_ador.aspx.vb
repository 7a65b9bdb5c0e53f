Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports System.Drawing
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Telerik.Reporting
Imports Telerik.Reporting.Processing
Imports Com.Alvozo.Reportes
Imports System.Drawing.Printing

Public Class OpinionDiseñador
    Inherits BasePage

    Private idEmpresa As Integer
    Private idEstudio As Integer
    Private idEstudioEscenario As Integer
    Private actualizarEstado As Boolean

    ''' <summary>
    ''' Evento inicial de la página cargada.
    ''' </summary>
    ''' <param name="sender">Objeto que envía el evento.</param>
    ''' <param name="e">Parámetros del evento.</param>
    ''' <remarks>
    ''' En este evento se capturan los parámetros recibidos desde la página
    ''' anterior y se conservan en etiquetas de la página.
    ''' 
    ''' Si se recibe un 'Escenario' se selecciona y se carga inmediatamente
    ''' su información; los controles y las categorías de riesgo se cargan
    ''' a medida que el usuario vaya seleccionando cada amenaza.
    ''' </remarks>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
            End If
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = Request("IdEstudio")
                obtenerNombreEmpresaAndEstudio(idEstudio)
                LlenarDatosEscenarios(idEstudio)
            End If
            If Not IsNothing(Request("IdEstudioEscenario")) Then
                idEstudioEscenario = Request("IdEstudioEscenario")
                drpEscenarios.SelectedValue = CStr(idEstudioEscenario)
                MostrarAmenazas()
            End If
            lblIdEmpresa.Text = idEmpresa
            lblIdEstudio.Text = idEstudio
            lblIdEstudioEscenario.Text = idEstudioEscenario
        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If

        If lblIdEstudio.Text <> "" Then
            idEstudio = lblIdEstudio.Text
        End If

        If lblIdEstudioEscenario.Text <> "" Then
            idEstudioEscenario = lblIdEstudioEscenario.Text
        End If
        habilitarControles()
    End Sub


    Public Function habilitarControles()
        Dim sesionUsuario As Sesion = Session(WebCambios.DATOS_SESION)

        If sesionUsuario.IdPerfil = 6 Then
            ControlesExcluidosReadOnly.Add(drpEscenarios)
        End If

        Return ControlesExcluidosReadOnly
    End Function

    ''' <summary>
    ''' Carga el control DropDownList que contiene los escenarios asociados a un estudio.
    ''' </summary>
    ''' <param name="idEstudio">Identificador de un Estudio</param>
    ''' <remarks>
    ''' Se realiza la consulta y se llena el control con los escenarios
    ''' que conforman el estudio.
    ''' </remarks>
    Private Sub LlenarDatosEscenarios(ByVal idEstudio As Integer)

        Dim dsEscenarios As DsEstudioEscenario

        Dim servicioSistemaGestionRiesgosEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim sesionUsuario As Sesion = Session(WebCambios.DATOS_SESION)

        If sesionUsuario.IdPerfil <> 6 Then
            If actualizarEstado Then
                actualizarEstado = True
            Else
                actualizarEstado = False
            End If
        Else
            actualizarEstado = False
        End If
        dsEscenarios = servicioSistemaGestionRiesgosEtapaCuatro.ConsultarEscenariosOpinionDiseñadorPorIdEstudio(idEstudio, actualizarEstado)

        drpEscenarios.DataSource = dsEscenarios
        drpEscenarios.DataTextField = dsEscenarios.TblEstudioEscenario.estado_descripcionEscenarioColumn.ColumnName
        drpEscenarios.DataValueField = dsEscenarios.TblEstudioEscenario.idEstudioEscenarioColumn.ColumnName
        drpEscenarios.DataBind()
        VerificaEstado()
        MostrarAmenazas()

    End Sub

    ''' <summary>
    ''' Muestra las amenazas asociadas a un escenario cuando ya se tiene una selección por defecto.
    ''' </summary>
    ''' <remarks>
    ''' Se realiza la consulta de las amenazas asociadas al escenario seleccionado
    ''' y se carga la opinión del diseñador.
    ''' </remarks>
    Private Sub MostrarAmenazas()
        Dim servicioSistemaGestionRiesgosEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim dsAmenazaEscenario As DsEstudioAmenazaEscenario
        Dim dtAmenazaEscenario As DsEstudioAmenazaEscenario.TblEstudioAmenazaEscenarioDataTable
        Dim dsEscenarioSeleccionado As DsEstudioEscenario


        If drpEscenarios.SelectedValue = "" Then
            Return
        End If
        idEstudioEscenario = drpEscenarios.SelectedValue

        'Cargar Amenazas nombres PR o RR 
        dsAmenazaEscenario = servicioSistemaGestionRiesgosEtapaCuatro.ConsultarPEyRRDeAmenazasPorEscenarioConSeleccion(idEstudioEscenario)
        dtAmenazaEscenario = dsAmenazaEscenario.TblEstudioAmenazaEscenario

        If dtAmenazaEscenario.Count <> 0 Then
            gvListaAmenazas.DataSource = dsAmenazaEscenario
            gvListaAmenazas.DataBind()
            gvListaAmenazas.Visible = True
            lblAmenazas.Visible = True
            lblSeleccionAmenaza.Visible = True
            lblNoAmenazas.Visible = False
            CargarCategoriasRiesgoAsociadasAAmenaza(dsAmenazaEscenario.TblEstudioAmenazaEscenario(0).idEstudioAmenazaEscenario, dsAmenazaEscenario.TblEstudioAmenazaEscenario(0).idAmenaza)
            CargarControlesAsociadosAAmenaza(dsAmenazaEscenario.TblEstudioAmenazaEscenario(0).idEstudioAmenazaEscenario, dsAmenazaEscenario.TblEstudioAmenazaEscenario(0).idAmenaza)

        Else
            gvListaAmenazas.Visible = False
            lblAmenazas.Visible = False
            lblSeleccionAmenaza.Visible = False
            lblNoAmenazas.Visible = True
            lblNoAmenazas.Text = String.Format(CStr(GetLocalResourceObject("lblNoAmenazas")), idEstudioEscenario)
        End If

        'Cargar Opinión del Diseñador
        lblOpinionDiseñador.Text = String.Format(CStr(GetLocalResourceObject("lblOpinion")), idEstudio) + "*"
        lblOpinionDiseñador.Visible = True

        Dim servicioSistemaGestionRiesgosEtapa3 As ISistemaGestionRiesgosEtapaTres = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        dsEscenarioSeleccionado = servicioSistemaGestionRiesgosEtapa3.ConsultarEstudioEscenarioPorIdEstudioEscenario(idEstudioEscenario)

        If (dsEscenarioSeleccionado.TblEstudioEscenario(0).IsopiniondisenadorNull = False) Then
            txtOpinionDiseñador.Text = dsEscenarioSeleccionado.TblEstudioEscenario(0).opiniondisenador
        Else
            txtOpinionDiseñador.Text = " "
        End If

        txtOpinionDiseñador.Visible = True
    End Sub

    ''' <summary>
    ''' Carga el listado de amenazas con las categorías, los controles y los niveles de riesgo.
    ''' </summary>
    ''' <param name="sender">Objeto que envía el evento.</param>
    ''' <param name="e">Parámetros del evento.</param>
    ''' <remarks>
    ''' Este evento se dispara para cada fila del GridView al ser cargada
    ''' de información, el color del fondo depende del valor del indicador del riesgo,
    ''' siguiendo la siguiente lógica:
    ''' 
    ''' rojo = Rojo (fondo) Blanco (font-color)
    ''' amarillo = Amarillo (fondo) Negro (font-color)
    ''' naranja = Naranja (fondo) Negro (font-color)
    ''' verde = Verde (fondo) Negro (font-color)
    ''' </remarks>
    Protected Sub gvListaAmenaza_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaAmenazas.RowDataBound
        If (e.Row.RowType = DataControlRowType.DataRow) Then
            Dim lblTxt As System.Web.UI.WebControls.Label
            Dim lblCumpleMitigacion As System.Web.UI.WebControls.Label
            Dim lblSi As System.Web.UI.WebControls.Label

            lblSi = CType(e.Row.FindControl("lblSi"), System.Web.UI.WebControls.Label)
            lblCumpleMitigacion = e.Row.FindControl("lblCumpleMezcla")

            If lblSi.Text = Boolean.TrueString Then
                lblCumpleMitigacion.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblSi")))
            Else
                lblCumpleMitigacion.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblNo")))
            End If

            lblTxt = CType(e.Row.FindControl("lblColor"), System.Web.UI.WebControls.Label)

            Select Case lblTxt.Text
                Case "rojo"
                    e.Row.Cells(5).BackColor = Color.Red
                    e.Row.Cells(5).ForeColor = Color.White
                Case "amarillo"
                    e.Row.Cells(5).BackColor = Color.Yellow
                    e.Row.Cells(5).ForeColor = Color.Black
                Case "naranja"
                    e.Row.Cells(5).BackColor = Color.Orange
                    e.Row.Cells(5).ForeColor = Color.Black
                Case "verde"
                    e.Row.Cells(5).BackColor = Color.LightGreen
                    e.Row.Cells(5).ForeColor = Color.Black
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Evento que carga los controles y las categorías de riesgo
    ''' cuando se da click en la opción 'VER' de la amenaza.
    ''' </summary>
    ''' <param name="sender">Objeto que envía el evento.</param>
    ''' <param name="e">Parámetros del evento.</param>
    ''' <remarks></remarks>
    Protected Sub lnkVer_click(sender As Object, e As EventArgs)

        Dim lnkView As LinkButton = sender
        Dim gvRow As GridViewRow = lnkView.NamingContainer
        Dim lblIdAmenaza As Label
        Dim lblIdEstudioAmenazaEscenario As Label

        lblIdEstudioAmenazaEscenario = gvRow.FindControl("lblIdEstudioAmenazaEscenario")
        lblIdAmenaza = gvRow.FindControl("lblIdAmenaza")
        CargarCategoriasRiesgoAsociadasAAmenaza(lblIdEstudioAmenazaEscenario.Text, lblIdAmenaza.Text)
        CargarControlesAsociadosAAmenaza(lblIdEstudioAmenazaEscenario.Text, lblIdAmenaza.Text)
        tblCategoriasControles.Visible = True
        tblCategoriasControles.Focus()

    End Sub

    ''' <summary>
    ''' Carga las categorías de riesgo asociadas a un escenario.
    ''' </summary>
    ''' <param name="idEstudioAmenazaEscenario">identificador de la asociación entre escenario y amenaza</param>
    ''' <param name="idAmenaza">Identificador de una amenaza.</param>
    ''' <remarks>
    ''' Se realiza la consulta y se llena el gridview con las categorías de riesgo asociadas.
    ''' </remarks>
    Public Sub CargarCategoriasRiesgoAsociadasAAmenaza(ByVal idEstudioAmenazaEscenario As Integer, ByVal idAmenaza As Integer)
        Dim dsCategorias As DsCategoriaRiesgo

        Dim servicioSistemaGestionRiesgosEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        dsCategorias = servicioSistemaGestionRiesgosEtapaCuatro.ConsultarCategoriasDeRiesgoAsociadasAUnaAmenazaYUnEscenario(idEstudioAmenazaEscenario)


        gvListaCategorias.DataSource = dsCategorias
        gvListaCategorias.DataBind()
        gvListaCategorias.Visible = True
        lblCategorias.Visible = True
        lblCategorias.Text = String.Format(CStr(GetLocalResourceObject("lblCategoriasAsociadasAmenaza")), idAmenaza)
    End Sub

    ''' <summary>
    ''' Carga los controles asociados a un escenario para una amenaza.
    ''' </summary>
    ''' <param name="idEstudioAmenazaEscenario">Identificador de una amenaza que ya esta asociada a un Escenario</param>
    ''' <remarks>
    ''' Se consulta y se llena el gridview con los controles asociados.
    ''' </remarks>
    Public Sub CargarControlesAsociadosAAmenaza(ByVal idEstudioAmenazaEscenario As Integer, idAmenaza As Integer)
        Dim servicioSistemaGestionRiesgos As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)

        Dim dsControles As DsControl = servicioSistemaGestionRiesgos.ConsultarControlesRelacionadosConUnaAmenazaYEscenario(idEstudioAmenazaEscenario)
        If dsControles.TblControl.Count > 0 Then
            gvListaControles.DataSource = dsControles
            gvListaControles.DataBind()
            gvListaControles.Visible = True
            lblNoControles.Visible = False
            lblControles.Text = String.Format(CStr(GetLocalResourceObject("lblControlesAsociadosAmenaza")), idAmenaza)
            lblControles.Visible = True
        Else
            lblNoControles.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblAmenazaNoControl")), idAmenaza)
            lblNoControles.Visible = True
            gvListaControles.Visible = False
            lblControles.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Evento que devuelve al usuario a la página anterior de Selección  de controles.
    ''' </summary>
    ''' <param name="sender">Objeto que envía el evento.</param>
    ''' <param name="e">Parámetros del evento.</param>
    ''' <remarks></remarks>
    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        Response.Redirect("SeleccionControlesNecesarios.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    ''' <summary>
    ''' Actualiza el estado mostrado de los escenarios del estudio.
    ''' </summary>
    ''' <remarks>Recorre los escenarios del Estudio y actualiza el estado</remarks>
    Private Sub VerificaEstado()

        Dim dao As IDaoEstudioEscenario = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioEscenario)
        Dim dsEstudisEscenario As DsEstudioEscenario
        For Each item As System.Web.UI.WebControls.ListItem In drpEscenarios.Items
            dsEstudisEscenario = dao.ConsultarEstudioEscenarioPorIdEstudioEscenario(item.Value)
            item.Text = Replace(item.Text, " - " & String.Format(CStr(GetGlobalResourceObject("idioma", "lblenEstudio"))), "")
            item.Text = Replace(item.Text, " - " & String.Format(CStr(GetGlobalResourceObject("idioma", "lblTerminadoM"))), "")
            If dsEstudisEscenario.TblEstudioEscenario(0).IsopiniondisenadorNull = True Then
                item.Text += " - " & String.Format(CStr(GetGlobalResourceObject("idioma", "lblenEstudio")))
            Else
                item.Text += " - " & String.Format(CStr(GetGlobalResourceObject("idioma", "lblTerminadoM")))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Evento que permite al usuario guardar la Opinión de Diseñador
    ''' </summary>
    ''' <param name="sender">Objeto que envía el evento.</param>
    ''' <param name="e">Parámetros del evento.</param>
    ''' <remarks></remarks>
    Protected Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        If Not Page.IsValid Then
            Return
        End If
        Dim dsOpinionDiseñador As New DsEstudioEscenario()
        dsOpinionDiseñador.TblEstudioEscenario.AddTblEstudioEscenarioRow(dsOpinionDiseñador.TblEstudioEscenario.NewTblEstudioEscenarioRow())
        idEstudioEscenario = drpEscenarios.SelectedValue
        dsOpinionDiseñador.TblEstudioEscenario(0).idEstudioEscenario = idEstudioEscenario
        dsOpinionDiseñador.TblEstudioEscenario(0).opiniondisenador = Replace(txtOpinionDiseñador.Text, "<", "")
        dsOpinionDiseñador.TblEstudioEscenario(0).idEstudio = lblIdEstudio.Text

        Dim servicioSistemaGestionRiesgosEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)

        Try
            servicioSistemaGestionRiesgosEtapaCuatro.GuardarOpinionDiseñador(dsOpinionDiseñador)
            VerificaEstado()
            lblExito.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblExito")))
            lblExito.Visible = True
            btnGuardar.Visible = False
            btnModificar.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True

        Catch e1 As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(e1)
            btnGuardar.Visible = True
            btnModificar.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' Evento que permite al usuario modificar la Opinión de Diseñador
    ''' </summary>
    ''' <param name="sender">Objeto que envía el evento.</param>
    ''' <param name="e">Parámetros del evento.</param>
    ''' <remarks></remarks>
    Protected Sub btnModificar_Click(sender As Object, e As EventArgs) Handles btnModificar.Click
        Response.Redirect("OpinionDiseñador.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&IdEstudioEscenario=" & drpEscenarios.SelectedValue)
    End Sub

    ''' <summary>
    ''' Evento que permite al usuario cancelar los cambios
    ''' que esta realizando en la página.
    ''' </summary>
    ''' <param name="sender">Objeto que envía el evento.</param>
    ''' <param name="e">Parámetros del evento.</param>
    ''' <remarks></remarks>
    Protected Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Response.Redirect(Session("paginaVolver"))
    End Sub


    ''' <summary>
    ''' Evento que válida el tamaño del campo Opinión del Diseñador.
    ''' </summary>
    ''' <param name="source">Objeto que envía el evento.</param>
    ''' <param name="args">Parámetros del evento.</param>
    ''' <remarks>
    ''' Se valida el número de caracteres de la Opinión del Diseñador
    ''' contra la longitud máxima permitida.
    ''' </remarks>
    Protected Sub cvOpinionDiseñador_ServerValidate(ByVal source As Object, ByVal args As ServerValidateEventArgs) Handles cvOpinionDiseñador.ServerValidate
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtOpinionDiseñador.MaxLength)
        cvOpinionDiseñador.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblMaximoCaracter")), txtOpinionDiseñador.MaxLength)
    End Sub

    ''' <summary>
    ''' Evento que se ejecuta cuando hay una selección en el DropDownList.
    ''' </summary>
    ''' <param name="sender">Objeto que envía el evento.</param>
    ''' <param name="e">Parámetros del evento.</param>
    ''' <remarks></remarks>
    Protected Sub drpEscenarios_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpEscenarios.SelectedIndexChanged
        If drpEscenarios.SelectedValue <> "" Then
            lblNoControles.Visible = False
            MostrarAmenazas()
            btnCancelar.Visible = True
            btnGuardar.Visible = True
            btnModificar.Visible = False
            lblExito.Visible = False
            tblCategoriasControles.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Devuelve la información de la empresa por IdEstudio.
    ''' </summary>
    ''' <param name="idEstudio">Identificador de un Estudio.</param>
    ''' <remarks></remarks>
    Private Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)

        Dim servicio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsDatosEstudio As DsEstudio
        dsDatosEstudio = servicio.CargarEstudio(idEstudio)

        lblNombreEstudio.Text = dsDatosEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsDatosEstudio.TblEstudio(0).nombreEmpresa
        If dsDatosEstudio.TblEstudio(0).terminado = False Then
            actualizarEstado = True
        End If

    End Sub


    Private Sub btnReporte_Click(sender As Object, e As EventArgs) Handles btnReporte.Click
        Response.Redirect("../Reportes/Etapa4/ReporteProteccionExistentePorEscenarioAmenaza.aspx?IdEmpresa=" + lblIdEmpresa.Text + "&IdEstudio=" + lblIdEstudio.Text)
    End Sub

End Class
