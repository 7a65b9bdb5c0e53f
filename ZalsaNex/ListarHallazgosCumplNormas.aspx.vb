' Lists the compliance findings recorded for one chapter-office audit entry and sends the user to
' pages that edit, analyse or validate them. On the first request, Page_Load reads IdEmpresa and
' IdCapituloOficinaAuditoria from the request, shows the company name, and calls
' ConsultarDatosOficinaAndCapitulo. That method resolves the office and chapter ids, fills the
' header labels and then binds the findings grid. The ids are copied into hidden-value labels, and
' every request reads them back into the page fields. The row commands and buttons build their
' redirect query strings from those fields.
Imports System.Web.UI.WebControls
Imports System.Web
Imports Com.Alvozo.LogicaNegocio
Partial Public Class ListarHallazgosCumplNormas
    Inherits BasePage

    ''' <summary>
    ''' These fields start at zero on each request, because each request gets a new page instance;
    ''' Page_Load refills them from the labels before any click or row-command handler runs.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idPlanAuditoria As Integer
    Dim idCapituloOficinaAuditoria As Integer
    Dim idOficinaAuditoria As Integer
    Dim idCapitulo As Integer

    ''' <summary>
    ''' Metodo Page_Load
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            ' Request(...) looks in the query string, form, cookies and server variables, so the
            ' id may come from any of them.
            If (Not IsNothing(Request("IdEmpresa"))) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(idEmpresa)
            End If

            If Not IsNothing(Request("IdCapituloOficinaAuditoria")) Then
                idCapituloOficinaAuditoria = CInt(Request("IdCapituloOficinaAuditoria"))
                ConsultarDatosOficinaAndCapitulo(idCapituloOficinaAuditoria)
            End If

            ' A missing parameter gives Nothing, which leaves the label text empty; the
            ' empty-string checks below then leave the matching field at zero.
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdCapituloOficinaAuditoria.Text = Request("IdCapituloOficinaAuditoria")

        End If

        ' Runs on postbacks too, so the button and row-command handlers see the ids that were
        ' captured on the first load.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdCapituloOficinaAuditoria.Text <> "" Then
            idCapituloOficinaAuditoria = CInt(lblIdCapituloOficinaAuditoria.Text)
        End If

        ' These two labels are set only by ConsultarDatosOficinaAndCapitulo, so they stay empty
        ' when IdCapituloOficinaAuditoria was not supplied.
        If lblIdOficinaAuditoria.Text <> "" Then
            idOficinaAuditoria = CInt(lblIdOficinaAuditoria.Text)
        End If

        If lblIdCapitulo.Text <> "" Then
            idCapitulo = CInt(lblIdCapitulo.Text)
        End If

    End Sub


    ''' <summary>
    ''' Metodo CargarNombreEmpresa
    ''' </summary>
    ''' <param name="IdEmpresa"></param>
    ''' <remarks></remarks>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        Dim configuracionEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa =
      DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa)

        Dim ds As Com.Alvozo.LogicaNegocio.DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)

        ' Reads only the first row, so the lookup must return at least one company row.
        Me.lblNombreEmpresa.Text = ds.tblEmpresa(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' Metodo usado para consultar los identificadores del capítulo
    ''' </summary>
    ''' <param name="idCapituloOficinaAuditoria">Identificador de la tabla capítuloOficinaAuditoría</param>
    ''' <remarks></remarks>
    Protected Sub ConsultarDatosOficinaAndCapitulo(idCapituloOficinaAuditoria As Integer)

        Dim iAuditoriaSGR As Com.Alvozo.LogicaNegocio.AuditoriaSGR.IAuditoriaSGR = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR),
                                                                                                Com.Alvozo.LogicaNegocio.AuditoriaSGR.IAuditoriaSGR)
        Dim dsOficinaAndCapitulo As Com.Alvozo.LogicaNegocio.DsCapituloOficinaAuditoria

        ' Every value below comes from the first row of the result; an empty result fails at the
        ' index.
        dsOficinaAndCapitulo = iAuditoriaSGR.ConsultarIdentificadoresOficinaAndCapitulo(idCapituloOficinaAuditoria)

        ' Storing the ids in labels keeps them available after this request, for Page_Load on
        ' postbacks and for the call at the end of this method.
        lblIdCapitulo.Text = dsOficinaAndCapitulo.TblCapituloOficinaAuditoria(0).idCapitulo
        lblIdOficinaAuditoria.Text = dsOficinaAndCapitulo.TblCapituloOficinaAuditoria(0).idOficinaAuditoria

        ' The flag chooses the header. For an office it is the lblOficina resource text plus id
        ' and name, for example office 12 named Centro gives "<text>: 12-Centro". Otherwise it is
        ' the lblArea resource text plus the area name.
        If dsOficinaAndCapitulo.TblCapituloOficinaAuditoria(0).creadaPorUsuario Then
            lblDatosOficina.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblOficina"), String)) + ": " + dsOficinaAndCapitulo.TblCapituloOficinaAuditoria(0).idOficina.ToString() + "-" + dsOficinaAndCapitulo.TblCapituloOficinaAuditoria(0).nombreOficina
        Else
            lblDatosOficina.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblArea"), String)) + ": " + dsOficinaAndCapitulo.TblCapituloOficinaAuditoria(0).nombreArea
        End If
        lblDatosOficina.Visible = True
        lblDatosCapitulo.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblCapitulo"), String)) + ": " + dsOficinaAndCapitulo.TblCapituloOficinaAuditoria(0).idCapitulo.ToString() + "-" + dsOficinaAndCapitulo.TblCapituloOficinaAuditoria(0).descripcionCapitulo
        lblDatosCapitulo.Visible = True

        ' Parses back the label values set above, so the grid is bound only along this path, which
        ' needs IdCapituloOficinaAuditoria.
        Me.ConsultarDatosHallazgosPorCapitulo(CInt(lblIdOficinaAuditoria.Text), CInt(lblIdCapitulo.Text))

    End Sub

    ''' <summary>
    ''' Metodo ConsultarDatosHallazgosPorCapitulo
    ''' </summary>
    ''' <param name="idOficinaAuditoria"></param>
    ''' <param name="idCapitulo"></param>
    ''' <remarks></remarks>
    Protected Sub ConsultarDatosHallazgosPorCapitulo(idOficinaAuditoria As Integer, idCapitulo As Integer)

        'Se vincula el servicio de la capa lógica de negocio
        Dim iAuditoriaSGR As Com.Alvozo.LogicaNegocio.AuditoriaSGR.IAuditoriaSGR = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR),
                                                                                                Com.Alvozo.LogicaNegocio.AuditoriaSGR.IAuditoriaSGR)

        Dim dsHallazgosCumplNorma As Com.Alvozo.LogicaNegocio.DsHallazgoCumplimientoNorma = iAuditoriaSGR.ConsultarHallazgosAuditoriaPorCapitulo(idOficinaAuditoria, idCapitulo)

        ' When there are no findings, the grid is hidden instead of bound, so no empty grid is
        ' shown.
        If dsHallazgosCumplNorma.TblHallazgoCumplimientoNorma.Count <> 0 Then
            Me.gvHallazgos.DataSource = dsHallazgosCumplNorma
            gvHallazgos.DataBind()
            gvHallazgos.Visible = True
        Else
            gvHallazgos.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Metodo gvHallazgos_RowCommand
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub gvHallazgos_RowCommand(sender As Object, e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvHallazgos.RowCommand

        ' Only business-logic exceptions are caught and shown in the error control.
        ' Response.Redirect ends the request with an abort exception of another type, so that
        ' exception is not caught here.
        Try
            If e.CommandName = "EDITAR HALLAZGO" Then
                ' The row's CommandArgument must hold the integer finding id, because CInt
                ' converts it directly.
                Dim idHallazgoCumplimientoNorma As Integer = CInt(e.CommandArgument)
                ' The chapter-office and company ids are passed on so the target page can build
                ' its own way back to this list.
                Response.Redirect("EditarHallazgoCumplNorma.aspx?IdHallazgoCumplimientoNorma=" & idHallazgoCumplimientoNorma & "&IdCapituloOficinaAuditoria=" & idCapituloOficinaAuditoria & "&IdEmpresa=" & idEmpresa)
            ElseIf e.CommandName = "ANALISIS HALLAZGO" Then
                Dim idHallazgoCumplimientoNorma As Integer = CInt(e.CommandArgument)
                Response.Redirect("AnalisisHallazgoCumplNorma.aspx?IdHallazgoCumplimientoNorma=" & idHallazgoCumplimientoNorma & "&IdCapituloOficinaAuditoria=" & idCapituloOficinaAuditoria & "&IdEmpresa=" & idEmpresa)
            ElseIf e.CommandName = "VALIDACION HALLAZGO" Then
                Dim idHallazgoCumplimientoNorma As Integer = CInt(e.CommandArgument)
                Response.Redirect("ValidacionHallazgoCumplNorma.aspx?IdHallazgoCumplimientoNorma=" & idHallazgoCumplimientoNorma & "&IdCapituloOficinaAuditoria=" & idCapituloOficinaAuditoria & "&IdEmpresa=" & idEmpresa)

            End If
        Catch ole As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
            Me.ucErroresLN.Visible = True
            Me.ucErroresLN.llenarErrores(ole)

        End Try

    End Sub

    Protected Sub btnAgregar_Click(sender As Object, e As System.EventArgs) Handles btnAgregar.Click
        ' Unlike the row commands, this omits IdHallazgoCumplimientoNorma; only the company and
        ' chapter-office ids are passed.
        Response.Redirect("EditarHallazgoCumplNorma.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdCapituloOficinaAuditoria=" & CStr(idCapituloOficinaAuditoria))
    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As System.EventArgs) Handles btnVolver.Click
        ' Going back passes the office id instead of the chapter-office id, so it depends on
        ' lblIdOficinaAuditoria having been filled on the first load.
        Response.Redirect("VerCumplNormasPorCapitulo.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdOficinaAuditoria=" & CStr(idOficinaAuditoria))
    End Sub
End Class
