Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

Partial Public Class EditarRespuesta
    Inherits BasePage

    ''' <summary>
    ''' Company id used by btnVolver_Click to build the return URL. It is reset on each request and
    ''' refilled in Page_Load from the query string or from lblIdEmpresa.
    ''' </summary>
    Private idEmpresa As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The success label and the error control are hidden at the start of every request, so
        ' they show only on the postback whose handler turns them back on.
        ucErroresLN.Visible = False
        lblExito.Visible = False
        btnVolver.Visible = True

        ' The grid is bound and permissions applied only on the first request, so text typed into
        ' the grid's boxes is not replaced by a rebind on postback.
        If Not Page.IsPostBack Then

            CargarControles()

            Permisos()
        End If

        ' Request("IdEmpresa") looks in the query string, form, cookies and server variables. Its
        ' text is converted implicitly to Integer for the field and for CargarNombreEmpresa.
        If Not IsNothing(Request("IdEmpresa")) Then
            idEmpresa = Request("IdEmpresa")
            CargarNombreEmpresa(Request("IdEmpresa"))
            lblIdEmpresa.Text = Request("IdEmpresa")
        End If

        If Not IsNothing(Request("BCP")) Then
            lblBCP.Text = Request("BCP")
        End If

        ' lblIdEmpresa keeps its text in view state, so on a postback without IdEmpresa in the
        ' request the field is still restored from the label.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
        End If


    End Sub

    Private Sub Permisos()
        '*Valida permisos de perfil*
        Dim sesionActual As Sesion = Session(WebCambios.DATOS_SESION)
        ' Profile 13 leaves both buttons enabled. Profiles 3 and 6 can view but not save or
        ' cancel. Any other profile keeps the default state.
        Select Case sesionActual.IdPerfil
            Case 13

            Case 3, 6
                btnGuardar.Enabled = False
                btnCancelar.Enabled = False

        End Select
    End Sub

    ''' <summary>
    ''' Loads the company dataset and shows the name from the first row of tblEmpresa, so at least
    ''' one row must come back for this code.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal codigoEmpresa As Integer)
        Dim servicioConfiguracionEmpresa As IConfiguracionEmpresa
        servicioConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim datosEmpresa As DsEmpresa
        datosEmpresa = servicioConfiguracionEmpresa.CargarEmpresa(codigoEmpresa)
        lblNombreEmpresa.Text = datosEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub

    ''' <summary>
    ''' Builds the required-field headers from resource text followed by the asterisk resource.
    ''' Columns 1 and 2 get these headers before DataBind, then the grid is bound to the company's
    ''' responses.
    ''' </summary>
    Private Sub CargarControles()
        Dim servicioConfiguracionElementoSGR As IConfiguracionElementoSGR
        servicioConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim datosRespuesta As DsRespuesta

        idEmpresa = Request("IdEmpresa")

        Dim fila As GridView


        Dim encabezado1 As String = GetGlobalResourceObject("Idioma", "lblOpcion") & GetGlobalResourceObject("Idioma", "lblAsterisco")
        Dim encabezado2 As String = GetGlobalResourceObject("Idioma", "lblAbreviatura") & GetGlobalResourceObject("Idioma", "lblAsterisco")

        datosRespuesta = servicioConfiguracionElementoSGR.ConsultarRespuesta(idEmpresa)
        gvRespuesta.DataSource = datosRespuesta.TblRespuesta
        fila = gvRespuesta
        fila.Columns(1).HeaderText = encabezado1
        fila.Columns(2).HeaderText = encabezado2
        gvRespuesta.DataBind()

    End Sub

   
    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardar.Click

        AgregarParametrosRespuesta()

        btnVolver.Visible = True

    End Sub

    ''' <summary>
    ''' Builds a new DsRespuesta with one row per grid row, in grid order, and saves it in one call.
    ''' It stops at the first empty field, so nothing is saved unless every row passes.
    ''' </summary>
    Private Sub AgregarParametrosRespuesta()
        'Llamado a la Capa de Negocio
        Dim servicioElementoSGR As IConfiguracionElementoSGR

        Dim datosRespuesta As New DsRespuesta
        ' This local hides the page field of the same name and is taken from the label, not the
        ' query string.
        Dim idEmpresa As Integer = lblIdEmpresa.Text
        Dim numFila As Integer = 0

        ' An empty typed row is appended before the values are read, so numFila is the index of
        ' the row just added. For example, the third grid row fills TblRespuesta(2).
        For Each fila As GridViewRow In gvRespuesta.Rows

            'Inicializa el dataset
            datosRespuesta.TblRespuesta.AddTblRespuestaRow(datosRespuesta.TblRespuesta.NewTblRespuestaRow())


            'Recuperar los valores de la fila
            Dim lblIdRespuestaFila, lblIdRespuestaEmpresa As Label
            Dim lblIDDescripcio As Label
            Dim lblIDDescripcioA As Label
            Dim txtTextoRespuesta As TextBox
            Dim txtAbreviaturaRespuesta As TextBox

            lblIdRespuestaFila = CType(fila.FindControl("lblIdRespuesta"), Label)
            lblIdRespuestaEmpresa = CType(fila.FindControl("lblIdRespuestaEmpresa"), Label)
            lblIDDescripcio = CType(fila.FindControl("lblIdDescripcion"), Label)
            lblIDDescripcioA = CType(fila.FindControl("lblIdDescripcionA"), Label)
            txtTextoRespuesta = CType(fila.FindControl("txtTextoRespuesta"), TextBox)
            txtAbreviaturaRespuesta = CType(fila.FindControl("txtAbreviaturaR"), TextBox)


            'Validar que no haya campos vacios
            If txtTextoRespuesta.Text = "" Then

                Try
                    Dim excepcionLogica As ExceptionLogicaNegocio = New ExceptionLogicaNegocio
                    Dim errorLogica As ErrorLogicaNegocio = New ErrorLogicaNegocio

                    errorLogica.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblCampoTextoObligatorio"))
                    excepcionLogica.agregarError(errorLogica)
                    ucErroresLN.llenarErrores(excepcionLogica)
                    Throw excepcionLogica

                Catch exl As Exception

                    ucErroresLN.Visible = True
                    Exit Sub
                End Try
            End If

            ' Same check for the abbreviation box, with the same message resource.
            If txtAbreviaturaRespuesta.Text = "" Then

                Try
                    Dim excepcionLogica As ExceptionLogicaNegocio = New ExceptionLogicaNegocio
                    Dim errorLogica As ErrorLogicaNegocio = New ErrorLogicaNegocio

                    errorLogica.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblCampoTextoObligatorio"))
                    excepcionLogica.agregarError(errorLogica)
                    ucErroresLN.llenarErrores(excepcionLogica)
                    Throw excepcionLogica
                Catch exl As Exception

                    ucErroresLN.Visible = True
                    Exit Sub
                End Try
            End If


            ' Label and text box strings are assigned to the typed columns using Visual Basic
            ' implicit conversion.
            datosRespuesta.TblRespuesta(numFila).idRespuesta = lblIdRespuestaFila.Text
            datosRespuesta.TblRespuesta(numFila).idRespuestaEmpresa = lblIdRespuestaEmpresa.Text
            datosRespuesta.TblRespuesta(numFila).descripcion = txtTextoRespuesta.Text
            datosRespuesta.TblRespuesta(numFila).descripcionA = txtAbreviaturaRespuesta.Text
            datosRespuesta.TblRespuesta(numFila).idDescripcion = lblIDDescripcio.Text
            datosRespuesta.TblRespuesta(numFila).idDescripcionA = lblIDDescripcioA.Text
            datosRespuesta.TblRespuesta(numFila).idEmpresa = lblIdEmpresa.Text

            numFila += 1

        Next

        servicioElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)

        Try

            ' On success, Guardar is hidden and Volver is shown. On ExceptionLogicaNegocio, the
            ' errors are shown, Guardar stays and Volver is hidden. Other exception types are not
            ' caught here.
            servicioElementoSGR.GuardarParametrosRespuesta(datosRespuesta)

            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnVolver.Visible = True
            btnGuardar.Visible = False
            ucErroresLN.Visible = False

        Catch exl As ExceptionLogicaNegocio

            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(exl)
            btnGuardar.Visible = True
            btnVolver.Visible = False


        End Try


    End Sub
    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Goes back to the URL stored in session under "paginaVolver".
        Response.Redirect(Session("paginaVolver"))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' lblBCP has text only when the page was opened with a BCP parameter. In that case it
        ' returns to the BCP monitoring page, otherwise to ParametrosSGR. Both carry the company
        ' id, for example idEmpresa 5 gives "ParametrosSGR.aspx?IdEmpresa=5".
        If lblBCP.Text <> "" Then
            Response.Redirect("../BCP/ParametrosMonitoreoBcp.aspx?IdEmpresa=" & idEmpresa)
        Else
            Response.Redirect("ParametrosSGR.aspx?IdEmpresa=" & idEmpresa)
        End If
    End Sub
End Class
