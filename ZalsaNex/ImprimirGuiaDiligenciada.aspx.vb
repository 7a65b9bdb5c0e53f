Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI.WebControls

Public Class ImprimirGuiaDiligenciada
    Inherits BasePage

    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    Dim idMonitoreo As Integer
    Dim seleccionTodo As Boolean
    Dim actualizarEstado As Boolean

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If (Not IsPostBack) Then
            If (Not IsNothing(Request("IdEmpresa"))) Then
                idEmpresa = Request("IdEmpresa")
            End If

            If (Not IsNothing(Request("IdEstudio"))) Then
                idEstudio = Request("IdEstudio")
                CargarNombreEstudio(idEstudio)
                idMonitoreo = ConsultarMonitoreoActual(idEstudio)
                ConsultarAreasOficinas(idMonitoreo)
                ManejarEstadoImprimirGuiaDiligenciada(idEstudio)
            End If

            If (Not IsNothing(Request("IdMonitoreo"))) Then
                idMonitoreo = Request("IdMonitoreo")
            End If

            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudio.Text = Request("IdEstudio")
            lblIdMonitoreo.Text = idMonitoreo

        End If

        If (lblIdEmpresa.Text <> "") Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If (lblIdEstudio.Text <> "") Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If
        If (lblIdMonitoreo.Text <> "") Then
            idMonitoreo = lblIdMonitoreo.Text
        End If
        If (lblSeleccionTodo.Text <> "") Then
            seleccionTodo = lblSeleccionTodo.Text
        End If


        habilitarControles()

    End Sub

    Function habilitarControles()
        Dim DatosSesion As Sesion = Session(WebCambios.DATOS_SESION)
        If DatosSesion.IdPerfil = 6 Then
            ControlesExcluidosReadOnly.Add(btnGenerarGuia)
        End If
        Return ControlesExcluidosReadOnly
    End Function

    ''' <summary>
    ''' Se carga en el label el nombre del estudio.
    ''' </summary>
    ''' <param name="IdEstudio">Identificador del Estudio</param>
    Private Sub CargarNombreEstudio(ByVal IdEstudio As Integer)
        Dim dsEstudio As DsEstudio
        Dim manejadorServicios As ISistemaGestionRiesgosEtapaUno = _
            CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), _
                 ISistemaGestionRiesgosEtapaUno)

        dsEstudio = manejadorServicios.CargarEstudio(IdEstudio)

        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa

        If Not dsEstudio.TblEstudio(0).terminado Then
            actualizarEstado = True
        End If

    End Sub

    ''' <summary>
    ''' Consulta el monitoreo actual del estudio, este es el monitoreo se encuentra en custionamiento
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio</param>
    ''' <returns>Identificador del monitoreo actual</returns>
    Private Function ConsultarMonitoreoActual(ByVal idEstudio) As Integer
        Dim dsMonitoreo As DsMonitoreo
        Dim manejadorServicios As ISistemaGestionRiesgosEtapaSiete = _
            CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), _
                  ISistemaGestionRiesgosEtapaSiete)

        dsMonitoreo = manejadorServicios.CargarMonitoreoActual(idEstudio)
        idMonitoreo = dsMonitoreo.TblMonitoreo(0).idMonitoreo
        lblIdMonitoreo.Text = idMonitoreo

        Return idMonitoreo

    End Function

    ''' <summary>
    ''' Carga los datos de las áreas y oficinas con los que se determina seleccionTodo
    ''' </summary>
    ''' <param name="idMonitoreo">identificador del monitoreo actual</param>
    Private Sub ConsultarAreasOficinas(ByVal idMonitoreo As Integer)
        Dim dsEstudioOficina As DsEstudioOficina
        Dim manejadorServicios As ISistemaGestionRiesgosEtapaSiete = _
            CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), _
                  ISistemaGestionRiesgosEtapaSiete)

        dsEstudioOficina = manejadorServicios.ConsultarAreasOficinasParaMonitoreo(idMonitoreo)

        If (dsEstudioOficina.TblEstudioOficina.Count <> 0) Then
            lblSeleccionTodo.Text = dsEstudioOficina.TblEstudioOficina(0).seleccionTodo
            seleccionTodo = lblSeleccionTodo.Text
            gvAreasYOficinasMonitoreo.DataSource = dsEstudioOficina
            gvAreasYOficinasMonitoreo.DataBind()
            gvAreasYOficinasMonitoreo.Visible = True
            btnGenerarGuia.Visible = True
        Else
            gvAreasYOficinasMonitoreo.Visible = False
            btnGenerarGuia.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Evento que se genera cada vez que se enlaza un dato al gridView de Areas y Oficinas del monitoreo
    ''' actualmente en configuración. Si la oficina no está creada por el usuario, se omite la presentación
    ''' de los items Area Origen y Estado.
    ''' </summary>
    ''' <param name="sender">control que dispara el evento</param>
    ''' <param name="e">argumentos del evento</param>
    Protected Sub gvLAreasYOficinas_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvAreasYOficinasMonitoreo.RowDataBound

        If (e.Row.RowType = DataControlRowType.DataRow) Then
            Dim lblCreadaPorUsuario As Label = e.Row.FindControl("lblCreadaPorUsuario")
            If (lblCreadaPorUsuario.Text = Boolean.FalseString) Then
                e.Row.Cells(2).Text = " "
                e.Row.Cells(3).Text = " "
            End If
        End If

    End Sub

    ''' <summary>
    ''' Selecciona todos los controles checkbox del gridView si se selecciona el checkbox que está en
    ''' el encabezado del gridView, en caso contrario, deseleccióna todos los controles checkbox del gridview.
    ''' </summary>
    ''' <param name="sender">control que dispara el evento</param>
    ''' <param name="e">argumentos del evento</param>
    Protected Sub chkSeleccion_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim chkTodo As CheckBox = sender
        Dim dsEstudioOficina As New DsEstudioOficina
        Dim index As Integer = 0
        Dim lblIdEstudioOficina As Label

        If (chkTodo.Checked) Then
            lblSeleccionTodo.Text = chkTodo.Checked
            seleccionTodo = lblSeleccionTodo.Text
            For Each gridRow As GridViewRow In Me.gvAreasYOficinasMonitoreo.Rows
                If (gridRow.RowType = DataControlRowType.DataRow) Then
                    lblIdEstudioOficina = gridRow.FindControl("lblIdEstudioOficina")
                    dsEstudioOficina.TblEstudioOficina.AddTblEstudioOficinaRow(dsEstudioOficina.TblEstudioOficina.NewTblEstudioOficinaRow())
                    dsEstudioOficina.TblEstudioOficina(index).idEstudioOficina = lblIdEstudioOficina.Text
                    dsEstudioOficina.TblEstudioOficina(index).seleccionImprimir = True
                    index += 1
                End If
            Next
        Else
            lblSeleccionTodo.Text = chkTodo.Checked
            seleccionTodo = lblSeleccionTodo.Text
            For Each gridRow As GridViewRow In Me.gvAreasYOficinasMonitoreo.Rows
                If (gridRow.RowType = DataControlRowType.DataRow) Then
                    lblIdEstudioOficina = gridRow.FindControl("lblIdEstudioOficina")
                    dsEstudioOficina.TblEstudioOficina.AddTblEstudioOficinaRow(dsEstudioOficina.TblEstudioOficina.NewTblEstudioOficinaRow())
                    dsEstudioOficina.TblEstudioOficina(index).idEstudioOficina = lblIdEstudioOficina.Text
                    dsEstudioOficina.TblEstudioOficina(index).seleccionImprimir = False
                    index += 1
                End If
            Next
        End If

        Dim manejadorServicios As ISistemaGestionRiesgosEtapaSiete = _
           CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), _
                 ISistemaGestionRiesgosEtapaSiete)

        Try
            manejadorServicios.ActualizarSeleccionImprimirDeEstudioOficina(dsEstudioOficina)
            ConsultarAreasOficinas(idMonitoreo)
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Evento que genera el reporte de las guías seleccionadas por el usuario
    ''' </summary>
    ''' <param name="sender">control que dispara el evento</param>
    ''' <param name="e">argumentos del evento</param>
    Protected Sub btnGenerarGuia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGenerarGuia.Click

        Dim manejadorServicios As ISistemaGestionRiesgosEtapaSiete = _
          CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), _
                ISistemaGestionRiesgosEtapaSiete)

        'Se guarda la selección que hizo el usuario de reporte a imprimir de cada oficina.
        GuardarSeleccionImprimir()
        If ucErroresLN.Visible Then Exit Sub

        manejadorServicios.GenerarReporteGuias(idEstudio)

        Response.Redirect("../Reportes/Etapa7/ReporteGuiaDeAutoaseguramientoControlesDiligenciadaPorArea.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

    End Sub

    Private Sub GuardarSeleccionImprimir()
        Dim dsEstudioOficina As New DsEstudioOficina
        Dim index As Integer = 0
        Dim chkSeleccion As CheckBox
        Dim lblIdEstudioOficina As Label
        Dim manejadorServicios As ISistemaGestionRiesgosEtapaSiete
        For Each gridRow As GridViewRow In Me.gvAreasYOficinasMonitoreo.Rows
            If (gridRow.RowType = DataControlRowType.DataRow) Then
                chkSeleccion = gridRow.FindControl("chkSeleccion")
                lblIdEstudioOficina = gridRow.FindControl("lblIdEstudioOficina")
                dsEstudioOficina.TblEstudioOficina.AddTblEstudioOficinaRow(dsEstudioOficina.TblEstudioOficina.NewTblEstudioOficinaRow())
                dsEstudioOficina.TblEstudioOficina(index).idEstudioOficina = lblIdEstudioOficina.Text
                dsEstudioOficina.TblEstudioOficina(index).seleccionImprimir = chkSeleccion.Checked
                index += 1
            End If
        Next

        manejadorServicios = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), ISistemaGestionRiesgosEtapaSiete)

        Try
            manejadorServicios.ActualizarSeleccionImprimirDeEstudioOficina(dsEstudioOficina)

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Actualiza la información dentro del Gridview antes de generar el cambio de página 
    ''' </summary>
    ''' <param name="sender">Control que genera el evento</param>
    ''' <param name="e">Argumento asociado al evento</param>
    Protected Sub gvControles_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvAreasYOficinasMonitoreo.PageIndexChanging

        GuardarSeleccionImprimir()

        Dim manejadorServicios As ISistemaGestionRiesgosEtapaSiete = _
            CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), _
                  ISistemaGestionRiesgosEtapaSiete)
        Dim dsEstudioOficina = manejadorServicios.ConsultarAreasOficinasParaMonitoreo(idMonitoreo)

        gvAreasYOficinasMonitoreo.PageIndex = e.NewPageIndex
        gvAreasYOficinasMonitoreo.DataSource = dsEstudioOficina
        gvAreasYOficinasMonitoreo.DataBind()

    End Sub

    ''' <summary>
    ''' Selecciona los controles checkbox del gridView que estan marcados
    ''' </summary>
    ''' <param name="sender">control que dispara el evento</param>
    ''' <param name="e">argumentos del evento</param>
    Protected Sub gvAreasYOficinasMonitoreo_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvAreasYOficinasMonitoreo.RowDataBound
        If (e.Row.RowType = DataControlRowType.DataRow) Then
            Dim chkSeleccion As CheckBox = e.Row.FindControl("chkSeleccion")
            Dim lblSeleccionImprimir As Label = e.Row.FindControl("lblSeleccionImprimir")
            If (lblSeleccionImprimir.Text = Boolean.TrueString) Then
                chkSeleccion.Checked = True
            End If
        ElseIf (e.Row.RowType = DataControlRowType.Header) Then
            Dim chkTodo As CheckBox = e.Row.FindControl("chkTodo")
            If (seleccionTodo) Then
                chkTodo.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Vuelve a la pagina Menú de las guías de autoaseguramiento de controle
    ''' </summary>
    ''' <param name="sender">control que dispara el evento</param>
    ''' <param name="e">argumentos del evento</param>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("MenuGuiasAutoaseguramiento.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    ''' <summary>
    ''' Actualiza el estado de las guías de autoaseguramiento, cuando ya han sido impresas.
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudi</param>
    Private Sub ManejarEstadoImprimirGuiaDiligenciada(ByVal idEstudio As Integer)
        Dim manejadorServicios As ISistemaGestionRiesgosEtapaSiete = _
           CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), _
                 ISistemaGestionRiesgosEtapaSiete)

        Dim datosSesion As Sesion = Session(WebCambios.DATOS_SESION)
        If Not datosSesion.IdPerfil = 6 And actualizarEstado Then
            manejadorServicios.ManejarEstadoImprimirGuiaDiligenciada(idEstudio)
        End If
    End Sub

End Class
