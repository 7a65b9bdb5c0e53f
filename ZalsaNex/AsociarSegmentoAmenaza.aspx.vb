' Lets a user choose which segments are tied to one threat of a study for one generating agent. On
' the first request it reads the ids from the query string, shows the threat, agent, study and
' company names, and binds the segment grid. The ids are copied into labels, and each later
' request reads them back into the fields, so the click handlers see the same ids. Saving turns
' the grid rows into a typed dataset for the risk-management service. The navigation buttons
' rebuild query strings from the restored ids.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion

Public Class AsociarSegmentoAmenaza
    Inherits BasePage

    ''' <summary>
    ''' These fields are reset on every request; the end of Page_Load refills them from labels
    ''' before any click handler runs. idEstudio is set only inside CargarDatosAmenaza and is never
    ''' kept between requests.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudioAmenaza As Integer
    Private idAgente As Integer
    Private idEstudio As Integer

#Region "Metodos Generales"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Hidden on each request and shown again only when saving raises a business exception.
        ucErroresLN.Visible = False

        If (Not IsPostBack) Then
            ' Without IdEmpresa nothing is loaded, so the ids stay 0 and the labels below read
            ' "0".
            If (Not IsNothing(Request("IdEmpresa"))) Then
                ' A non-numeric query value makes CType throw an InvalidCastException, so the page
                ' fails to load.
                idEmpresa = CType(Request("IdEmpresa"), Integer)
                ' Cargar el nombre de la amenaza
                If (Not IsNothing(Request("IdEstudioAmenaza"))) Then
                    idEstudioAmenaza = CType(Request("IdEstudioAmenaza"), Integer)
                    ' Cargar informacion de amenaza del estudio
                    CargarDatosAmenaza(idEstudioAmenaza)
                End If

                ' Cargar el nombre del agente
                If (Not IsNothing(Request("IdAgente"))) Then
                    idAgente = CType(Request("IdAgente"), Integer)
                    ' Cargar datos del Agente
                    CargarDatosAgente(idAgente)
                    ' The segment query also uses the idEstudioAmenaza field, so it depends on the
                    ' threat block above having run first.
                    LlenarDatosSegmentos(CType(Request("IdAgente"), Integer))
                End If

            End If
            ' The study id is kept HTML-encoded here; the navigation buttons decode it and then
            ' URL-encode it for their links.
            lblIdEstudio.Text = Server.HtmlEncode(Request("IdEstudio"))

            ' The integers become strings on assignment. Missing parameters therefore give "0",
            ' not "", and the checks below still restore 0.
            lblIdEmpresa.Text = idEmpresa
            lblIdEstudioAmenaza.Text = idEstudioAmenaza
            lblIdAgente.Text = idAgente
        End If

        ' Runs on postbacks as well, restoring the ids that the labels keep across requests.
        If (lblIdEmpresa.Text <> "") Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
        End If
        If (lblIdEstudioAmenaza.Text <> "") Then
            idEstudioAmenaza = CType(lblIdEstudioAmenaza.Text, Integer)
        End If

        If (lblIdAgente.Text <> "") Then
            idAgente = CType(lblIdAgente.Text, Integer)
        End If


    End Sub

#End Region

