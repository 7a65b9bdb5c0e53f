Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Comunes
Imports System.Web.UI.WebControls

#Region "Documentación"
'-------------------------------------------------------------------------------------
' Fecha de Creación: 27 de agosto de 2013
' Fecha de última Modificación: 27 de agosto de 2013
' Archivo: EditarParametrosControles.aspx.vb
'
' Forma: EditarParametrosControles
' Descripción: Forma para editar controles
'-------------------------------------------------------------------------------------
#End Region

Public Class EditarParametrosControles
    Inherits BasePage

    Dim idEmpresa As Integer
    Dim idDescripcion As Integer

    'Al cargar la página
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ucErroresLN.Visible = False

        'Valida el pos back
        If Not IsPostBack Then

            'Carga controles
            CargarControles()

            'Llama al metodo de permisos
            Permisos()

        End If

        'Pregunta si el parametro idEmpresa esta vacio y capta el valor del idEmpresa
        If Not IsNothing(Request("IdEmpresa")) Then
            idEmpresa = Request("IdEmpresa")
            lblIdEmpresa.Text = idEmpresa

            'Se llama al metodo CargarNombreEmpresa
            CargarNombreEmpresa(idEmpresa)

            btnGuardar.Visible = True
        End If

        'Pregunta si el label IdEmpresa es diferente de vacio entonces se le da el valor a la variable
        If lblIdEmpresa.Text <> "" Then

            idEmpresa = lblIdEmpresa.Text

        End If

    End Sub

    'Permisos
    Private Sub Permisos()

        'Define la sesión
        Dim sesionUsuario = CType(Session(WebCambios.DATOS_SESION), Sesion)

        Select Case sesionUsuario.IdPerfil
            Case 13
            Case 3, 6
                btnGuardar.Enabled = False
                btnCancelar.Enabled = False
        End Select

    End Sub

    'Carga Controles 
    Private Sub CargarControles()

        'Define las variables
        Dim configuracion As IConfiguracionElementoSGR = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim dsClase As DsClaseControl
        Dim dsEfectividad As DsEfectividadControl

        idEmpresa = CInt(Request("IdEmpresa"))

        'Carga el dataset con la informacion de la BD
        dsClase = configuracion.ConsultarClaseControl(idEmpresa)

        'Llena el gridview gvClase con la informacion del dataset dsClase
        gvClase.DataSource = (dsClase.TblClaseControl)
        gvClase.Columns(1).HeaderText = Me.GetGlobalResourceObject("Idioma", "lblValor") & Me.GetGlobalResourceObject("Idioma", "lblAsterisco")
        gvClase.DataBind()

        'Carga el dataset con la informacion de la BD
        dsEfectividad = configuracion.ConsultarEfectividad(idEmpresa)

        'Llena el gridview gvEfectividad con la informacion del dataset dsEfectividad
        gvEfectividad.DataSource = (dsEfectividad.TblEfectividadControl)
        gvClase.DataSource = (dsClase.TblClaseControl)
        With gvEfectividad
            .Columns(0).HeaderText = Me.GetGlobalResourceObject("Idioma", "lblEfectividadControl") & Me.GetGlobalResourceObject("Idioma", "lblAsterisco")
            .Columns(1).HeaderText = Me.GetGlobalResourceObject("Idioma", "lblValor") & Me.GetGlobalResourceObject("Idioma", "lblAsterisco")
        End With
        gvEfectividad.DataBind()


    End Sub

    'Carga nombre de la empresa
    Private Sub CargarNombreEmpresa(ByVal codigoEmpresa As Integer)

        'Define las variables
        Dim configuracion As IConfiguracionEmpresa = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa

        dsEmpresa = configuracion.CargarEmpresa(codigoEmpresa)

        'Llena el label lblNombreEmpresa
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa.Item(0).nombreEmpresa

    End Sub

    'Botón guardar
    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardar.Click

        'Defino Variables
        Dim dsclase As New DsClaseControl
        Dim dsefectividad As New DsEfectividadControl
        Dim idEmpresa As Integer = lblIdEmpresa.Text
        Dim index As Integer
        Dim indexEfectividad As Integer
        Dim lblCodigo As Label
        Dim lblCodigoEfectividad As Label
        Dim lblDescripcion As Label
        Dim txtTexto As TextBox
        Dim txtTextoValor As TextBox
        Dim txtValorEfectividad As TextBox
        Dim configuracion As IConfiguracionElementoSGR

        index = 0

        'Recorre las filas de gvClase
        For Each fila As GridViewRow In gvClase.Rows

            'Se capta el valor de un label
            dsclase.TblClaseControl.AddTblClaseControlRow(dsclase.TblClaseControl.NewTblClaseControlRow)

            lblCodigo = DirectCast(fila.FindControl("lblIdClase"), Label)
            txtTextoValor = DirectCast(fila.FindControl("txtValorClase"), TextBox)

            Try

                Dim excepcion As New ExceptionLogicaNegocio

                'Valida que el campo sea obligatorio 
                If txtTextoValor.Text = "" Then

                    Dim Er As New ErrorLogicaNegocio
                    Er.Descripcion = String.Format(Me.GetGlobalResourceObject("Idioma", "lblCampoTextoObligatorio"))
                    excepcion.agregarError(Er)
                    Throw excepcion

                End If

                'Valida que exista un dato en el control
                If txtTextoValor.Text <> "" Then

                    Dim bol As Boolean = True
                    'Valida el formato del campo
                    bol = WebCambios.DecimalEsValido(txtTextoValor.Text)

                    If bol = False Then

                        Dim Er As New ErrorLogicaNegocio
                        Er.Descripcion = String.Format(Me.GetGlobalResourceObject("Idioma", "lblValorIncorrecto"))
                        excepcion.agregarError(Er)
                        Throw excepcion

                    End If

                End If

            Catch ex2 As ExceptionLogicaNegocio

                ucErroresLN.Visible = True
                ucErroresLN.llenarErrores(ex2)
                Exit Sub

            End Try

            dsclase.TblClaseControl.Item(index).idClase = lblCodigo.Text
            dsclase.TblClaseControl.Item(index).valorClase = txtTextoValor.Text
            dsclase.TblClaseControl.Item(index).idEmpresa = lblIdEmpresa.Text
            index = index + 1

        Next

        indexEfectividad = 0

        'Recorre las filas de gvEfectividad
        For Each fila As GridViewRow In gvEfectividad.Rows

            'Se capta el valor de un label
            dsefectividad.TblEfectividadControl.AddTblEfectividadControlRow(dsefectividad.TblEfectividadControl.NewTblEfectividadControlRow)

            lblCodigoEfectividad = DirectCast(fila.FindControl("lblIdEfectividadControl"), Label)
            txtTexto = DirectCast(fila.FindControl("txtTextoEfectividad"), TextBox)
            txtValorEfectividad = DirectCast(fila.FindControl("txtValorEfectividad"), TextBox)
            lblDescripcion = DirectCast(fila.FindControl("lblIdDescripcion"), Label)

            Try
                Dim excepcion As New ExceptionLogicaNegocio
                Dim error1 As New ErrorLogicaNegocio

                'Valida que el campo sea obligatorio 
                If txtTexto.Text = "" Then

                    error1.Descripcion = String.Format(Me.GetGlobalResourceObject("Idioma", "lblCampoTextoObligatorio"))
                    excepcion.agregarError(error1)
                    Throw excepcion

                End If

                'Valida que el campo sea obligatorio 
                If txtValorEfectividad.Text = "" Then

                    error1.Descripcion = String.Format(Me.GetGlobalResourceObject("Idioma", "lblCampoTextoObligatorio"))
                    excepcion.agregarError(error1)
                    Throw excepcion

                End If

                'Valida que exista un dato en el control
                If txtValorEfectividad.Text <> "" Then

                    Dim bol As Boolean = True
                    'Valida el formato del campo
                    bol = WebCambios.DecimalEsValido(txtValorEfectividad.Text)

                    If bol = False Then

                        error1.Descripcion = String.Format(Me.GetGlobalResourceObject("Idioma", "lblValorIncorrecto"))
                        excepcion.agregarError(error1)
                        Throw excepcion

                    End If

                End If

            Catch ex3 As ExceptionLogicaNegocio

                ucErroresLN.Visible = True
                ucErroresLN.llenarErrores(ex3)
                Exit Sub

            End Try

            dsefectividad.TblEfectividadControl.Item(indexEfectividad).idEfectividadControl = lblCodigoEfectividad.Text
            dsefectividad.TblEfectividadControl.Item(indexEfectividad).texto = txtTexto.Text
            dsefectividad.TblEfectividadControl.Item(indexEfectividad).valorEfectividad = txtValorEfectividad.Text
            dsefectividad.TblEfectividadControl.Item(indexEfectividad).idEmpresa = lblIdEmpresa.Text
            dsefectividad.TblEfectividadControl.Item(indexEfectividad).idDescripcion = lblDescripcion.Text

            indexEfectividad = indexEfectividad + 1
        Next fila

        configuracion = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)

        Try

            'Llamado al metodo GuardarParemetrizacionControles
            configuracion.GuardarParametrizacionControles(dsclase, dsefectividad)

            'Mensaje de exito
            lblExito.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnVolver.Visible = True

        Catch ex1 As ExceptionLogicaNegocio

            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex1)

        End Try

    End Sub

    'Botón cancelar
    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click

        Response.Redirect(Session("paginaVolver"))
    End Sub

    'Botón volver
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click

        'Envia a la pagina de ParametrosSGR
        Response.Redirect("ParametrosSGR.aspx?IdEmpresa=" & idEmpresa)

    End Sub

End Class
