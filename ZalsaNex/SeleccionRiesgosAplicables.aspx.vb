Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
''' <summary>
''' Lets a user pick which risk categories apply to a study for a company. On the first request it
''' reads IdEmpresa and IdEstudio from the query, binds that company's categories for the study into
''' gvListaCategoria and shows the study and company names. It stores both ids in labels so that
''' later postbacks can restore the page fields. Saving walks the grid rows, builds a
''' DsEstudioCategoria holding the checked or already-linked categories, and passes it to the
''' stage-two risk service. The two other buttons redirect elsewhere, carrying the restored ids.
''' </summary>
Public Class SeleccionRiesgosAplicables
    Inherits BasePage

    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdEstudio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdTipoEstudio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdEstudioCateg As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRuta As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblEstudio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEstudio As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblPaso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRiesgosAplicables As Global.System.Web.UI.WebControls.Label
    Protected WithEvents ucErroresLN As Global.ZalsaNex.UCErroresLogicaNegocio
    Protected WithEvents lblExito As Global.System.Web.UI.WebControls.Label
    Protected WithEvents gvListaCategoria As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents btnCategoriasRiesgo As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnGuardar As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

    ''' <summary>
    ''' These fields are lost between requests; Page_Load refills them on every request from
    ''' lblIdEmpresa and lblIdEstudio, so the click handlers, which run after Load, see the ids from
    ''' the first request.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    Dim idCategoriaRiesgo As Integer
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Se pone invisible el control de errores y excepciones
        ucErroresLN.Visible = False
        'se agrega del archivo de idioma las descripciones

        btnCategoriasRiesgo.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMantenimientoCategorias"))

        ' First request only: when IdEmpresa is missing, idEmpresa stays 0 and that 0 is still
        ' used in the category query and stored in the label. The grid and names are loaded only
        ' when IdEstudio is present; otherwise both labels get "0".
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                ' A non-numeric query value makes CInt throw here.
                idEmpresa = CInt(Request("IdEmpresa"))
            End If
            If Not IsNothing(Request("IdEstudio")) Then
                'Se toma el id del estudio y se llena el objeto empresa
                idEstudio = CInt(Request("IdEstudio"))
                'por el momento a nivel empresa
                'se recibe el idEmpresa
                LlenarcategoriasRiesgo(idEmpresa, idEstudio)
                obtenerNombreEmpresaAndEstudio(idEstudio)
            End If
            'se llena el idEmpresa
            lblIdEmpresa.Text = CStr(idEmpresa)
            'se llena el idEstudio
            lblIdEstudio.Text = CStr(idEstudio)
        End If

        ' Runs on postbacks too, after the first-request block; the labels keep their text across
        ' postbacks through view state, so this is where the ids come back.
        If Not lblIdEmpresa.Text = "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If Not lblIdEstudio.Text = "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If


    End Sub
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim dsEstudio As DsEstudio
        ' The service is looked up by key in LocalizadorServicios and cast to the stage-one
        ' interface.
        Dim sge As ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        dsEstudio = sge.CargarEstudio(idEstudio)
        ' Reads row 0 without a check, so an id with no matching study throws here.
        lblNombreEstudio.Text = dsEstudio.TblEstudio.Item(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio.Item(0).nombreEmpresa
    End Sub

    Private Sub LlenarcategoriasRiesgo(ByVal idEmpresa As Integer, ByVal idEstudio As Integer)
        Dim ds As DsEstudioCategoria
        Dim sger As ISistemaGestionRiesgosEtapaDos = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)
        ' The grid template must supply chkCategoria and lblIdEstudioCategoria in each row, and
        ' the first cell must hold the category id, because the save handler reads all three.
        ds = sger.ConsultarCategoriasRiesgoEmpresa(idEmpresa, idEstudio)
        gvListaCategoria.DataSource = ds
        gvListaCategoria.DataBind()
        gvListaCategoria.Visible = True
    End Sub

    Protected Sub gvListaCategoria_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvListaCategoria.RowDataBound
        Dim check As CheckBox
        Dim lblIdEstudioCategoria As Label
        If e.Row.RowType = DataControlRowType.DataRow Then
            check = CType(e.Row.FindControl("chkCategoria"), CheckBox)
            lblIdEstudioCategoria = CType(e.Row.FindControl("lblIdEstudioCategoria"), Label)
            ' A link id other than "0" means the category is already tied to the study, so its box
            ' starts checked: "15" gives checked, "0" leaves it unchecked.
            If Not lblIdEstudioCategoria.Text = "0" Then
                check.Checked = True
            End If
        End If
    End Sub
    Protected Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        Dim check As CheckBox
        Dim dsEstudioCategoria As DsEstudioCategoria
        Dim cont As Integer
        Dim idCategoriaRiesgo As Integer
        Dim idUsuario As Integer
        Dim lblIdEstudioCategoria As Label
        Dim sesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)

        'Obtener el usuario de la sesión
        idUsuario = sesion.IdUsuario

        dsEstudioCategoria = New DsEstudioCategoria()
        cont = 0

        For Each row As GridViewRow In gvListaCategoria.Rows
            If (row.RowType = DataControlRowType.DataRow) Then
                check = CType(row.FindControl("chkCategoria"), CheckBox)
                lblIdEstudioCategoria = CType(row.FindControl("lblIdEstudioCategoria"), Label)
                ' Unchecked rows that were never linked are skipped. Example: link "0" and checked
                ' becomes a new row with id 0 and seleccionado True. Link "7" and unchecked is
                ' still sent, with id 7 and seleccionado False. Link "0" and unchecked sends
                ' nothing.
                If (check.Checked Or Not (lblIdEstudioCategoria.Text = "0")) Then
                    ' The row is added empty and then filled by index; cont counts only added
                    ' rows, so it always points at the row just added.
                    dsEstudioCategoria.TblEstudioCategoria.AddTblEstudioCategoriaRow(dsEstudioCategoria.TblEstudioCategoria.NewTblEstudioCategoriaRow())
                    If Not (lblIdEstudioCategoria.Text = "0") Then
                        dsEstudioCategoria.TblEstudioCategoria(cont).idEstudioCategoria = CInt(lblIdEstudioCategoria.Text)
                    Else
                        dsEstudioCategoria.TblEstudioCategoria(cont).idEstudioCategoria = 0
                    End If
                    'Se toma el dato del GridView para llenarlo.
                    idCategoriaRiesgo = CInt(row.Cells(0).Text)
                    ' The company id comes from the label, while the study id comes from the field
                    ' that Page_Load restored from the other label.
                    dsEstudioCategoria.TblEstudioCategoria(cont).idEmpresa = CType(lblIdEmpresa.Text, Integer)
                    dsEstudioCategoria.TblEstudioCategoria(cont).idCategoriaRiesgo = idCategoriaRiesgo
                    dsEstudioCategoria.TblEstudioCategoria(cont).idEstudio = idEstudio
                    dsEstudioCategoria.TblEstudioCategoria(cont).seleccionado = check.Checked
                    dsEstudioCategoria.TblEstudioCategoria(cont).idUsuario = idUsuario
                    dsEstudioCategoria.TblEstudioCategoria(cont).seleccionCategoria = False
                    cont += 1
                End If
            End If
        Next
        Dim sger As ISistemaGestionRiesgosEtapaDos = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)
        ' Only ExceptionLogicaNegocio is caught: its errors appear in ucErroresLN and Guardar
        ' stays visible for a retry. On success, Guardar hides and Volver appears.
        Try
            sger.GuardarRiesgosAplicables(dsEstudioCategoria)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnGuardar.Visible = False
            btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnGuardar.Visible = True
        End Try

    End Sub

    Protected Sub btnCategoriasRiesgo_Click(sender As Object, e As EventArgs) Handles btnCategoriasRiesgo.Click
        ' Uses the ids restored in Page_Load; if a label was empty, the field's value is 0.
        Response.Redirect("..\Configuracion\ListarCategorias.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdEstudio=" & CStr(idEstudio))
    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        ' Returns to the next step with the same company and study ids.
        Response.Redirect("ValorarRiesgosPotenciales.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdEstudio=" & CStr(idEstudio))
    End Sub
End Class
