' Shows a grid of control costs and, when a company id arrives in the query string, that company's
' name. The id is kept in a label so it survives postbacks and is reused when the back button
' redirects.
Imports System
Imports System.Web
Imports System.Web.Security
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebControl
Imports System.Web.UI.HtmlControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

Partial Public Class ListarCostoControles
    Inherits BasePage
    ''' <summary>
    ''' Starts at 0 on every request and is filled from the label in Page_Load.
    ''' </summary>
    Dim idEmpresa As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.btnVolver.Visible = True

        If Not IsPostBack Then
            'Cargo la tabla de costos
            Me.LlenarDatosCostoControles()

            'Toma la empresa recibida en la consulta.
            If Not IsNothing(Request("IdEmpresa")) Then
                Me.lblIdEmpresa.Text = Request("IdEmpresa")
                ' CType throws if the query value is not an integer.
                Me.idEmpresa = CType(lblIdEmpresa.Text, Integer)
                Me.CargarNombreEmpresa(idEmpresa)
            End If
        End If

        ' On postbacks the field is reset, so it is restored from the label text. If no id was
        ' ever received it stays 0.
        If Me.lblIdEmpresa.Text <> "" Then
            Me.idEmpresa = CType(lblIdEmpresa.Text, Integer)
        End If
    End Sub

    Protected Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        'Recupera el nombre de la empresa.
        Dim factoryConfiguracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = factoryConfiguracionEmpresa.CargarEmpresa(IdEmpresa)

        ' Assumes the company table has at least one row.
        lblNombreE.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub

    Private Sub LlenarDatosCostoControles()
        Dim fConfiguracionElementoSGR As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim dsCosto As DsCostoControl = fConfiguracionElementoSGR.ConsultarCostoControles()

        gvListaCostoControl.DataSource = dsCosto
        gvListaCostoControl.DataBind()
        gvListaCostoControl.Visible = True
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Page_Load runs before this handler, so idEmpresa is already set, or 0.
        Response.Redirect("ElementosSGR.aspx?IdEmpresa=" & CStr(idEmpresa))
    End Sub
End Class
