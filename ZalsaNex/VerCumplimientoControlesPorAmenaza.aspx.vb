' Shows, for one office study of an audit, how the controls of each threat were complied with, and
' lets the user open a threat's findings or go back to the office list. On the first load the
' query string supplies the company and office study ids, and the company name, current plan and
' threat rows are loaded. The ids are stored in hidden labels, and Page_Load copies the company
' and plan ids back into fields on every request so the redirect handlers can use them.
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.PlaneacionAuditoria
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR

Public Class VerCumplimientoControlesPorAmenaza
    Inherits BasePage

    Private idEmpresa As Integer
    Private idPlanAuditoria As Integer
    ''' <summary>
    ''' This field is set only on the first load and is not refilled from
    ''' lblIdEstudioOficinaAuditoria on postbacks.
    ''' </summary>
    Private idEstudioOficinaAuditoria As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then

            'Se cargan los datos
            If Not IsNothing(Request.Item("IdEmpresa")) Then
                idEmpresa = Request.Item("IdEmpresa")

                'Cargar nombre de la empresa
                CargarNombreEmpresa(idEmpresa)

                'consulta la auditoria actual
                idPlanAuditoria = consultarAuditoriaActual(idEmpresa)
                Me.lblIdPlanAuditoria.Text = idPlanAuditoria

            End If

            ' The threat query takes only this id, so its order relative to the plan lookup does
            ' not matter.
            If Not IsNothing(Request.Item("IdEstudioOficinaAuditoria")) Then
                idEstudioOficinaAuditoria = Request.Item("IdEstudioOficinaAuditoria")
                ConsultarAmenazasAsociadasAOficina(idEstudioOficinaAuditoria)
            End If

            'Guardo esto para usarlo en el resto de la pagina
            Me.lblIdEmpresa.Text = Request.Item("IdEmpresa")
            Me.lblIdEstudioOficinaAuditoria.Text = Request.Item("IdEstudioOficinaAuditoria")
        End If

        ' These checks run on every request, because the labels keep their text across postbacks,
        ' while the fields start at 0.
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = Me.lblIdEmpresa.Text
        End If
        If Me.lblIdPlanAuditoria.Text <> "" Then
            idPlanAuditoria = Me.lblIdPlanAuditoria.Text
        End If
    End Sub

    ''' <summary>
    ''' Cargar Nombre de la Empresa
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicioConfigEmp As IConfiguracionEmpresa
        servicioConfigEmp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpGral As DsEmpresa
        dsEmpGral = servicioConfigEmp.CargarEmpresa(IdEmpresa)
        ' Only the first company row is read, so an empty table throws here.
        Me.lblNombreEmpresa.Text = dsEmpGral.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Consulta la auditoria actual de una empresa
    ''' </summary>
    Protected Function consultarAuditoriaActual(ByVal idEmpresa As Integer)

        'Se carga la auditoria actual
        Dim servicioPlaneacion As IPlaneacionAuditoria
        servicioPlaneacion = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria)
        Dim dsPlanAuditoria As DsPlanAuditoria
        dsPlanAuditoria = servicioPlaneacion.CargarAuditoriaActual(idEmpresa, 1)
        ' The first plan row is taken, and the label text is returned as Object for the caller to
        ' convert to Integer.
        Me.lblIdPlanAuditoria.Text = dsPlanAuditoria.TblPlanAuditoria.Item(0).idPlanAuditoria

        Return Me.lblIdPlanAuditoria.Text

    End Function

    ''' <summary>
    ''' Consultar las amenazas asociadas a la oficina
    ''' </summary>
    Protected Sub ConsultarAmenazasAsociadasAOficina(ByVal idEstudioOficinaAuditoria As Integer)
        Dim servicioSDR As IAuditoriaSGR
        servicioSDR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim dsEstudioAmenazaOficina As DsEstudioAmenazaOficina
        dsEstudioAmenazaOficina = servicioSDR.ConsultarCumplimientoControlesDeAmenazasPorOficina(idEstudioOficinaAuditoria)

        ' With no rows the grid is hidden, and this page sets no office header.
        If dsEstudioAmenazaOficina.TblEstudioAmenazaOficina.Count <> 0 Then
            gvAmenazas.DataSource = dsEstudioAmenazaOficina
            gvAmenazas.DataBind()
            gvAmenazas.Visible = True

        Else
            gvAmenazas.Visible = False
        End If

    End Sub



    Protected Sub gvAmenazas_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvAmenazas.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim tieneHallazgo As Label = e.Row.FindControl("lblTieneHallazgo")

            ' When the hidden flag label reads Boolean.FalseString ("False"), the sixth cell
            ' (index 5) of that row is hidden.
            If (tieneHallazgo.Text = Boolean.FalseString) Then
                e.Row.Cells(5).Visible = False
            End If

        End If
    End Sub

    Protected Sub gvAmenazas_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs) Handles gvAmenazas.RowCommand
        Try

            If (e.CommandName = "VER HALLAZGOS") Then
                ' CommandArgument is converted implicitly to Integer.
                Dim idEstudioAmenazaAuditoria As Integer = e.CommandArgument

                ' Me.idEmpresa is filled only because Page_Load restored it from lblIdEmpresa
                ' before this handler ran.
                Response.Redirect("ListarHallazgosSGR.aspx?IdEstudioAmenazaAuditoria=" & idEstudioAmenazaAuditoria & "&IdEmpresa=" & Me.idEmpresa)
            End If
        Catch ex As ExceptionLogicaNegocio
            ' Only business-logic exceptions reach the error control; the ThreadAbortException
            ' from Response.Redirect is not caught here.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' The company and plan ids come from the fields restored in Page_Load, and they are 0 if
        ' their labels were empty.
        Response.Redirect("ListarOficinasDeAuditoriaSGR.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria)
    End Sub
End Class
