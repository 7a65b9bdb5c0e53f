Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion
Public Class RelacionAmenazasRiesgosEstudio
    Inherits BasePage

    ''' <summary>
    ''' Working copies of the identifiers, filled during each request. The page object is rebuilt on
    ''' every request, so these values carry over to postbacks only through the hidden labels
    ''' (lblIdEmpresa, lblIdEstudioCategoria, lblIdCategoriaRiesgo, lblIdEstudio) that Page_Load
    ''' reads back into them.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    Dim idCategoria As Integer
    Dim idAmenaza As Integer
    Dim idRiesgoAmenaza As Integer
    Dim idRiesgoAmenazaEstudio As Integer
    Dim idEstudioCategoria As Integer
    Dim idUsuario As Integer

#Region "METODOS DE PAGINA"

    ''' <summary>
    ''' Funciones del evento Load
    ''' de la pagina
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hide the error control at the start of every request so that it shows only errors raised
        ' by the current event handler.
        ucErroresLN.Visible = False
        ' Set the button captions from the global "Idioma" resource on every request, postbacks
        ' included.
        btnMantenimientoAmenazas.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMantenimientoAmenazas"))
        btnMantenimientoRelaciones.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMantenimientoRelaciones"))

        ' Query-string values are read only on the first request. Later postbacks get their
        ' identifiers back from the labels that are filled at the end of this block.
        If Not IsPostBack Then

            If Not IsNothing(Request("IdEmpresa")) Then
                ' Request returns a string, and assigning it converts it to Integer. The query
                ' value must therefore be numeric, or the conversion throws.
                idEmpresa = Request("IdEmpresa")
            End If
            ' This provisional study id comes from the query string.
            ' ConsultarDatosCategoriaAndEstudioPoridEstudioCategoria overwrites it with the study
            ' that belongs to the study-category when IdEstudioCategoria is present.
            lblIdEstudio.Text = Request("IdEstudio")

            If Not IsNothing(Request("IdEstudioCategoria")) Then

                idEstudioCategoria = Request("IdEstudioCategoria")

                ' This call must come before the two CInt conversions below. It is what fills
                ' lblIdEstudio and lblIdCategoriaRiesgo, and CInt on an empty label throws.
                ConsultarDatosCategoriaAndEstudioPoridEstudioCategoria(idEstudioCategoria)

                idEstudio = CInt(lblIdEstudio.Text)
                idCategoria = CInt(lblIdCategoriaRiesgo.Text)

                ' Order matters here: LlenarRelacionAmenazasCategoria also reads lblIdEstudio into
                ' the idEstudio field, so the label has to be set first.
                LlenarRelacionAmenazasCategoria(idCategoria)
                LlenarRiesgoAmenazaEstudio(idEstudio, idCategoria)
                CargarEstudio(idEstudio)

            End If

            ' Store the ids in labels so postbacks can recover them. If IdEstudioCategoria was
            ' absent, idEstudioCategoria is still 0, so the label holds "0".
            lblIdEmpresa.Text = idEmpresa
            lblIdEstudioCategoria.Text = idEstudioCategoria

        End If

        ' Each id is restored only when its label has text. lblIdCategoriaRiesgo stays empty when
        ' the page was opened without IdEstudioCategoria, and idCategoria then remains 0.
        If (lblIdEmpresa.Text <> "") Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
        End If
        If (lblIdEstudioCategoria.Text <> "") Then
            idEstudioCategoria = CType(lblIdEstudioCategoria.Text, Integer)
        End If
        If (lblIdCategoriaRiesgo.Text <> "") Then
            idCategoria = CType(lblIdCategoriaRiesgo.Text, Integer)
        End If

    End Sub

    ''' <summary>
    ''' Carga los identificares del Estudio y 
    ''' la Categoria para el Id de EstudioCategoria.
    ''' </summary>
    ''' <param name="idEstudioCategoria"></param>
    ''' <remarks></remarks>
    Public Sub ConsultarDatosCategoriaAndEstudioPoridEstudioCategoria(ByVal idEstudioCategoria As Integer)

        ' Resolves the study and the risk category of a study-category through the stage-two
        ' service. It writes them into labels instead of returning them, so callers read
        ' lblIdEstudio and lblIdCategoriaRiesgo afterwards.
        Dim dsDatosCategoriaAndEstudio As DsRiesgoAmenazaEstudio
        Dim servicioSGRE2 As ISistemaGestionRiesgosEtapaDos
        servicioSGRE2 = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)

        dsDatosCategoriaAndEstudio = servicioSGRE2.CargarIdentificadoresDeEstudioAndCategoriaRiesgoPoridEstudioCategoria(idEstudioCategoria)

        ' Only the first row of the result is used, so the service must return at least one row
        ' for this id. Indexing row 0 of an empty table throws.
        lblIdEstudio.Text = dsDatosCategoriaAndEstudio.TblRiesgoAmenazaEstudio(0).idEstudio
        lblIdCategoriaRiesgo.Text = dsDatosCategoriaAndEstudio.TblRiesgoAmenazaEstudio(0).idCategoriaRiesgo
        ' The category caption joins the id and the description with a dash. For example, category
        ' 5 with description "Natural" is shown as "5-Natural".
        lblNombreCategoria.Text = dsDatosCategoriaAndEstudio.TblRiesgoAmenazaEstudio(0).idCategoriaRiesgo & "-" & dsDatosCategoriaAndEstudio.TblRiesgoAmenazaEstudio(0).descripcionCategoria

    End Sub

    ''' <summary>
    ''' Llena los datos del Estudio
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CargarEstudio(ByVal idEstudio As Integer)
        ' Fills only the company and study names for the header, taken from the first row of the
        ' study data set.
        Dim dsEstudio As DsEstudio
        Dim servicioSGR As ISistemaGestionRiesgosEtapaUno
        servicioSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        dsEstudio = servicioSGR.CargarEstudio(idEstudio)

        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio

    End Sub

