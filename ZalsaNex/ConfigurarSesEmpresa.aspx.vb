Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI.WebControls

Public Class ConfigurarSesEmpresa
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not (IsPostBack) Then
            LlenarDatos()
        End If
        ' Load runs before the click handler, so the success message is hidden on every request
        ' and only shows on the postback where btnGuardar sets it visible again.
        lblExito.Visible = False


    End Sub

    Private Sub LlenarDatos()
        Dim logicConfiguracionEmpresa As IConfiguracionEmpresa
        logicConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim laDsSesionEmpresa As DsSesionEmpresa = logicConfiguracionEmpresa.DatosSesionEmpresa()

        ' The grid is bound to the company session table, and btnGuardar later reads the company
        ' id from the first cell of each row.
        gvLista.DataSource = laDsSesionEmpresa.TblCurEmpresa
        gvLista.DataBind()
        gvLista.Visible = True

    End Sub

    Protected Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        Dim logicConfiguracionEmpresa As IConfiguracionEmpresa
        logicConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        'Creamos un objeto temporal grid view row 
        Dim row As GridViewRow
        Dim rowIndex As Integer
        Dim idEmpresa As Integer
        ' Builds a new dataset from the grid on each save instead of editing the one used for
        ' binding.
        Dim laDSSesionEmpresa As New DsSesionEmpresa
        ' rowIndex counts only data rows, so it always points at the row just added to
        ' TblCurEmpresa.
        rowIndex = 0

        For Each row In gvLista.Rows
            If row.RowType = DataControlRowType.DataRow Then
                laDSSesionEmpresa.TblCurEmpresa.AddTblCurEmpresaRow(laDSSesionEmpresa.TblCurEmpresa.NewTblCurEmpresaRow)
                ' The first cell must hold a numeric company id, or the conversion throws.
                idEmpresa = CType(row.Cells(0).Text, Integer)
                Dim laCantSesiones As TextBox = CType(row.FindControl("txtCantidadSesiones"), TextBox)

                ' Every saved row gets idcurEmpresa 0.
                laDSSesionEmpresa.TblCurEmpresa(rowIndex).idcurEmpresa = 0
                laDSSesionEmpresa.TblCurEmpresa(rowIndex).idEmpresa = idEmpresa
                ' An empty box saves 0 sessions; any other non-numeric text throws.
                If laCantSesiones.Text <> "" Then
                    laDSSesionEmpresa.TblCurEmpresa(rowIndex).ses = CType(laCantSesiones.Text, Integer)
                Else
                    laDSSesionEmpresa.TblCurEmpresa(rowIndex).ses = 0
                End If

                rowIndex = rowIndex + 1
            End If

        Next

        logicConfiguracionEmpresa.GuardarDatosSesionEmpresa(laDSSesionEmpresa)
        lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
        lblExito.Visible = True

        Dim sesiones As SesionesEmpresas
        sesiones = SesionesEmpresas.getInstance()
        ' Passes the same dataset to the shared SesionesEmpresas instance, so its session counts
        ' change along with the stored ones.
        sesiones.ActualizarSesionesEmpresa(laDSSesionEmpresa)

    End Sub

    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        Response.Redirect("ListarUsuarios.aspx")
    End Sub
End Class
