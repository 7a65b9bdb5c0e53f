' Lets a user pick a table that is enabled for bulk loading, see its loadable fields and upload an
' Excel or XML file to fill it. On the first request, Page_Load fills the dropdown from
' CargadorMasivo.hashTablas and preselects the table named in the query string. On every request,
' it reads the selected table into nombreTabla and rebinds the field grid, so the click handlers
' that run after Load already have it. The upload is saved to a temporary file and passed to
' CargadorMasivo.CargarDatos. Bulk-load errors are shown as business-logic errors in ucErroresLN,
' and the temporary file is removed afterwards.
Imports Com.Alvozo.Core.CargaMasiva
Imports Com.Alvozo.Core.Estructura
Imports System.Web.HttpContext
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.LogicaNegocio

Public Class CargarDatos
    Inherits BasePage

    ''' <summary>
    ''' Set from the dropdown on every Load and read later by btnCargar_Click.
    ''' </summary>
    Private nombreTabla As String
    ''' <summary>
    ''' Stays 0 unless lblIdEmpresa holds text; used only to build the return link for CuentaPuc.
    ''' </summary>
    Private idEmpresa As Integer

#Region "Métodos de a página"


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        nombreTabla = ""

        If Not IsPostBack Then
            Me.CargarCombos()

            If Not IsNothing(Request.Item("Tabla")) Then
                nombreTabla = Request.Item("Tabla")
                Try
                    ' Setting SelectedValue to a name that is not in the list throws, so the catch
                    ' falls back to the first table.
                    drpTabla.SelectedValue = nombreTabla
                    ' These two tables lock the dropdown, so the user can only load the table they
                    ' arrived for.
                    If nombreTabla = "CuentaPuc" Or nombreTabla = "ObjetivoAuditoria" Then
                        drpTabla.Enabled = False
                    End If
                Catch ex As Exception
                    drpTabla.SelectedIndex = 0
                End Try

            End If

            If Not (IsNothing(Session("paginaVolver"))) Then
                ' The return URL is kept in a label so it survives postbacks without rereading
                ' Session.
                lblVolver.Text = CType(Session("paginaVolver"), String)
            Else
                btnVolver.Visible = False
            End If

            If Not IsNothing(Request.Item("IdEmpresa")) Then
                lblIdEmpresa.Text = Request.Item("IdEmpresa")
            End If

            lblIdEmpresa.Text = Request.Item("IdEmpresa")

        End If

        ' This runs on postbacks too, so a changed selection is picked up before any event handler
        ' runs.
        nombreTabla = drpTabla.SelectedValue

        Me.CargarTablaCampos(nombreTabla)
        lblExito.Visible = False
        ucErroresLN.Visible = False
        ' An empty label leaves idEmpresa at 0, while non-numeric text makes CInt throw.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If
    End Sub

    Private Sub CargarCombos()
        Dim diccionarioTablas As Dictionary(Of String, Tabla) = CargadorMasivo.hashTablas

        For Each item As KeyValuePair(Of String, Tabla) In diccionarioTablas
            ' Only tables flagged with CargaMasiva = 1 are offered for loading.
            If item.Value.CargaMasiva = 1 Then

                Dim unItem As New System.Web.UI.WebControls.ListItem(item.Key, item.Key)
                drpTabla.Items.Add(unItem)
            End If
        Next
        drpTabla.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Reference fields are flattened into the normal fields they reach, so the grid lists only
    ''' plain columns.
    ''' </summary>
    Private Sub CargarTablaCampos(ByVal nombreTabla As String)
        Dim unaTabla As Tabla = CargadorMasivo.hashTablas.Item(nombreTabla)
        Dim camposLista As New ArrayList
        For Each unCampo As Campo In unaTabla.Campos
            If TypeOf unCampo Is CampoNormal Then
                AgregarCampoALista(CType(unCampo, CampoNormal), camposLista)
            ElseIf TypeOf unCampo Is CampoReferencia Then
                ObtenerCamposNormales(CType(unCampo, CampoReferencia), camposLista)
            End If
        Next
        gvCamposTabla.DataSource = camposLista
        gvCamposTabla.DataBind()
    End Sub

    ''' <summary>
    ''' Deduplicates by NombreAlias, so if two reference fields both reach an alias "Codigo", the
    ''' grid gets one row for it.
    ''' </summary>
    Private Sub AgregarCampoALista(ByVal c As CampoNormal, ByVal lista As ArrayList)
        Dim esta As Boolean = False
        For Each item As CampoNormal In lista
            If item.NombreAlias = c.NombreAlias Then
                esta = True
            End If
        Next

        If Not esta Then
            lista.Add(c)
        End If

    End Sub

    ''' <summary>
    ''' Walks CamposCruce depth-first, recursing into nested references, and adds to the caller's
    ''' list in place; callers ignore the returned list.
    ''' </summary>
    Private Function ObtenerCamposNormales(ByVal c As CampoReferencia, ByVal camposLista As ArrayList) As ArrayList
        For Each unCampo As Campo In c.CamposCruce
            If TypeOf unCampo Is CampoNormal Then
                AgregarCampoALista(CType(unCampo, CampoNormal), camposLista)
            ElseIf TypeOf unCampo Is CampoReferencia Then
                ObtenerCamposNormales(CType(unCampo, CampoReferencia), camposLista)
            End If
        Next
        Return camposLista
    End Function