#End Region

#Region "RELACION AMENAZAS POR CATEGORIA"
    ''' <summary>
    ''' Funcion que consulta en la capa lógica de negocio
    ''' las Amenzas de acuerdo al IdCategoria
    ''' </summary>
    ''' <param name="IdCategoria"></param>
    ''' <remarks></remarks>
    Private Sub LlenarRelacionAmenazasCategoria(ByVal IdCategoria As Integer)
        ' Binds gvListaAmenazasRiesgo with the risk-threat rows for the category and the current
        ' study. When the result is empty, it hides the grid and shows a "no relation" message
        ' instead.
        Dim servicioCSGR As IConfiguracionElementoSGR
        servicioCSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        ' This sets the shared idEstudio field as a side effect. Handlers that call this method
        ' and then LlenarRiesgoAmenazaEstudio(idEstudio, ...) rely on that assignment.
        idEstudio = CInt(lblIdEstudio.Text)
        Dim ds As DsRiesgoAmenaza = servicioCSGR.ConsultarRiesgoAmenazaPoridCategoriaRiesgoYNoEstudio(IdCategoria, idEstudio)
        ' Only the first table of the data set is checked for rows. A count of zero switches the
        ' page to the message.
        If ds.Tables(0).Rows.Count() <= 0 Then
            gvListaAmenazasRiesgo.Visible = False
            lblNoRelacion.Text = String.Format(GetLocalResourceObject("lblNoExisteRelacion"))
            lblNoRelacion.Visible = True
        Else
            gvListaAmenazasRiesgo.DataSource = ds
            gvListaAmenazasRiesgo.DataBind()
            gvListaAmenazasRiesgo.Visible = True
            lblNoRelacion.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Funcion que consulta en la capa lógica de negocio
    ''' las Amenzas de acuerdo al IdCategoria, seleccìona 
    ''' la amenza seleccionada.
    ''' </summary>
    ''' <param name="IdCategoria"></param>
    ''' <remarks></remarks>
    Private Sub LlenarRelacionAmenazasCategoriaConIdAmenazaSel(ByVal IdCategoria As Integer, ByVal idAmenaza As Integer)
        ' Same query and binding as LlenarRelacionAmenazasCategoria, but it first marks exactly
        ' one row through its seleccion column so that RowDataBound highlights it and gives it
        ' focus.
        Dim servicioCSGR As IConfiguracionElementoSGR
        servicioCSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        idEstudio = CInt(lblIdEstudio.Text)
        Dim ds As DsRiesgoAmenaza = servicioCSGR.ConsultarRiesgoAmenazaPoridCategoriaRiesgoYNoEstudio(IdCategoria, idEstudio)
        If ds.Tables(0).Rows.Count() <= 0 Then
            gvListaAmenazasRiesgo.Visible = False
            lblNoRelacion.Text = String.Format(GetLocalResourceObject("lblNoExisteRelacion"))
            lblNoRelacion.Visible = True
        Else
            Dim contadorFilas As Integer = 0
            ' The first row in data-set order whose idAmenaza is greater than the given id gets
            ' "True", and every other row gets "False". For example, with given id 7 and rows 3,
            ' 7, 9, 12, only row 9 is marked. If no row is greater, no row is marked.
            For Each filaAmenaza As DsRiesgoAmenaza.TblRiesgoAmenazaRow In ds.TblRiesgoAmenaza
                If (filaAmenaza.idAmenaza > idAmenaza) Then
                    If contadorFilas = 0 Then
                        filaAmenaza.seleccion = "True"
                        contadorFilas += 1
                    Else
                        filaAmenaza.seleccion = "False"
                    End If
                Else
                    filaAmenaza.seleccion = "False"
                End If
            Next
            gvListaAmenazasRiesgo.DataSource = ds
            gvListaAmenazasRiesgo.DataBind()
            gvListaAmenazasRiesgo.Visible = True
            lblNoRelacion.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Cuando el grid es llenado pone los colores
    ''' a las filas en el estado Selecente/Desactivar
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub gvListaAmenazasRiesgo_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaAmenazasRiesgo.RowDataBound

        ' Header and footer rows are skipped. Only data rows carry the lblSeleccion template
        ' label.
        If e.Row.RowType = DataControlRowType.DataRow Then

            ' lblSeleccion shows the seleccion column as text. "True" paints the first four cells
            ' light blue and focuses the row, "False" paints them white, and any other text, such
            ' as an empty value, leaves the default colors. The grid must have at least four cells
            ' per row.
            Dim lblSeleccion As Label = CType(e.Row.FindControl("lblSeleccion"), Label)
            If (lblSeleccion.Text = "True") Then
                e.Row.Cells(0).BackColor = Drawing.Color.LightBlue
                e.Row.Cells(1).BackColor = Drawing.Color.LightBlue
                e.Row.Cells(2).BackColor = Drawing.Color.LightBlue
                e.Row.Cells(3).BackColor = Drawing.Color.LightBlue
                e.Row.Cells(0).Focus()
            ElseIf (lblSeleccion.Text = "False") Then
                e.Row.Cells(0).BackColor = Drawing.Color.White
                e.Row.Cells(1).BackColor = Drawing.Color.White
                e.Row.Cells(2).BackColor = Drawing.Color.White
                e.Row.Cells(3).BackColor = Drawing.Color.White
            End If
        End If
    End Sub

