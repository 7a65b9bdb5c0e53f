Imports System.Configuration.ConfigurationSettings
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio.Configuracion

Public Class ImprimirGuiaBcpDiligenciada
    Inherits BasePage

    Dim idEmpresa As Integer
    Dim idMonitoreoBcp As Integer
    Dim seleccionTodo As Boolean

    ''' <summary>
    ''' Evento Load de la pagina ImprimirGuiaBcpDiligenciada.aspx
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ucErroresLN.Visible = False
     
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
                lblIdEmpresa.Text = Request("IdEmpresa")
                'Carga el nombre de la empresa seleccionada
                CargarNombreEmpresa(idEmpresa)

                'Consulta el monitoreo actual de la empresa
                idMonitoreoBcp = ConsultarMonitoreoPorIdEmpresa(idEmpresa)
                'Consulta las areas y oficinas seleccionadas para monitoreo
                ConsultarAreasOficinas(idMonitoreoBcp)

                ManejarEstadoImprimirGuiaBcpDiligenciada(idEmpresa)

            End If

            If Not IsNothing(Request("IdMonitoreo")) Then
                idMonitoreoBcp = Request("IdMonitoreo")
                lblIdMonitoreoBcp.Text = idMonitoreoBcp


                'Consulta las areas y oficinas seleccionadas para monitoreo
                ConsultarAreasOficinas(idMonitoreoBcp)

            End If
        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
        If lblIdMonitoreoBcp.Text <> "" Then
            idMonitoreoBcp = lblIdMonitoreoBcp.Text
        End If
        If lblSeleccionTodo.Text <> "" Then
            seleccionTodo = lblSeleccionTodo.Text
        End If
        habilitarControles()


    End Sub

    Public Function habilitarControles()

        Dim sesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        If sesion.IdPerfil = 6 Then
            'hay que agregar a la coleccion la lista de controles que se desea quedan en modo solo lectura
            ControlesExcluidosReadOnly.Add(btnGenerarGuia)
        End If

        Return ControlesExcluidosReadOnly
    End Function


    ''' <summary>
    ''' Consulta el nombre de la empresa
    ''' </summary>
    ''' <param name="IdEmpresa">Parametro que tiene el id de la empresa</param>
    ''' <remarks></remarks>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        'Se consulta el nombre de la empresa
        Dim servicioConfiguracionEmpresa As IConfiguracionEmpresa = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsConsultarEmpresa As Com.Alvozo.LogicaNegocio.DsEmpresa = servicioConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dsConsultarEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' COnsulta el monitoreo de acuerdo al id de la empresa
    ''' </summary>
    ''' <param name="idEmpresa">Parametro que tiene el id de la empresa</param>
    ''' <remarks></remarks>
    Private Function ConsultarMonitoreoPorIdEmpresa(ByVal idEmpresa As Integer)
        Dim servicioMonitoreo As IMonitoreoBcp = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.MonitoreoBcp)
        Dim dsMonitoreoBcp As Com.Alvozo.LogicaNegocio.DsMonitoreoBcp = servicioMonitoreo.CargarMonitoreoActualDeBcp(idEmpresa)

        If dsMonitoreoBcp.TblMonitoreoBcp.Count > 0 Then
            lblIdMonitoreoBcp.Text = dsMonitoreoBcp.TblMonitoreoBcp(0).idMonitoreoBcp
        End If
        Return lblIdMonitoreoBcp.Text
    End Function

    ''' <summary>
    ''' CArga las areas y oficinas seleccionadas para un monitoreo
    ''' </summary>
    ''' <param name="idMonitoreoBcp">Parametro que tiene el id del monitoreo</param>
    ''' <remarks></remarks>
    Private Sub ConsultarAreasOficinas(ByVal idMonitoreoBcp As Integer)

        Dim servicioMonitoreo As IMonitoreoBcp = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.MonitoreoBcp)
        Dim dsOficinaMonitoreoBcp As Com.Alvozo.LogicaNegocio.DsOficinaMonitoreoBcp = servicioMonitoreo.ConsultarAreasOficinasSeleccionadasParaMonitoreo(idMonitoreoBcp)
        If dsOficinaMonitoreoBcp.TblOficinaMonitoreoBcp.Count <> 0 Then
            gvAreasYOficinasMonitoreo.DataSource = dsOficinaMonitoreoBcp
            gvAreasYOficinasMonitoreo.DataBind()


            gvAreasYOficinasMonitoreo.Visible = True
            btnGenerarGuia.Visible = True

        Else
            gvAreasYOficinasMonitoreo.Visible = False
            btnGenerarGuia.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Manejador del evento RowDataBound de la grilla gvAreasYOficinasMonitoreo
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub gvLAreasYOficinas_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvAreasYOficinasMonitoreo.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            ' Se obtiene el label del row
            Dim lblCreadaPorUsuario As Label = CType(e.Row.FindControl("lblCreadaPorUsuario"), Label)

            If lblCreadaPorUsuario.Text = Boolean.FalseString Then
                e.Row.Cells(2).Text = " "
                e.Row.Cells(3).Text = " "
            End If
        End If
    End Sub

    ''' <summary>
    ''' Activa y desactiva los checkbox de la grilla cuando se le da click al checkbox del encabezado 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub chkSeleccion_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim dsOficinaMonitoreo As New Com.Alvozo.LogicaNegocio.DsOficinaMonitoreoBcp
        Dim checkBoxSeleccion As CheckBox = CType(sender, CheckBox)
        Dim cont As Integer = 0


        If checkBoxSeleccion.Checked Then

            lblSeleccionTodo.Text = checkBoxSeleccion.Checked
            seleccionTodo = lblSeleccionTodo.Text

            For Each gvr As GridViewRow In Me.gvAreasYOficinasMonitoreo.Rows
                If gvr.RowType = DataControlRowType.DataRow Then

                    Dim lblIdOficina As Label = CType(gvr.FindControl("lblIdOficina"), Label)

                    dsOficinaMonitoreo.TblOficinaMonitoreoBcp.AddTblOficinaMonitoreoBcpRow(dsOficinaMonitoreo.TblOficinaMonitoreoBcp.NewTblOficinaMonitoreoBcpRow)

                    dsOficinaMonitoreo.TblOficinaMonitoreoBcp(cont).idOficina = lblIdOficina.Text
                    dsOficinaMonitoreo.TblOficinaMonitoreoBcp(cont).seleccionImprimir = True
                    cont = cont + 1
                End If
            Next
        Else

            lblSeleccionTodo.Text = checkBoxSeleccion.Checked
            seleccionTodo = lblSeleccionTodo.Text


            For Each gvr As GridViewRow In Me.gvAreasYOficinasMonitoreo.Rows
                If gvr.RowType = DataControlRowType.DataRow Then

                    Dim lblIdOficina As Label = CType(gvr.FindControl("lblIdOficina"), Label)

                    dsOficinaMonitoreo.TblOficinaMonitoreoBcp.AddTblOficinaMonitoreoBcpRow(dsOficinaMonitoreo.TblOficinaMonitoreoBcp.NewTblOficinaMonitoreoBcpRow)

                    dsOficinaMonitoreo.TblOficinaMonitoreoBcp(cont).idOficina = lblIdOficina.Text
                    dsOficinaMonitoreo.TblOficinaMonitoreoBcp(cont).seleccionImprimir = False
                    cont = cont + 1
                End If
            Next
        End If

        Dim servicioMonitoreo As IMonitoreoBcp = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.MonitoreoBcp)
        Try
            servicioMonitoreo.ActualizarSeleccionImprimirOficinaAreaPorMonitoreo(dsOficinaMonitoreo)

            'Consulta las areas y oficinas seleccionadas para monitoreo
            ConsultarAreasOficinas(idMonitoreoBcp)
        Catch ex As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
        End Try

    End Sub

    Protected Sub btnGenerarGuia_Click(sender As Object, e As EventArgs) Handles btnGenerarGuia.Click
        Dim servicioMonitoreoBcp As IMonitoreoBcp = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.MonitoreoBcp)

        'Guarda la seleccion de la grilla con los checkbox de imprimir o no imprimir
        GuardarSeleccionImprimir()

        'Genera los reportes de las guias bcp diligenciadas por cada area/oficina
        servicioMonitoreoBcp.GenerarReporteGuiasBcpDiligenciadas(idEmpresa, idMonitoreoBcp)

        Response.Redirect("../Reportes/BCP/ReporteGuiaCumpReqDiligenciadaPorArea.aspx?" & "IdEmpresa=" & idEmpresa & "&" & "IdMonitoreoBcp=" & idMonitoreoBcp)
    End Sub

    ''' <summary>
    ''' Guarda la seleccion de areas a las que se les va a generar el reporte
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GuardarSeleccionImprimir()
        Dim dsOficinaMonitoreo As New Com.Alvozo.LogicaNegocio.DsOficinaMonitoreoBcp
        Dim checkBoxSeleccion As CheckBox
        Dim cont As Integer = 0

        'Asigna los datos ingresados a un dataset DsOficinaMonitoreoBcp
        For Each gvr As GridViewRow In Me.gvAreasYOficinasMonitoreo.Rows
            If gvr.RowType = DataControlRowType.DataRow Then
                checkBoxSeleccion = CType(gvr.FindControl("chkSeleccion"), CheckBox)
                Dim lblIdOficina As Label = CType(gvr.FindControl("lblIdOficina"), Label)

                dsOficinaMonitoreo.TblOficinaMonitoreoBcp.AddTblOficinaMonitoreoBcpRow(dsOficinaMonitoreo.TblOficinaMonitoreoBcp.NewTblOficinaMonitoreoBcpRow)

                dsOficinaMonitoreo.TblOficinaMonitoreoBcp(cont).idOficina = lblIdOficina.Text
                dsOficinaMonitoreo.TblOficinaMonitoreoBcp(cont).seleccionImprimir = checkBoxSeleccion.Checked
                cont = cont + 1
            End If
        Next

        Dim servicioMonitoreo As IMonitoreoBcp = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.MonitoreoBcp)
        Try
            servicioMonitoreo.ActualizarSeleccionImprimirOficinaAreaPorMonitoreo(dsOficinaMonitoreo)
        Catch ex As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
        End Try

    End Sub

    Protected Sub gvControles_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvAreasYOficinasMonitoreo.PageIndexChanging
        'Guarda la seleccion de la grilla con los checkbox de imprimir o no imprimir
        GuardarSeleccionImprimir()
        Dim servicioMonitoreo As IMonitoreoBcp = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.MonitoreoBcp)
        Dim dsOficinaMonitoreoBcp As Com.Alvozo.LogicaNegocio.DsOficinaMonitoreoBcp = servicioMonitoreo.ConsultarAreasOficinasSeleccionadasParaMonitoreo(idMonitoreoBcp)

        Me.gvAreasYOficinasMonitoreo.PageIndex = e.NewPageIndex
        Me.gvAreasYOficinasMonitoreo.DataSource = dsOficinaMonitoreoBcp
        Me.gvAreasYOficinasMonitoreo.DataBind()
     
    End Sub

    Protected Sub gvAreasYOficinasMonitoreo_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvAreasYOficinasMonitoreo.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then

            Dim chkSeleccion As CheckBox = CType(e.Row.FindControl("chkSeleccion"), CheckBox)
            Dim lblSeleccionImprimir As Label = CType(e.Row.FindControl("lblSeleccionImprimir"), Label)

            If lblSeleccionImprimir.Text = Boolean.TrueString Then
                chkSeleccion.Checked = True
            End If
            
        ElseIf e.Row.RowType = DataControlRowType.Header Then
            Dim chkTodo As CheckBox = CType(e.Row.FindControl("chkTodo"), CheckBox)
            If seleccionTodo Then
                chkTodo.Checked = True
            End If
        End If
    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        Response.Redirect("MenuGuiaCumplimientoRequerimientos.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    ''' <summary>
    ''' Maneja el estado de la empresa para la actividad Imprimir Guia BCP Diligenciada 
    ''' </summary>
    ''' <param name="idEmpresa">Parámetro con el id de la empresa</param>
    ''' <remarks></remarks>
    Private Sub ManejarEstadoImprimirGuiaBcpDiligenciada(ByVal idEmpresa As Integer)
        Dim servicioGuia As IMonitoreoBcp = Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.MonitoreoBcp)
        Dim sesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        If sesion.IdPerfil <> 6 Then
            servicioGuia.ActualizarEstadoGuiaBcpDiligeniada(idEmpresa)
        End If
    End Sub

End Class
