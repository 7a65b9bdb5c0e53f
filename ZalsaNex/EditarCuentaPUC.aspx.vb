Imports Com.Alvozo.LogicaNegocio.RERO
Imports Com.Alvozo.LogicaNegocio
Imports System.Web
Imports Com.Alvozo.LogicaNegocio.Configuracion

Public Class EditarCuentaPUC
    Inherits BasePage


    Private idEmpresa As Integer
    Private idCuentaPuc As Integer


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


        btnAdicionarOtraCuenta.Visible = False

        ucErroresLN.Visible = False

        btnModificar.Visible = False

        If Not Page.IsPostBack Then


            Dim idEmpresa As Integer
            Dim idCuentaPuc As Integer

            'Si llega mediante el método GET verifico si llega idEmpresa
            If Not IsNothing(Request.Params("IdEmpresa")) Then

                'Convierto la cadena a entero
                Dim cadena As String = Request.Item("IdEmpresa")
                idEmpresa = CInt(cadena)

                'Cargo el nombre de la empresa
                CargarNombreEmpresa(idEmpresa)

                'Asigno a lblIdEmpresa el valor de IdEmpresa (pasado mediante GET de la URL)
                lblIdEmpresa.Text = Request.Item("IdEmpresa")

            End If
            'Si Llega mediante el método GET verifico si llega idCuentaPuc (Modifica Entidad)
            If Not IsNothing(Request.Params("IdCuentaPuc")) Then

                'Convierto la cadena a entero
                Dim cadena As String = Request.Params("IdCuentaPuc")
                idCuentaPuc = CInt(cadena)

                'Cargo la entidad
                CargarCuenta(idCuentaPuc)

                'Asigno a lblIdCuentaPuc el valor de idCuentaPuc (pasado mediante GET de la URL)
                lblIdCuentaPuc.Text = Request.Params("IdCuentaPuc")

            End If

        End If

        'Verifico si lblIdCuentaPuc se encuentra vacio (Modo Carga) o posee un valor (Modo Edición)
        If lblIdCuentaPuc.Text <> "" Then

            idCuentaPuc = CInt(lblIdCuentaPuc.Text)

        End If

        'Capturo el valor de la empresa desde la vista, en caso de modificar la entidad puede
        'solicitar la información sobre esta
        If lblIdEmpresa.Text <> "" Then

            idEmpresa = CInt(lblIdEmpresa.Text)

        End If

    End Sub

    'Cargar nombre empresa en la cabecera de la tabla
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        'Llamar al servicio de la empresa
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim dsEmpresa As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)

        'Llenar el nombre de la empresa
        lblNombreE.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub

    'Realiza la carga de la entidad
    Private Sub CargarCuenta(ByVal IdCuentaPuc As Integer)

        'Servicios requeridos
        Dim servicio As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)

        Dim dsCuentaPuc As DsCuentaPuc = servicio.ConsultarCuentaPucPorIdentificador(IdCuentaPuc)

        'Llenar codigo de cuenta
        txtCodigo.Text = CStr(dsCuentaPuc.TblCuentaPuc(0).codigoCuenta)
        With dsCuentaPuc.TblCuentaPuc

            If .Item(0).IsnombreCuentaNull Then

                txtNombreCuenta.Text = ""

            Else

                txtNombreCuenta.Text = .Item(0).nombreCuenta

            End If

            If .Item(0).IscodigoNull Then

                txtCodigoCarga.Text = ""

            Else

                txtCodigoCarga.Text = .Item(0).codigo

            End If

        End With

    End Sub

#Region "Botones"

    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click

        If Not Page.IsValid Then
            Exit Sub
        End If

        Dim dsCuentaPuc As New DsCuentaPuc
        dsCuentaPuc.TblCuentaPuc.AddTblCuentaPucRow(dsCuentaPuc.TblCuentaPuc.NewTblCuentaPucRow)

        If lblIdCuentaPuc.Text <> "" Then

            'Actualización
            dsCuentaPuc.TblCuentaPuc(0).idCuentaPuc = CInt(lblIdCuentaPuc.Text)

        Else

            dsCuentaPuc.TblCuentaPuc(0).idCuentaPuc = 0

        End If

        Dim numero As Integer

        If Not Integer.TryParse(txtCodigo.Text, numero) Then

            Try

                Dim ELN As New ExceptionLogicaNegocio()
                Dim error1 As New ErrorLogicaNegocio

                error1.Descripcion = String.Format(CStr(GetGlobalResourceObject("Idioma", "rvfCodigoCuentaEntero")))
                ELN.agregarError(error1)

                ucErroresLN.llenarErrores(ELN)

                Throw ELN

            Catch ex As Exception
                ucErroresLN.Visible = True
                Exit Sub
            End Try

        End If
        dsCuentaPuc.TblCuentaPuc(0).idEmpresa = CInt(lblIdEmpresa.Text)

        dsCuentaPuc.TblCuentaPuc(0).codigoCuenta = CInt(txtCodigo.Text)
        dsCuentaPuc.TblCuentaPuc(0).nombreCuenta = txtNombreCuenta.Text

        dsCuentaPuc.TblCuentaPuc(0).codigo = txtCodigoCarga.Text
        'Preparar interfaz
        Dim rero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)

        Try

            'Guarda la cuenta
            lblIdCuentaPuc.Text = CStr(rero.GuardarCuentaPuc(dsCuentaPuc))

            lblExito.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblExito")))
            lblExito.Visible = True
            btnVolver.Visible = True
            btnCancelar.Visible = False
            btnAdicionarOtraCuenta.Visible = True
            btnAceptar.Visible = False
            btnModificar.Visible = True

        Catch exN As ExceptionLogicaNegocio

            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(exN)

        End Try

    End Sub

    Protected Sub btnAdicionarOtraCuenta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdicionarOtraCuenta.Click
        Response.Redirect("EditarCuentaPUC.aspx?IdEmpresa=" & CStr(idEmpresa))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("ListarCuentasPUC.aspx?IdEmpresa=" & CStr(idEmpresa))
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Response.Redirect(CStr(Session("paginaVolver")))
    End Sub

    Protected Sub btnModificar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnModificar.Click
        Response.Redirect("EditarCuentaPUC.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdCuentaPuc=" & lblIdCuentaPuc.Text)
    End Sub

#End Region

End Class
