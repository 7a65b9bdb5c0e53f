' Edits an economic sector for a company. On the first request it reads the sector and company ids
' from the query, keeps them in labels so they survive postbacks, and fills the form from the
' configuration service. The save button sends the form back to that service as a one-row dataset.
' Return and cancel redirect elsewhere.
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Public Class EditarSectorE
    Inherits BasePage

    Private idEmpresa As Integer
    Private idSectorE As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Both messages are hidden on every request, so a message from an earlier postback does
        ' not stay on screen.
        ucErroresLN.Visible = False
        lblExito.Visible = False
        If Not IsPostBack Then
            If Not IsNothing(Request("idSectorE")) Then
                Me.idSectorE = CInt(Request("idSectorE"))
                lblIdSectorE.Text = idSectorE
                Me.CargarSectorEconomico(CInt(Request("idSectorE")))
            End If

            If Not IsNothing(Request("IdEmpresa")) Then
                lblIdEmpresa.Text = Request("IdEmpresa")
                Me.idEmpresa = CInt(lblIdEmpresa.Text)
            End If
        End If

        ' Fields reset on each request, so the ids are read back from the labels on every load,
        ' postbacks included.
        If lblIdEmpresa.Text <> "" Then
            Me.idEmpresa = CInt(lblIdEmpresa.Text)
        End If
        If lblIdSectorE.Text <> "" Then
            Me.idSectorE = CInt(lblIdSectorE.Text)
        End If
    End Sub

    Private Sub CargarSectorEconomico(ByVal idSectorE As Integer)
        Dim servicio As IConfiguracionEmpresa = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim TablaSector As DsSectorEconomico = servicio.CargarSectorEconomico(idSectorE)

        ' Only the first returned row is used. An empty result fails here on the index.
        Me.lblIdSectorE.Text = TablaSector.TblSectorEconomico(0).idSector
        Me.txtNombreSectorE.Text = TablaSector.TblSectorEconomico(0).nombreSector
        ' The null check is needed because reading a null column of a typed row throws.
        If (TablaSector.TblSectorEconomico(0).IsdescripcionSectorNull()) Then
            Me.txtDescSectorE.Text = ""
        End If
        If (Not TablaSector.TblSectorEconomico(0).IsdescripcionSectorNull()) Then
            Me.txtDescSectorE.Text = TablaSector.TblSectorEconomico(0).descripcionSector
        End If
        Me.lblIdSectorE.Text = TablaSector.TblSectorEconomico(0).idSector
    End Sub

    Protected Sub btnAgregar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        Dim tablaSectorE As New DsSectorEconomico
        ' The row must be added to the table before it can be reached as index 0.
        tablaSectorE.TblSectorEconomico.AddTblSectorEconomicoRow(tablaSectorE.TblSectorEconomico.NewTblSectorEconomicoRow())
        tablaSectorE.TblSectorEconomico(0).nombreSector = Me.txtNombreSectorE.Text
        tablaSectorE.TblSectorEconomico(0).descripcionSector = Me.txtDescSectorE.Text

        ' When no sector id was given, the id is set to 0.
        If lblIdSectorE.Text <> "" Then
            tablaSectorE.TblSectorEconomico(0).idSector = CInt(lblIdSectorE.Text)
        Else
            tablaSectorE.TblSectorEconomico(0).idSector = 0
        End If

        Dim servicioconfig As IConfiguracionEmpresa = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Try
            servicioconfig.GuardarSectorEconomico(tablaSectorE)
            lblExito.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblExito")))
            lblExito.Visible = True
            btnVolver.Visible = True
            btnAgregar.Visible = False
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
            ' For example, a company id of 7 redirects to EditarEmpresa.aspx?IdEmpresa=7.
            Response.Redirect("EditarEmpresa.aspx?IdEmpresa=" & idEmpresa)

        Else
            Response.Redirect("EditarEmpresa.aspx")
        End If

    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        ' The target comes from the session value "paginaVolver".
        Response.Redirect(Session("paginaVolver"))
    End Sub
End Class