#End Region

#Region "Manejo de eventos"

    Protected Sub btnCargar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCargar.Click
        ' An Excel load needs a sheet name, so a missing one is reported through the error control
        ' and no file is read.
        If (rdoExcel.Checked And txtNombreHoja.Text = "") Then
            Dim ex As New ExceptionLogicaNegocio
            Dim er As New ErrorLogicaNegocio

            er.Descripcion = String.Format(GetLocalResourceObject("txtNombreHoja"))
            ex.agregarError(er)

            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)

            Return
        End If

        ' With no file chosen, the click does nothing and shows no message.
        If fuArchivo.FileName = "" Then
            Return
        End If

        Dim ruta As String = Nothing
        Try

            ' ruta stays Nothing until the save succeeds, so the Finally block deletes only a file
            ' that exists.
            ruta = WebCambios.GuardarArchivoTemporal(fuArchivo, True)

            Dim Cargador As New CargadorMasivo
            Dim tipo As TipoArchivo
            If (rdoExcel.Checked) Then
                tipo = TipoArchivo.Excel
                Cargador.ctx.NombreHojaExcel = txtNombreHoja.Text
            Else
                tipo = TipoArchivo.Xml
            End If
            Cargador.CargarDatos(ruta, tipo, nombreTabla)

            lblExito.Visible = True
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
        Catch ex As Com.Alvozo.Core.CargaMasiva.Excepcion.ExceptionCargaMasiva

            Dim exLN As New ExceptionLogicaNegocio

            For Each item As Com.Alvozo.Core.CargaMasiva.Excepcion.ErrorCargaMasiva In ex.getListaErrores()
                Dim errorLN As New ErrorLogicaNegocio
                errorLN.Descripcion = item.Descripcion
                exLN.agregarError(errorLN)
            Next

            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(exLN)
        Finally
            If ruta IsNot Nothing Then
                WebCambios.BorrarArchivoTemporal(ruta)
            End If
        End Try

    End Sub

    Protected Sub drpTabla_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpTabla.SelectedIndexChanged
        ' The redirect reloads the page as a first request, which rebuilds the dropdown, the lock
        ' and the grid for the new table.
        Response.Redirect("CargarDatos.aspx?Tabla=" & drpTabla.SelectedValue)
    End Sub
    Protected Sub rdoXML_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoXML.CheckedChanged
        ' Also hides lblNombreHoja, which the Excel handler never shows again.
        If (rdoExcel.Checked = True) Then
            txtNombreHoja.Visible = True
            lblTituloExcel.Visible = True
        Else
            txtNombreHoja.Visible = False
            lblTituloExcel.Visible = False
            lblNombreHoja.Visible = False
        End If

    End Sub

    Protected Sub rdoExcel_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoExcel.CheckedChanged

        If (rdoExcel.Checked = True) Then
            txtNombreHoja.Visible = True
            lblTituloExcel.Visible = True
        Else
            txtNombreHoja.Visible = False
            lblTituloExcel.Visible = False
        End If


    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        txtNombreHoja.Text = ""
        rdoExcel.Checked = False
        rdoXML.Checked = False
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Redirect ends the response by default, so for CuentaPuc the generic return on the next
        ' line is not reached.
        If drpTabla.SelectedValue = "CuentaPuc" Then
            Response.Redirect("../RERO/ListarCuentasPUC.aspx?IdEmpresa=" & idEmpresa)
        End If
        Response.Redirect(Me.ResolveClientUrl(lblVolver.Text))

    End Sub

#End Region


End Class
