' Lists the areas and offices of an audit plan's standards-compliance guide so the user can pick
' one to answer. On first load it reads IdEmpresa and IdPlanAuditoria from the request, shows the
' company name, binds the office grid and copies both ids into labels. On every request, postbacks
' included, the ids are read back from those labels into the fields. Row binding and the row
' command depend on those restored ids, as does the back button.
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR

Partial Public Class ListarGuiasCumplNormasParaResponder
    Inherits BasePage
    ''' <summary>
    ''' These fields start at zero on each request and are refilled from the labels in Page_Load, so
    ''' any handler running after Page_Load can use them.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idPlanAuditoria As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hidden at the start of each request so only errors raised in this request are shown.
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                ' The query value is converted implicitly to Integer, so a non-numeric value
                ' throws here.
                idEmpresa = Request("IdEmpresa")
                CargarNombreEmpresa(idEmpresa)
            End If
            If Not IsNothing(Request("IdPlanAuditoria")) Then
                idPlanAuditoria = Request("IdPlanAuditoria")
                ConsultarAreasOficinas(idPlanAuditoria)
            End If
            ' The labels carry the ids across postbacks, when the query string may no longer be
            ' read here.
            Me.lblIdEmpresa.Text = Request("IdEmpresa")
            Me.lblIdPlanAuditoria.Text = Request("IdPlanAuditoria")
        End If
        ' This runs on postbacks too, which is how the row command and back button get the ids.
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = Me.lblIdEmpresa.Text
        End If
        If Me.lblIdPlanAuditoria.Text <> "" Then
            idPlanAuditoria = Me.lblIdPlanAuditoria.Text
        End If
    End Sub

    Private Sub CargarNombreEmpresa(ByVal idEmpresaConsulta As Integer)
        Dim confEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = confEmpresa.CargarEmpresa(idEmpresaConsulta)
        ' Reads the first returned row, so the company must exist or this throws.
        Me.lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Private Sub ConsultarAreasOficinas(ByVal idPlanAuditoria As Integer)
        Dim auditoriaSGR As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim oficinasAuditoria As DsOficinaAuditoria = auditoriaSGR.ConsultarAreasOficinasParaAuditoriaCumplNormas(idPlanAuditoria, _
                                                                                                                   1)
        If oficinasAuditoria.TblOficinaAuditoria.Count <> 0 Then
            Me.gvAreasYOficinas.DataSource = oficinasAuditoria
            Me.gvAreasYOficinas.DataBind()
            Me.gvAreasYOficinas.Visible = True
            Dim cantidadOficinasRespondidas As Integer
            Dim cantidadOficinasDeAuditoria As Integer = oficinasAuditoria.TblOficinaAuditoria.Count
            For Each row As GridViewRow In gvAreasYOficinas.Rows
                If row.RowType = DataControlRowType.DataRow Then

                    Dim lblCreadaPorUsuario As Label = row.FindControl("lblSi")
                    ' Only the exact text "True" counts as answered.
                    If lblCreadaPorUsuario.Text = Boolean.TrueString Then
                        cantidadOficinasRespondidas += 1
                    End If
                End If
            Next
        Else
            Me.gvAreasYOficinas.Visible = False
        End If
    End Sub

    Protected Sub gvAreasYOficinas_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvAreasYOficinas.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then

            Dim lblRespondida As Label
            Dim lblCreadaPorUsuario As Label = e.Row.FindControl("lblSi")
            lblRespondida = e.Row.FindControl("lblRespondida")
            ' The hidden lblSi text decides the visible answer: "True" gives the localized yes,
            ' anything else gives no.
            If lblCreadaPorUsuario.Text = Boolean.TrueString Then
                lblRespondida.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblSi")))
            Else : lblRespondida.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblNo")))
            End If
            Dim lblGuiaPropia As Label = e.Row.FindControl("lblCreadaPorUsuario")
            ' Only the exact text "False" blanks cells 2 and 3, so an empty value leaves them in
            ' place.
            If lblGuiaPropia.Text = Boolean.FalseString Then
                e.Row.Cells(2).Text = " "
                e.Row.Cells(3).Text = " "
            End If
        End If
    End Sub

    Protected Sub gvAreasYOficinas_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvAreasYOficinas.RowCommand
        Try
            If e.CommandName = "RESPONDER" Then
                ' The command argument carries the office-audit id, and CInt throws on non-numeric
                ' text.
                Dim idOficinaAud As Integer = CInt(e.CommandArgument)
                Response.Redirect("ResponderGuiaCumplimientoNormas.aspx?IdOficinaAuditoria=" + CStr(idOficinaAud) + "&IdPlanAuditoria=" + CStr(idPlanAuditoria))
            End If
        Catch ex As ExceptionLogicaNegocio
            ' Only business-logic exceptions are shown in the error control.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' If the company id was never supplied, 0 is sent back to the menu.
        Response.Redirect("MenuPrincipalGuiaCumpNormaSGR.aspx?IdEmpresa=" + CStr(Me.idEmpresa) + "&IdPlanAuditoria=" + CStr(idPlanAuditoria))
    End Sub
End Class
