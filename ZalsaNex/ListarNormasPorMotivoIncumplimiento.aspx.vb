' Shows the norms linked to one noncompliance motive of a compliance finding, along with the
' office or area, chapter, motive and company they belong to. On the first request, Page_Load
' copies the query-string ids into hidden labels. When a finding id is present,
' consultarNormasAsociadosCausaIncumpliemiento fills the labels and grid from the audit service,
' and CargarNombreEmpresa adds the company name. On every request the ids are read back from those
' labels into private fields, so the back button can rebuild the return query string after a
' postback.
Imports Com.Alvozo.LogicaNegocio
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR

Public Class ListarNormasPorMotivoIncumplimiento
    Inherits BasePage

    ''' <summary>
    ''' Filled from its label only; Page_Load never reads a company id from the query string.
    ''' </summary>
    Dim idEmpresa As Integer
    Private idOficinaAuditoria As Integer
    Private idCapituloOficinaAuditoria As Integer
    Private idMotivoIncumplimientoSgr As Integer
    Private idHallazgoCumplimientoNorma As Integer
    Private idCapitulo As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        ' Query-string values are copied only on the first request; on postbacks the labels, kept
        ' in view state, carry the ids instead.
        If Not (IsPostBack) Then
            If Not IsNothing(Me.Request.Item("IdMotivoIncumplimientoSgr")) Then
                Me.idMotivoIncumplimientoSgr = Me.Request.Item("IdMotivoIncumplimientoSgr")
                Me.lblIdMotivoIncumplimientoSgr.Text = Me.Request.Item("IdMotivoIncumplimientoSgr")
            End If
            ' The chapter-office id must be read before the finding branch below, because the
            ' query method takes it from this field rather than from a parameter.
            If Not IsNothing(Me.Request.Item("IdCapituloOficinaAuditoria")) Then
                Me.idCapituloOficinaAuditoria = Me.Request.Item("IdCapituloOficinaAuditoria")
                Me.lblIdCapituloOficinaAuditoria.Text = Me.Request.Item("IdCapituloOficinaAuditoria")
            End If
            If Not IsNothing(Me.Request.Item("IdHallazgoCumplimientoNorma")) Then
                Me.idHallazgoCumplimientoNorma = Me.Request.Item("IdHallazgoCumplimientoNorma")
                Me.lblIdHallazgoCumplimientoNorma.Text = Me.Request.Item("IdHallazgoCumplimientoNorma")
                Me.consultarNormasAsociadosCausaIncumpliemiento(idHallazgoCumplimientoNorma, idMotivoIncumplimientoSgr)
            End If
        End If

        ' Runs on every request, including postbacks, since the fields start at zero each time; an
        ' empty label leaves its field at zero.
        If Me.lblIdEmpresa.Text <> "" Then
            Me.idEmpresa = CInt(Me.lblIdEmpresa.Text)
        End If
        If Me.lblIdHallazgoCumplimientoNorma.Text <> "" Then
            Me.idHallazgoCumplimientoNorma = CInt(Me.lblIdHallazgoCumplimientoNorma.Text)
        End If
        If Me.lblIdCapituloOficinaAuditoria.Text <> "" Then
            Me.idCapituloOficinaAuditoria = CInt(Me.lblIdCapituloOficinaAuditoria.Text)
        End If
        If Me.lblIdMotivoIncumplimientoSgr.Text <> "" Then
            Me.idMotivoIncumplimientoSgr = CInt(Me.lblIdMotivoIncumplimientoSgr.Text)
        End If
    End Sub

    ''' <summary>
    ''' Consultar Normas Asociados Causa Incumpliemiento
    ''' </summary>
    ''' <param name="idHallazgoCumplimientoNorma">Id Hallazgo Cumplimiento Norma.</param>
    ''' <param name="idMotivoIncumplimientoSgr">Id Motivo Incumpliemiento Sgr.</param>
    ''' <remarks></remarks>
    Protected Sub consultarNormasAsociadosCausaIncumpliemiento(ByVal idHallazgoCumplimientoNorma As Integer, ByVal idMotivoIncumplimientoSgr As Integer)
        Dim objAuditoriaSgr As IAuditoriaSGR
        Dim dsCapituloOficina As DsCapituloOficinaAuditoria
        ' Resolves the audit business service through the service locator; both queries in this
        ' method go through this one instance.
        objAuditoriaSgr = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.AuditoriaSGR), Com.Alvozo.LogicaNegocio.AuditoriaSGR.IAuditoriaSGR)
        'Se llama al metodo de la ln para obtener el identificador del capitulo y la oficina de auditoria a partir del id de capituloOficinaAuditoria
        dsCapituloOficina = objAuditoriaSgr.ConsultarIdentificadoresOficinaAndCapitulo(idCapituloOficinaAuditoria)

        'Se setean los valores en las label
        Me.lblIdCapitulo.Text = dsCapituloOficina.TblCapituloOficinaAuditoria(0).idCapitulo
        Me.lblIdOficinaAuditoria.Text = dsCapituloOficina.TblCapituloOficinaAuditoria(0).idOficinaAuditoria

        ' Offices created by a user show their number and name, for example "Office: 12-North";
        ' otherwise only the area name is shown.
        If dsCapituloOficina.TblCapituloOficinaAuditoria(0).creadaPorUsuario = True Then
            Me.lblDatosOficina.Text = (String.Format(CType(GetGlobalResourceObject("Idioma", "lblOficina"), String))) & ": " & dsCapituloOficina.TblCapituloOficinaAuditoria(0).idOficina & "-" & dsCapituloOficina.TblCapituloOficinaAuditoria(0).nombreOficina
        Else
            Me.lblDatosOficina.Text = (String.Format(CType(GetGlobalResourceObject("Idioma", "lblArea"), String))) & ": " & dsCapituloOficina.TblCapituloOficinaAuditoria(0).nombreArea
        End If
        Me.lblDatosOficina.Visible = True
        Me.lblDatosCapitulo.Text = (String.Format(CType(GetGlobalResourceObject("Idioma", "lblCapitulo"), String))) & ": " & dsCapituloOficina.TblCapituloOficinaAuditoria(0).idCapitulo & "-" & dsCapituloOficina.TblCapituloOficinaAuditoria(0).descripcionCapitulo
        Me.lblDatosCapitulo.Visible = True
        Dim dsNormasPorMotivoIncumplimiento As DsGuiaGuiaCumplimientoNorma
        ' The office and chapter ids are read back from the labels filled just above and converted
        ' to Integer for the norm query.
        dsNormasPorMotivoIncumplimiento = objAuditoriaSgr.ConsultarNormasAsociadasCausaIncumpliemiento(idMotivoIncumplimientoSgr, CType(Me.lblIdOficinaAuditoria.Text, Integer), CType(Me.lblIdCapitulo.Text, Integer))
        Me.gvNormas.DataSource = dsNormasPorMotivoIncumplimiento
        Me.gvNormas.DataBind()
        Me.gvNormas.Visible = True
        ' The motive text and the company id both come from the first norm row, so at least one
        ' norm must be returned for this step and the next to succeed.
        Me.lblDatosMotivo.Text = (String.Format(CType(GetGlobalResourceObject("Idioma", "lblMotivo"), String))) & ": " & dsNormasPorMotivoIncumplimiento.TblGuiaGuiaCumplimientoNorma(0).respuesta
        Me.lblDatosMotivo.Visible = True
        Me.lblIdEmpresa.Text = dsNormasPorMotivoIncumplimiento.TblGuiaGuiaCumplimientoNorma(0).idEmpresa
        ' The company name is looked up last, once the company id is known from the norm data.
        CargarNombreEmpresa(CInt(lblIdEmpresa.Text))
    End Sub

    ''' <summary>
    ''' Cargar Nombre Empresa.
    ''' </summary>
    ''' <param name="IdEmpresa">Id Empresa.</param>
    ''' <remarks></remarks>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim objEmpresaLN As IConfiguracionEmpresa
        objEmpresaLN = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa
        dsEmpresa = objEmpresaLN.CargarEmpresa(IdEmpresa)
        ' Shows the name from the first company row.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa.Item(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Volver a la página AnalisisHallazgoCumplNorma.aspx
    ''' </summary>
    ''' <param name="sender">Objeto que envia el evento.</param>
    ''' <param name="e">Argumento del evento.</param>
    ''' <remarks></remarks>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Returns to the finding analysis page, passing the company id from its label and the
        ' finding and chapter-office ids restored in Page_Load.
        Response.Redirect("AnalisisHallazgoCumplNorma.aspx?IdEmpresa=" & lblIdEmpresa.Text &
            "&IdHallazgoCumplimientoNorma=" & idHallazgoCumplimientoNorma &
            "&IdCapituloOficinaAuditoria=" & idCapituloOficinaAuditoria)
    End Sub


End Class
