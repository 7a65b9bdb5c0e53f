Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports System.Web

''' <summary>
''' Code-behind for a page that edits a company's probability and impact texts: it loads both grids
''' on the first request, rebuilds one data set per grid from the edited rows on save, and sends
''' them to the business layer in one call.
''' </summary>
Public Class EditarProbabilidadImpacto
    Inherits BasePage

    ''' <summary>
    ''' Page fields are lost between requests, so Page_Load restores this value on every request
    ''' from lblIdEmpresa, whose text survives postbacks, before any click handler reads it.
    ''' </summary>
    Private idEmpresa As Integer


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ucErroresLN.Visible = False

        ' Grids are bound and permissions applied only on the first request; on postbacks the grid
        ' rows come back from view state with the user's edits, which btnGuardar_Click then reads.
        If IsPostBack = False Then
            CargarControles()
            Permisos()
        End If

        ' A query-string IdEmpresa overrides the stored label and reloads the company name;
        ' otherwise the label value from an earlier request is used.
        If IsNothing(Request("IdEmpresa")) <> True Then
            idEmpresa = CInt(Request("IdEmpresa"))
            lblIdEmpresa.Text = CStr(idEmpresa)
            CargarNombreEmpresa(idEmpresa)
            btnGuardar.Visible = True
        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

    End Sub

    ''' <summary>
    ''' Profile 13 keeps both buttons enabled, profiles 3 and 6 get them disabled, and any other
    ''' profile is left with the controls' markup defaults.
    ''' </summary>
    Private Sub Permisos()
        Dim datosSesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        ' Aplicacion de permisos
        Select Case datosSesion.IdPerfil
            Case 13
            Case 3, 6
                btnGuardar.Enabled = False
                btnCancelar.Enabled = False
        End Select
    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracion As Configuracion.IConfiguracionEmpresa = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)

        Dim dsEmpresa As DsEmpresa

        dsEmpresa = configuracion.CargarEmpresa(IdEmpresa)

        ' Only the first row of the returned company table is read for the displayed name.
        Me.lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Private Sub CargarControles()

        Dim configuracionProcedimiento As Configuracion.IConfiguracionElementoSGR = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionElementoSGR), Configuracion.IConfiguracionElementoSGR)


        ' Only the query string is read here, unlike Page_Load, which can also fall back to the
        ' label.
        idEmpresa = CInt(Request("IdEmpresa"))

        Dim dsProbabilidad As DsProbabilidad = configuracionProcedimiento.ConsultarProbabilidad(idEmpresa)
        gvProbabilidad.DataSource = dsProbabilidad.tblProbabilidad
        ' The header joins two resource strings, the field label and the asterisk marker, on
        ' column 1 of the grid.
        gvProbabilidad.Columns(1).HeaderText = CStr(Me.GetGlobalResourceObject("Idioma", "lblProbabilidad") & Me.GetGlobalResourceObject("Idioma", "lblAsterisco"))
        gvProbabilidad.DataBind()

        Dim dsImpacto As DsImpacto = configuracionProcedimiento.ConsultarImpactoDescendiente(idEmpresa)
        Me.gvImpacto.DataSource = dsImpacto.TblImpacto
        gvImpacto.Columns(1).HeaderText = CStr(Me.GetGlobalResourceObject("Idioma", "lblImpacto") & Me.GetGlobalResourceObject("Idioma", "lblAsterisco"))
        gvImpacto.DataBind()

    End Sub

    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGuardar.Click
        Dim gvrProbabilidad As GridViewRow
        Dim gvrImpacto As GridViewRow
        Dim configuracionProcedimiento As Configuracion.IConfiguracionElementoSGR
        Dim dsProbabilidad As New DsProbabilidad
        Dim dsImpacto As New DsImpacto
        Dim idEmp As Integer
        Dim indice As Integer
        Dim indice2 As Integer

        Dim lblIdProbabilidadEmpresa As Label
        Dim lblIdImpactoEmpresa As Label
        Dim lblIdDescripcion As Label
        Dim txtTextoImpacto As TextBox
        Dim txtTextoProbabilidad As TextBox

        ' The company id stored in the label is used, so the save works on postbacks without
        ' IdEmpresa in the query string.
        idEmp = CInt(lblIdEmpresa.Text)

        indice = 0
        For Each gvrProbabilidad In gvProbabilidad.Rows
            ' A blank row is added before it is filled, so indice always equals the position of
            ' the current grid row: with three grid rows the table gets rows 0, 1 and 2 in grid
            ' order.
            dsProbabilidad.tblProbabilidad.AddtblProbabilidadRow(dsProbabilidad.tblProbabilidad.NewtblProbabilidadRow())
            lblIdProbabilidadEmpresa = CType(gvrProbabilidad.FindControl("lblIdProbabilidadEmpresa"), Label)
            lblIdDescripcion = CType(gvrProbabilidad.FindControl("lblIdDescripcion"), Label)
            txtTextoProbabilidad = CType(gvrProbabilidad.FindControl("txtTextoProbabilidad"), TextBox)

            ' Only an exactly empty box is rejected; text made of spaces passes this check.
            If txtTextoProbabilidad.Text = "" Then
                Dim excepcion As ExceptionLogicaNegocio
                Dim errores As ErrorLogicaNegocio

                Try
                    excepcion = New ExceptionLogicaNegocio()
                    errores = New ErrorLogicaNegocio()
                    errores.Descripcion = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblCampoTextoObligatorio")))
                    excepcion.agregarError(errores)
                    ucErroresLN.llenarErrores(excepcion)
                    ' The exception is thrown and caught at once only to reach the catch block,
                    ' which shows the filled error control and leaves the handler, so nothing is
                    ' saved when any row is empty.
                    Throw excepcion
                Catch ex As Exception
                    ucErroresLN.Visible = True
                    Exit Sub
                End Try
            End If

            dsProbabilidad.tblProbabilidad(indice).idProbabilidadEmpresa = CInt(lblIdProbabilidadEmpresa.Text)
            dsProbabilidad.tblProbabilidad(indice).texto = txtTextoProbabilidad.Text
            dsProbabilidad.tblProbabilidad(indice).idDescripcion = CInt(lblIdDescripcion.Text)
            dsProbabilidad.tblProbabilidad(indice).idEmpresa = CInt(lblIdEmpresa.Text)
            indice += 1
        Next

        indice2 = 0
        ' Same row-by-row copy as the probability loop, into the impact table with its own index.
        For Each gvrImpacto In gvImpacto.Rows
            dsImpacto.TblImpacto.AddTblImpactoRow(dsImpacto.TblImpacto.NewTblImpactoRow())
            lblIdImpactoEmpresa = CType(gvrImpacto.FindControl("lblIdImpactoEmpresa"), Label)
            lblIdDescripcion = CType(gvrImpacto.FindControl("lblIdDescripcion"), Label)
            txtTextoImpacto = CType(gvrImpacto.FindControl("txtTextoImpacto"), TextBox)

            If txtTextoImpacto.Text = "" Then
                Dim excepcion As ExceptionLogicaNegocio
                Dim errores As ErrorLogicaNegocio

                Try
                    excepcion = New ExceptionLogicaNegocio()
                    errores = New ErrorLogicaNegocio()
                    errores.Descripcion = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblCampoTextoObligatorio")))
                    excepcion.agregarError(errores)
                    ucErroresLN.llenarErrores(excepcion)
                    Throw excepcion
                Catch ex As Exception
                    ucErroresLN.Visible = True
                    Exit Sub
                End Try
            End If

            dsImpacto.TblImpacto(indice2).idImpactoEmpresa = CInt(lblIdImpactoEmpresa.Text)
            dsImpacto.TblImpacto(indice2).idDescripcion = CInt(lblIdDescripcion.Text)
            dsImpacto.TblImpacto(indice2).texto = txtTextoImpacto.Text
            dsImpacto.TblImpacto(indice2).idEmpresa = CInt(lblIdEmpresa.Text)
            indice2 += 1
        Next

        configuracionProcedimiento = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionElementoSGR), Configuracion.IConfiguracionElementoSGR)

        Try

            ' Both tables are passed together in one call; after success the save button is hidden
            ' and the back button shown so the same edits are not submitted twice.
            configuracionProcedimiento.GuardarParametrizacionProbImpacto(dsProbabilidad, dsImpacto)
            lblExito.Text = String.Format(CStr(Me.GetGlobalResourceObject("Idioma", "lblExito")))
            lblExito.Visible = True
            btnGuardar.Visible = False
            btnVolver.Visible = True

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            lblExito.Visible = False
            btnGuardar.Visible = True
        End Try

    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        ' The target comes from the session value paginaVolver.
        Response.Redirect(CStr(Session("paginaVolver")))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' idEmpresa was already restored by Page_Load, which runs before this click handler.
        Response.Redirect("ParametrosSGR.aspx?IdEmpresa=" & CStr(idEmpresa))
    End Sub

End Class
