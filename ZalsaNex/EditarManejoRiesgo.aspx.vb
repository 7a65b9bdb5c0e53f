Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion


''' <summary>
''' Web page that lists a company's risk treatment alternatives in an editable grid and saves all of
''' their texts in one call.
''' </summary>
Public Class EditarManejoRiesgo
    Inherits BasePage

    ''' <summary>
    ''' A new page instance is built for every request, so this value is lost between postbacks and
    ''' is restored from lblIdEmpresa.Text in Page_Load.
    ''' </summary>
    Dim idEmpresa As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                ' The query-string value is converted implicitly to Integer, so a non-numeric
                ' IdEmpresa throws here.
                idEmpresa = Request("IdEmpresa")
                lblIdEmpresa.Text = idEmpresa
                CargarControles(idEmpresa)
                CargarNombreEmpresa(idEmpresa)
                btnGuardar.Visible = True

            End If
            ' This runs only on the first load; the Enabled settings are then carried across
            ' postbacks by the controls' own state.
            Permisos()

        End If
        ' This runs on every request, including postbacks, so both click handlers see the company
        ' id. Without IdEmpresa in the query string the label stays empty and idEmpresa stays 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If
    End Sub

    Private Sub Permisos()
        Dim Sesion As Sesion
        Sesion = Session(WebCambios.DATOS_SESION)
        ' Only profiles 3 and 6 lose the save and cancel buttons; profile 13 and every other
        ' profile keep them enabled.
        Select Case Sesion.IdPerfil
            Case 13 ' Administrador Sistema
            Case 3, 6 'Lideres de implementacion
                btnGuardar.Enabled = False
                btnCancelar.Enabled = False
        End Select
    End Sub

    Private Sub CargarNombreEmpresa(ByVal codEmpresa As Integer)
        Dim logicaConfiguracionempresa As IConfiguracionEmpresa
        Dim dtsEmpresa As DsEmpresa
        logicaConfiguracionempresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        dtsEmpresa = logicaConfiguracionempresa.CargarEmpresa(codEmpresa)
        ' This reads the first row only, so a company with no rows throws here.
        lblNombreEmpresa.Text = dtsEmpresa.tblEmpresa.Item(0).nombreEmpresa
    End Sub

    Private Sub CargarControles(ByVal idEmpresa As Integer)
        Dim dts As DsAlternativaTratamiento
        Dim logicaConfiguracion As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR
        logicaConfiguracion = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        dts = logicaConfiguracion.ConsultarAlternativaTratamiento(idEmpresa)
        ' The grid's row templates must contain lblIdAlternativa, lblIdDescripcion and
        ' txtTextoAlternativa, which btnGuardar_Click reads back.
        gvAlternativaRiesgo.DataSource = dts.TblAlternativaTratamiento
        gvAlternativaRiesgo.DataBind()
    End Sub

    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        Dim dtsAlternativa As New DsAlternativaTratamiento
        Dim logicaConfiguracion As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR
        ' Despite its name, this counts rows. Because each loop pass appends exactly one row, it
        ' equals that row's index: the third grid row fills item 2.
        Dim blnBandera As Integer = 0
        Dim lblIdAlternativaFila As Label
        Dim lblIdDescripcion As Label
        Dim txtTextoAlternativa As TextBox

        For Each fila As GridViewRow In gvAlternativaRiesgo.Rows

            ' An empty row is appended first and then filled by index below.
            dtsAlternativa.TblAlternativaTratamiento.AddTblAlternativaTratamientoRow(dtsAlternativa.TblAlternativaTratamiento.NewTblAlternativaTratamientoRow)
            lblIdAlternativaFila = fila.FindControl("lblIdAlternativa")

            ' guardar parametro de gestionar riesgo
            txtTextoAlternativa = fila.FindControl("txtTextoAlternativa")

            lblIdDescripcion = fila.FindControl("lblIdDescripcion")

            ' One empty text stops the whole save, and nothing is sent for any row. The exception
            ' is thrown and caught at once, only to show the error control.
            If txtTextoAlternativa.Text = "" Then
                Try
                    Dim logicaExcepcionLN As New Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
                    Dim logicaError As New Com.Alvozo.LogicaNegocio.ErrorLogicaNegocio
                    logicaError.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblCampoTextoObligatorio"))
                    logicaExcepcionLN.agregarError(logicaError)
                    ucErroresLN.llenarErrores(logicaExcepcionLN)
                    Throw logicaExcepcionLN
                Catch ex As Exception
                    ucErroresLN.Visible = True
                    Exit Sub
                End Try
            End If

            ' A non-numeric label text makes CType throw an InvalidCastException.
            dtsAlternativa.TblAlternativaTratamiento.Item(blnBandera).idAlternativa = CType(lblIdAlternativaFila.Text, Integer)
            dtsAlternativa.TblAlternativaTratamiento.Item(blnBandera).idDescripcion = CType(lblIdDescripcion.Text, Integer)
            dtsAlternativa.TblAlternativaTratamiento.Item(blnBandera).Alternativa = txtTextoAlternativa.Text
            dtsAlternativa.TblAlternativaTratamiento.Item(blnBandera).idEmpresa = idEmpresa
            blnBandera = blnBandera + 1
        Next
        logicaConfiguracion = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        'Si todos los controles son guardados correctamente entonces
        Try
            ' Only ExceptionLogicaNegocio is caught, so any other failure leaves the page
            ' unhandled.
            logicaConfiguracion.GuardarParametrizacionAlternativaTratamientoRiesgo(dtsAlternativa)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnVolver.Visible = True
            ' After success, the save button is hidden, leaving Volver as the way out.
            btnGuardar.Visible = False
            ucErroresLN.Visible = False
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnGuardar.Visible = True
        End Try
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Goes to whatever URL is stored in the session under paginaVolver.
        Response.Redirect(Session("paginaVolver"))
    End Sub
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Uses the id restored from lblIdEmpresa in Page_Load.
        Response.Redirect("ParametrosSGR.aspx?IdEmpresa=" + CStr(idEmpresa))
    End Sub
End Class