#Region "Llenar datos Tabla de Resultados"

    ''' <summary>
    ''' Cargar valores de la tabla de resultados de seleccion
    ''' </summary>
    Private Sub LlenarDatosSegmentos(ByVal idAgente As Integer)
        ' Asks the stage-two service for the segments of the current study threat and the given
        ' agent.
        Dim dataSet As DsEstudioAmenazaSegmento
        Dim servicio As ISistemaGestionRiesgosEtapaDos
        servicio = CType(LocalizadorServicios.ObtenerServicio _
                     (LocalizadorServicios.SistemaGestionRiesgosEtapaDos), _
                     ISistemaGestionRiesgosEtapaDos)

        dataSet = servicio.ConsultarSegmentosAmenaza(idEstudioAmenaza, idAgente)

        ' Reads the first table of the result. An empty table hides the grid and shows the
        ' localized "no segments" message instead.
        If dataSet.Tables(0).Rows.Count <= 0 Then
            gvListaSegmentos.Visible = False
            lblNoSegmentos.Text = String.Format(GetLocalResourceObject("lblNoSegmento"))
            lblNoSegmentos.Visible = True
        Else
            gvListaSegmentos.DataSource = dataSet
            gvListaSegmentos.DataBind()
            gvListaSegmentos.Visible = True
            lblNoSegmentos.Visible = False
        End If

    End Sub

#End Region

#Region "Eventos"

#Region "Guardar"

    ''' <summary>
    ''' Guardar seleccion
    ''' </summary>
    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGuardar.Click

        Dim chkIncluir As CheckBox
        Dim servicio As ISistemaGestionRiesgosEtapaDos
        servicio = CType(LocalizadorServicios.ObtenerServicio _
             (LocalizadorServicios.SistemaGestionRiesgosEtapaDos), _
             ISistemaGestionRiesgosEtapaDos)
        Dim IncluidoGrid As New DsEstudioAmenazaSegmento
        Dim idSegmento As Integer
        Dim idLocal As Integer = 0
        Dim lblIdAmenazaSegmento As Label
        Dim lblIdAgente As Label

        ' A row is sent if it is checked or already has an association id other than "0". Example:
        ' new row A checked, existing row B with id "15" unchecked, new row C unchecked. A goes
        ' with id 0 and seleccionado True, B goes with 15 and seleccionado False, and C is
        ' skipped. Unchecking an existing link is therefore sent, not dropped.
        For Each FilaGrilla As GridViewRow In gvListaSegmentos.Rows
            If (FilaGrilla.RowType = DataControlRowType.DataRow) Then

                chkIncluir = CType(FilaGrilla.FindControl("chkSegmento"), CheckBox)
                lblIdAmenazaSegmento = CType(FilaGrilla.FindControl("lblIdAmenazaSegmento"), Label)
                lblIdAgente = CType(FilaGrilla.FindControl("lblIdAgente"), Label)

                If (chkIncluir.Checked = True) Or (lblIdAmenazaSegmento.Text <> "0") Then

                    ' idLocal counts only the rows added so far, so Item(idLocal) is always the
                    ' row just appended.
                    IncluidoGrid.TblEstudioAmenazaSegmento.AddTblEstudioAmenazaSegmentoRow(IncluidoGrid.TblEstudioAmenazaSegmento.NewTblEstudioAmenazaSegmentoRow())
                    If (lblIdAmenazaSegmento.Text <> "0") Then
                        IncluidoGrid.TblEstudioAmenazaSegmento.Item(idLocal).idEstudioAmenazaSegmento = CInt(lblIdAmenazaSegmento.Text)
                    Else
                        IncluidoGrid.TblEstudioAmenazaSegmento.Item(idLocal).idEstudioAmenazaSegmento = 0
                    End If

                    ' The segment id comes from the text of the first cell, which must render as a
                    ' plain number for CInt.
                    idSegmento = CInt(FilaGrilla.Cells(0).Text)

                    IncluidoGrid.TblEstudioAmenazaSegmento.Item(idLocal).idSegmento = idSegmento
                    IncluidoGrid.TblEstudioAmenazaSegmento.Item(idLocal).idEstudioAmenaza = idEstudioAmenaza
                    IncluidoGrid.TblEstudioAmenazaSegmento.Item(idLocal).seleccionado = chkIncluir.Checked
                    ' The agent id is taken from each row's own label, not from the page field.
                    IncluidoGrid.TblEstudioAmenazaSegmento.Item(idLocal).idAgente = CInt(lblIdAgente.Text)
                    idLocal = idLocal + 1

                End If

            End If
        Next

        Try
            ' On success the view switches to read mode: Save and Cancel are hidden, Modify and
            ' Back are shown. Only ExceptionLogicaNegocio is caught; any other exception
            ' propagates.
            servicio.GuardarSegmentoAmenaza(IncluidoGrid)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnGuardar.Visible = False
            btnModificar.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnGuardar.Visible = True
            btnModificar.Visible = False
        End Try
    End Sub

#End Region

#Region "Seleccionar Filas"

    ''' <summary>
    ''' Pre-checks the box of each row that already has an association. Rows with "0" keep their
    ''' default state.
    ''' </summary>
    Protected Sub gvListaSegmentos_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaSegmentos.RowDataBound
        If (e.Row.RowType = DataControlRowType.DataRow) Then
            Dim chkIncluir As CheckBox = CType(e.Row.FindControl("chkSegmento"), CheckBox)
            Dim lblIdAmenazaSegmento As Label = CType(e.Row.FindControl("lblIdAmenazaSegmento"), Label)

            If (lblIdAmenazaSegmento.Text <> "0") Then
                chkIncluir.Checked = True
            End If

        End If
    End Sub

#End Region