#End Region

#Region "RELACIÓN AMENAZA CATEGORIA-ESTUDIO"

    ''' <summary>
    ''' Funcion que consuta en la capa lógica de negocio
    ''' las amenazas que ya fueron asignadas
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LlenarRiesgoAmenazaEstudio(ByVal IdEstudio As Integer, ByVal IdCategoria As Integer)
        ' Binds gvCategoriaAmenazaEstudio with the threats already linked to the study and
        ' category. When there are none, it hides the grid and shows the "no element" message.
        Dim servicioCSGRE2 As ISistemaGestionRiesgosEtapaDos
        servicioCSGRE2 = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)
        Dim ds As DsRiesgoAmenazaEstudio = servicioCSGRE2.ConsultarAmenazaPoridEstudioAndidCategoria(IdEstudio, IdCategoria)
        If ds.Tables(0).Rows.Count() <= 0 Then
            gvCategoriaAmenazaEstudio.Visible = False
            lblNoAmenaza.Visible = True
            lblNoAmenaza.Text = String.Format(GetLocalResourceObject("lblNoElemento"))
        Else
            gvCategoriaAmenazaEstudio.DataSource = ds
            gvCategoriaAmenazaEstudio.DataBind()
            gvCategoriaAmenazaEstudio.Visible = True
            lblNoAmenaza.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Evento del CheckBox que se presenta al 
    ''' seleccionar una amenaza a la lista de
    ''' amenazas. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub chkSeleccionarAmenaza_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        ' The checkbox's NamingContainer is the GridViewRow that holds it, so FindControl on that
        ' row returns the id label of the same threat.
        Dim chkDeSelec As CheckBox = CType(sender, CheckBox)
        chkDeSelec.Focus()

        Dim gvFila As GridViewRow
        gvFila = CType(chkDeSelec.NamingContainer, GridViewRow)

        Dim lblIdAmenaza As Label = CType(gvFila.FindControl("lblIdAmenaza"), Label)

        Dim servicioCSGRE2 As IConfiguracionElementoSGR
        servicioCSGRE2 = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)

        ' The id label is hidden and then read. Its Text is still available server-side after it
        ' is hidden.
        lblIdAmenaza.Visible = False
        idAmenaza = CInt(lblIdAmenaza.Text)

        Dim dsAmenaza As DsAmenaza
        ' Loads the threat by id and shows its detail text in txtDescripcionAmenaza. The result
        ' must contain at least one row.
        dsAmenaza = servicioCSGRE2.CargarAmenaza(idAmenaza)

        txtDescripcionAmenaza.Text = dsAmenaza.TblAmenaza(0).detalleAmenaza

    End Sub

    ''' <summary>
    ''' Evento del CheckBox que se presenta al 
    ''' quitar una amenaza a la lista de
    ''' amenazas. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub chkDesmarcarAmenaza_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Resolves the row and its threat-id label in the same way as
        ' chkSeleccionarAmenaza_CheckedChanged.
        Dim chkDeSelec As CheckBox = CType(sender, CheckBox)
        Dim grvFila As GridViewRow = CType(chkDeSelec.NamingContainer, GridViewRow)
        Dim lblIdAmenaza As Label = CType(grvFila.FindControl("lblIdAmenaza"), Label)
    End Sub

    ''' <summary>
    ''' Evento del Botón que asigna la Amenaza
    ''' a la Categoria y al Estudio
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnAsignarAmenaza_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAsignarAmenaza.Click

        Dim chkSeleccionarAmenaza As CheckBox
        ' The session must hold a Sesion object under WebCambios.DATOS_SESION. Its user id is
        ' stamped on every row sent to the service.
        Dim datosUsuario As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        idUsuario = datosUsuario.IdUsuario
        Dim dsCategoriaAmenazaEstudio As DsRiesgoAmenazaEstudio
        lblNoSeleccion.Visible = False


        ' A fresh, empty data set is built on each click. Row i of the table is therefore always
        ' the row just added, because i counts the rows appended so far.
        dsCategoriaAmenazaEstudio = New DsRiesgoAmenazaEstudio()

        Dim i As Integer = 0
        For Each rFila As GridViewRow In gvListaAmenazasRiesgo.Rows
            chkSeleccionarAmenaza = CType(rFila.FindControl("chkSeleccionarAmenaza"), CheckBox)

            ' Any unchecked row turns the "no selection" message on. After the loop, the message
            ' is turned off again if at least one row was checked. The net effect is that the
            ' message remains only when the grid has rows and none of them is checked.
            If (chkSeleccionarAmenaza.Checked = True) Then

                Dim lblIdRiesgoAmenaza As Label = CType(rFila.FindControl("lblIdRiesgoAmenaza"), Label)
                Dim lblIdEstudioCategoria As Label = CType(rFila.FindControl("lblIdEstudioCategoria"), Label)
                Dim lblIdAmenaza As Label = CType(rFila.FindControl("lblIdAmenaza"), Label)
                idEstudio = CInt(lblIdEstudio.Text)
                idRiesgoAmenaza = CInt(lblIdRiesgoAmenaza.Text)
                idEstudioCategoria = CInt(lblIdEstudioCategoria.Text)
                ' The company id comes from lblIdEmpresa, which Page_Load filled. The study id
                ' comes from lblIdEstudio, not from the row.
                idEmpresa = CInt(lblIdEmpresa.Text)
                idAmenaza = CInt(lblIdAmenaza.Text)

                dsCategoriaAmenazaEstudio.TblRiesgoAmenazaEstudio.AddTblRiesgoAmenazaEstudioRow(dsCategoriaAmenazaEstudio.TblRiesgoAmenazaEstudio.NewTblRiesgoAmenazaEstudioRow)
                ' New assignments are sent with idRiesgoAmenazaEstudio set to 0.
                dsCategoriaAmenazaEstudio.TblRiesgoAmenazaEstudio(i).idRiesgoAmenazaEstudio = 0
                dsCategoriaAmenazaEstudio.TblRiesgoAmenazaEstudio(i).idRiesgoAmenaza = idRiesgoAmenaza
                dsCategoriaAmenazaEstudio.TblRiesgoAmenazaEstudio(i).idEstudioCategoria = idEstudioCategoria
                dsCategoriaAmenazaEstudio.TblRiesgoAmenazaEstudio(i).idEstudio = idEstudio
                dsCategoriaAmenazaEstudio.TblRiesgoAmenazaEstudio(i).idEmpresa = idEmpresa
                dsCategoriaAmenazaEstudio.TblRiesgoAmenazaEstudio(i).idAmenaza = idAmenaza
                dsCategoriaAmenazaEstudio.TblRiesgoAmenazaEstudio(i).idUsuario = idUsuario
                i += 1
            Else
                lblNoSeleccion.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoSeleccion"))
                lblNoSeleccion.Visible = True
            End If
        Next
        If (i <> 0) Then
            lblNoSeleccion.Visible = False
        End If

        Dim servicioSGR As ISistemaGestionRiesgosEtapaDos
        servicioSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)

        Try
            ' The service is called only when at least one row was collected.
            If (dsCategoriaAmenazaEstudio.TblRiesgoAmenazaEstudio.Rows.Count > 0) Then
                servicioSGR.GuardarAmenazasEstudio(dsCategoriaAmenazaEstudio)
            End If
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblRelacionExito"))
            ' When nothing was checked, the handler returns here without showing success or
            ' rebinding the grids, so the user's current view stays as it is.
            If (lblNoSeleccion.Visible = True) Then
                lblExito.Visible = False
                Return
            Else
                lblNoSeleccion.Visible = False
                lblExito.Visible = True
                btnVolver.Visible = True
            End If

        Catch excepcionLN As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(excepcionLN)
            Return
        End Try

        ' After a save, the list is rebound so that the row following the last assigned threat is
        ' highlighted. For example, with threats 4 and 9 saved, index 1 gives id 9, and the first
        ' listed threat with an id above 9 is highlighted.
        Dim contadorFilas As Integer = dsCategoriaAmenazaEstudio.TblRiesgoAmenazaEstudio.Count
        Dim idxAmenazaSeleccionada As Integer = contadorFilas - 1
        If contadorFilas > 0 Then
            LlenarRelacionAmenazasCategoriaConIdAmenazaSel(idCategoria, dsCategoriaAmenazaEstudio.TblRiesgoAmenazaEstudio(idxAmenazaSeleccionada).idAmenaza)
        Else
            ' With no rows saved (an empty grid), this plain rebind runs. It also sets idEstudio
            ' from the label for the call below.
            LlenarRelacionAmenazasCategoria(idCategoria)
        End If
        LlenarRiesgoAmenazaEstudio(idEstudio, idCategoria)
    End Sub

    ''' <summary>
    ''' Evento del Botón que asigna todas las
    ''' amenazas a la Categoria y al Estudio
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnAsignarAmenazaTodas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAsignarAmenazaTodas.Click
        ' Collects every row of gvListaAmenazasRiesgo, whatever the state of its checkbox, into a
        ' new data set and saves them all with idRiesgoAmenazaEstudio set to 0.
        Dim datosUsuario As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        idUsuario = datosUsuario.IdUsuario

        Dim dsCategoriaAmenazaEstudio As DsRiesgoAmenazaEstudio
        lblNoSeleccion.Visible = False


        dsCategoriaAmenazaEstudio = New DsRiesgoAmenazaEstudio()

        Dim i As Integer = 0
        For Each rFila As GridViewRow In gvListaAmenazasRiesgo.Rows

            Dim lblIdRiesgoAmenaza As Label = CType(rFila.FindControl("lblIdRiesgoAmenaza"), Label)
            Dim lblIdEstudioCategoria As Label = CType(rFila.FindControl("lblIdEstudioCategoria"), Label)
            Dim lblIdAmenaza As Label = CType(rFila.FindControl("lblIdAmenaza"), Label)
            idEstudio = CInt(lblIdEstudio.Text)
            idRiesgoAmenaza = CInt(lblIdRiesgoAmenaza.Text)
            idEstudioCategoria = CInt(lblIdEstudioCategoria.Text)
            idEmpresa = CInt(lblIdEmpresa.Text)
            idAmenaza = CInt(lblIdAmenaza.Text)

            dsCategoriaAmenazaEstudio.TblRiesgoAmenazaEstudio.AddTblRiesgoAmenazaEstudioRow(dsCategoriaAmenazaEstudio.TblRiesgoAmenazaEstudio.NewTblRiesgoAmenazaEstudioRow)
            dsCategoriaAmenazaEstudio.TblRiesgoAmenazaEstudio(i).idRiesgoAmenazaEstudio = 0
            dsCategoriaAmenazaEstudio.TblRiesgoAmenazaEstudio(i).idRiesgoAmenaza = idRiesgoAmenaza
            dsCategoriaAmenazaEstudio.TblRiesgoAmenazaEstudio(i).idEstudioCategoria = idEstudioCategoria
            dsCategoriaAmenazaEstudio.TblRiesgoAmenazaEstudio(i).idEstudio = idEstudio
            dsCategoriaAmenazaEstudio.TblRiesgoAmenazaEstudio(i).idEmpresa = idEmpresa
            dsCategoriaAmenazaEstudio.TblRiesgoAmenazaEstudio(i).idAmenaza = idAmenaza
            dsCategoriaAmenazaEstudio.TblRiesgoAmenazaEstudio(i).idUsuario = idUsuario
            i += 1

        Next

        Dim servicioSGR As ISistemaGestionRiesgosEtapaDos
        servicioSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)

        Try
            ' Unlike the single-selection handler, this one calls the service even when the grid
            ' produced no rows, and it reports success either way.
            servicioSGR.GuardarAmenazasEstudio(dsCategoriaAmenazaEstudio)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblRelacionExito"))
            lblExito.Visible = True
            btnVolver.Visible = True

        Catch excepcionLN As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(excepcionLN)
            Return
        End Try

        ' Rebinding uses idCategoria as restored in Page_Load from lblIdCategoriaRiesgo, and
        ' idEstudio as last read from lblIdEstudio.
        LlenarRelacionAmenazasCategoria(idCategoria)
        LlenarRiesgoAmenazaEstudio(idEstudio, idCategoria)

    End Sub

    ''' <summary>
    ''' Evento del Botón que desasigna las 
    ''' amenazas a la Categoria y al Estudio
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnDesasignarAmenaza_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDesasignarAmenaza.Click
        ' Works on gvCategoriaAmenazaEstudio, the list of threats already assigned. Each checked
        ' row is sent for deletion with its existing idRiesgoAmenazaEstudio; idEmpresa is not set
        ' on these rows.
        Dim chkDeseleccionarAmenaza As CheckBox
        Dim datosUsuario As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        idUsuario = datosUsuario.IdUsuario

        Dim dsAmenazaCategoriaEstudio As DsRiesgoAmenazaEstudio
        lblNoSeleccion.Visible = False

        dsAmenazaCategoriaEstudio = New DsRiesgoAmenazaEstudio()
        Dim i As Integer = 0
        For Each rFila As GridViewRow In gvCategoriaAmenazaEstudio.Rows
            chkDeseleccionarAmenaza = CType(rFila.FindControl("chkDesmarcarAmenaza"), CheckBox)

            ' The "no selection" message follows the same rule as in btnAsignarAmenaza_Click: an
            ' unchecked row turns it on, and the check after the loop turns it off when at least
            ' one row was checked.
            If (chkDeseleccionarAmenaza.Checked = True) Then

                Dim lblIdAmenaza As Label = CType(rFila.FindControl("lblIdAmenaza"), Label)
                Dim lblIdEstudioCategoria As Label = CType(rFila.FindControl("lblIdEstudioCategoria"), Label)
                Dim lblIdRiesgoAmenaza As Label = CType(rFila.FindControl("lblIdRiesgoAmenaza"), Label)
                Dim lblIdRiesgoAmenazaEstudio As Label = CType(rFila.FindControl("lblIdRiesgoAmenazaEstudio"), Label)

                idEstudio = CInt(lblIdEstudio.Text)
                idAmenaza = CInt(lblIdAmenaza.Text)
                idEstudioCategoria = CInt(lblIdEstudioCategoria.Text)
                idRiesgoAmenaza = CInt(lblIdRiesgoAmenaza.Text)
                idRiesgoAmenazaEstudio = CInt(lblIdRiesgoAmenazaEstudio.Text)

                dsAmenazaCategoriaEstudio.TblRiesgoAmenazaEstudio.AddTblRiesgoAmenazaEstudioRow(dsAmenazaCategoriaEstudio.TblRiesgoAmenazaEstudio.NewTblRiesgoAmenazaEstudioRow)
                dsAmenazaCategoriaEstudio.TblRiesgoAmenazaEstudio(i).idRiesgoAmenazaEstudio = idRiesgoAmenazaEstudio
                dsAmenazaCategoriaEstudio.TblRiesgoAmenazaEstudio(i).idEstudio = idEstudio
                dsAmenazaCategoriaEstudio.TblRiesgoAmenazaEstudio(i).idAmenaza = idAmenaza
                dsAmenazaCategoriaEstudio.TblRiesgoAmenazaEstudio(i).idRiesgoAmenaza = idRiesgoAmenaza
                dsAmenazaCategoriaEstudio.TblRiesgoAmenazaEstudio(i).idEstudioCategoria = idEstudioCategoria
                dsAmenazaCategoriaEstudio.TblRiesgoAmenazaEstudio(i).idUsuario = idUsuario
                i += 1
            Else
                lblNoSeleccion.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoSeleccion"))
                lblNoSeleccion.Visible = True
            End If

        Next

        If (i <> 0) Then
            lblNoSeleccion.Visible = False
        End If

        Dim servicioSGR As ISistemaGestionRiesgosEtapaDos
        servicioSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)

        Try
            ' The delete call runs even when no row was checked. In that case only the success
            ' label is suppressed, and the grids are still rebound below.
            servicioSGR.EliminarAmenazasEstudio(dsAmenazaCategoriaEstudio)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblEliminarRelacionExito"))
            If (lblNoSeleccion.Visible = True) Then
                lblExito.Visible = False
            Else
                lblNoSeleccion.Visible = False
                lblExito.Visible = True
            End If
            ' The back button is shown after any call to the service that does not throw, whatever
            ' the selection was.
            btnVolver.Visible = True

        Catch excepcionLN As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(excepcionLN)
            Return
        End Try

        LlenarRelacionAmenazasCategoria(idCategoria)
        LlenarRiesgoAmenazaEstudio(idEstudio, idCategoria)

    End Sub

    ''' <summary>
    ''' Evento del Botón que desasigna todas las 
    ''' amenazas a la Categoria y al Estudio
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnDesasignarAmenazaTodas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDesasignarAmenazaTodas.Click

        ' Sends every row of gvCategoriaAmenazaEstudio for deletion, ignoring the checkboxes, and
        ' then rebinds both grids.
        Dim datosUsuario As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        idUsuario = datosUsuario.IdUsuario

        Dim dsAmenazaCategoriaEstudio As DsRiesgoAmenazaEstudio
        lblNoSeleccion.Visible = False

        dsAmenazaCategoriaEstudio = New DsRiesgoAmenazaEstudio()
        Dim i As Integer = 0
        For Each rFila As GridViewRow In gvCategoriaAmenazaEstudio.Rows

            Dim lblIdAmenaza As Label = CType(rFila.FindControl("lblIdAmenaza"), Label)
            Dim lblIdEstudioCategoria As Label = CType(rFila.FindControl("lblIdEstudioCategoria"), Label)
            Dim lblIdRiesgoAmenaza As Label = CType(rFila.FindControl("lblIdRiesgoAmenaza"), Label)
            Dim lblIdRiesgoAmenazaEstudio As Label = CType(rFila.FindControl("lblIdRiesgoAmenazaEstudio"), Label)

            idEstudio = CInt(lblIdEstudio.Text)
            idAmenaza = CInt(lblIdAmenaza.Text)
            idEstudioCategoria = CInt(lblIdEstudioCategoria.Text)
            idRiesgoAmenaza = CInt(lblIdRiesgoAmenaza.Text)
            idRiesgoAmenazaEstudio = CInt(lblIdRiesgoAmenazaEstudio.Text)

            dsAmenazaCategoriaEstudio.TblRiesgoAmenazaEstudio.AddTblRiesgoAmenazaEstudioRow(dsAmenazaCategoriaEstudio.TblRiesgoAmenazaEstudio.NewTblRiesgoAmenazaEstudioRow)
            dsAmenazaCategoriaEstudio.TblRiesgoAmenazaEstudio(i).idRiesgoAmenazaEstudio = idRiesgoAmenazaEstudio
            dsAmenazaCategoriaEstudio.TblRiesgoAmenazaEstudio(i).idEstudio = idEstudio
            dsAmenazaCategoriaEstudio.TblRiesgoAmenazaEstudio(i).idAmenaza = idAmenaza
            dsAmenazaCategoriaEstudio.TblRiesgoAmenazaEstudio(i).idRiesgoAmenaza = idRiesgoAmenaza
            dsAmenazaCategoriaEstudio.TblRiesgoAmenazaEstudio(i).idEstudioCategoria = idEstudioCategoria
            dsAmenazaCategoriaEstudio.TblRiesgoAmenazaEstudio(i).idUsuario = idUsuario
            i += 1

        Next

        Dim servicioSGR As ISistemaGestionRiesgosEtapaDos
        servicioSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)

        Try
            servicioSGR.EliminarAmenazasEstudio(dsAmenazaCategoriaEstudio)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblEliminarRelacionExito"))
            lblExito.Visible = True
            lblNoSeleccion.Visible = False
            btnVolver.Visible = True
        Catch excepcionLN As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(excepcionLN)
            Return
        End Try

        ' idCategoria is read from lblIdCategoriaRiesgo again before rebinding. CInt requires the
        ' label to be non-empty.
        idCategoria = CInt(lblIdCategoriaRiesgo.Text)
        LlenarRelacionAmenazasCategoria(idCategoria)
        LlenarRiesgoAmenazaEstudio(idEstudio, idCategoria)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Returns to the study's risk list. idEmpresa comes from lblIdEmpresa through Page_Load.
        ' Response.Redirect with only a URL ends the current response.
        idEstudio = CInt(lblIdEstudio.Text)
        Response.Redirect("ListarRiesgosEstudio.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    ''' <summary>
    ''' Evento del Botón Mantenimiento Amenazas que
    ''' redirecciona a la pagina ListarAmenazas.aspx
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnMantenimientoAmenazas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMantenimientoAmenazas.Click

        ' Both ids are read from their labels. lblIdEstudioCategoria holds "0" when the page was
        ' opened without IdEstudioCategoria, and the conversion throws if a label is empty.
        idEstudioCategoria = CType(lblIdEstudioCategoria.Text, Integer)
        idEmpresa = CType(lblIdEmpresa.Text, Integer)
        Response.Redirect("../Configuracion/ListarAmenazas.aspx?IdEmpresa=" & idEmpresa & "&IdEstudioCategoria=" & idEstudioCategoria & "&IdEstudio=" & lblIdEstudio.Text & "")

    End Sub

    ''' <summary>
    ''' Evento del Botón Mantenimiento Relaciones que
    ''' redirecciona a la pagina EstablecerRelCategoriaAmenaza.aspx
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnMantenimientoRelaciones_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMantenimientoRelaciones.Click
        idEstudioCategoria = CType(lblIdEstudioCategoria.Text, Integer)
        ' The company id is not passed to the relations page; only the study-category and study
        ' ids are.
        Response.Redirect("../Configuracion/EstablecerRelCategoriaAmenaza.aspx?IdEstudioCategoria=" & idEstudioCategoria & "&IdEstudio=" & lblIdEstudio.Text & "")
    End Sub


#End Region

End Class