#Region "Cargar datos Agente"

    ''' <summary>
    ''' Cargar los datos del agente generador sobre el cual se van a asociar los segmentos
    ''' </summary>
    Private Sub CargarDatosAgente(ByVal idAgente As Integer)
        ' Loads the agent through the configuration service. The first row of the result supplies
        ' the name, so an empty result throws.
        Dim dataSet As Com.Alvozo.LogicaNegocio.DsAgenteGenerador
        Dim servicioElemGSI As IConfiguracionElementoSGR
        servicioElemGSI = CType(LocalizadorServicios.ObtenerServicio _
                  (LocalizadorServicios.ConfiguracionElementoSGR), _
                  IConfiguracionElementoSGR)

        ' This empty dataset is replaced at once by the service result on the next line.
        dataSet = New Com.Alvozo.LogicaNegocio.DsAgenteGenerador
        dataSet = servicioElemGSI.CargarAgente(idAgente)
        ' The caption is the localized agent label, then the id and a colon, for example "… 7: ".
        lblNombreAgente.Text = String.Format(GetGlobalResourceObject("Idioma", "lblAgenteG")) & " " & idAgente & ": "
        lblDescripcionAgente.Text = dataSet.TblAgenteGenerador(0).nombreAgente

    End Sub

#End Region

#Region "Cargar datos de la amenaza"

    ''' <summary>
    ''' Cargar los datos de la amenaza que esta siendo documentada
    ''' </summary>
    Private Sub CargarDatosAmenaza(ByVal idEstudioAmenaza As Integer)
        ' Loads the study threat and uses its first row for the caption and description. It also
        ' passes the study id on to load the study and company names.
        Dim dataSet As Com.Alvozo.LogicaNegocio.DsEstudioAmenaza
        Dim servicio As ISistemaGestionRiesgosEtapaDos
        Dim idAmenaza As Integer

        servicio = CType(LocalizadorServicios.ObtenerServicio _
                   (LocalizadorServicios.SistemaGestionRiesgosEtapaDos), _
                   ISistemaGestionRiesgosEtapaDos)

        dataSet = servicio.ConsultarEstudioAmenazaPoridEstudioAmenaza(idEstudioAmenaza)

        idAmenaza = dataSet.TblEstudioAmenaza(0).idAmenaza

        lblNombreAmenaza.Text = String.Format(GetGlobalResourceObject("Idioma", "lblAmenaza")) & " " & idAmenaza & ": "
        lblDescripcionAmenaza.Text = dataSet.TblEstudioAmenaza(0).descripcionAmenaza

        idEstudio = dataSet.TblEstudioAmenaza(0).idEstudio
        obtenerNombreEmpresaAndEstudio(idEstudio)

    End Sub

    ''' <summary>
    ''' Consultar el nombre de la empresa y estudio
    ''' </summary>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        ' Uses the stage-one service. Row 0 of the study dataset gives both the study name and the
        ' company name.
        Dim servicioEstudio As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno
        Dim dataSetRiesgo As Com.Alvozo.LogicaNegocio.DsEstudio
        servicioEstudio = CType(LocalizadorServicios.ObtenerServicio _
                      (LocalizadorServicios.SistemaGestionRiesgosEtapaUno), _
                      Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos. _
                        ISistemaGestionRiesgosEtapaUno)
        dataSetRiesgo = servicioEstudio.CargarEstudio(idEstudio)
        lblNombreEstudio.Text = dataSetRiesgo.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dataSetRiesgo.TblEstudio(0).nombreEmpresa
    End Sub
#End Region

#Region "Boton Modificar"

    Protected Sub btnModificar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnModificar.Click
        ' Redirects back to this page with the same ids. The fresh non-postback load rebinds the
        ' grid from the saved associations.
        Response.Redirect("AsociarSegmentoAmenaza.aspx?IdEstudioAmenaza=" & idEstudioAmenaza & "&IdEmpresa=" & idEmpresa & "&IdAgente=" & idAgente & "&IdEstudio=" & Server.UrlEncode(Server.HtmlDecode(lblIdEstudio.Text)))
    End Sub

#End Region

#Region "Boton Cancelar"

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        ' Returns to the address stored in the session under "paginaVolver".
        Response.Redirect(Session("paginaVolver"))
    End Sub

#End Region

#Region "Boton Volver"

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Goes back to the threat documentation page, carrying the same ids and the re-encoded
        ' study id.
        Response.Redirect("DocumentarAmenaza.aspx?IdEstudioAmenaza=" & idEstudioAmenaza & "&IdEmpresa=" & idEmpresa & "&IdAgente=" & idAgente & "&IdEstudio=" & Server.UrlEncode(Server.HtmlDecode(lblIdEstudio.Text)))
    End Sub

#End Region

#Region "Boton Mantenimiento Segmentos"

    Protected Sub btnMantenimientoSegmentos_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMantenimientoSegmentos.Click
        ' Opens segment maintenance with the current ids so that page has the context of this
        ' threat and agent.
        Response.Redirect("../Configuracion/EditarSegmento.aspx?IdEstudioAmenaza=" & idEstudioAmenaza & "&IdEmpresa=" & idEmpresa & "&IdAgente=" & idAgente & "&IdEstudio=" & Server.UrlEncode(Server.HtmlDecode(lblIdEstudio.Text)))
    End Sub

#End Region

#End Region


End Class
