Imports System.IO
Imports System.Data.SqlClient
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.Core.Seguridad.Dao
Imports Com.Alvozo.LogicaNegocio.Configuracion

Public Class Backups
    Inherits BasePage

    ''' <summary>
    ''' Company id kept in ViewState so it survives postbacks; it reads as 0 when never set, and
    ''' btnVolver_Click uses 0 to mean no company.
    ''' </summary>
    Private Property idEmpresa As Integer
        Get
            Return If(ViewState("idEmpresa") Is Nothing, 0, CInt(ViewState("idEmpresa")))
        End Get
        Set(ByVal value As Integer)
            ViewState("idEmpresa") = value
        End Set
    End Property

    ''' <summary>
    ''' Runs only on the first request: reads the company id from the request, shows that company's
    ''' name, then fills the backup grid; later postbacks leave the grid to the event handlers.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then

            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("idEmpresa"))
                CargarNombreEmpresa(idEmpresa)
            End If

            CargarListaBackup()
        End If
    End Sub


    ''' <summary>
    ''' Shows the name from the first row of the company table that the configuration service
    ''' returns for this code.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal codEmpresa As Integer)
        Dim servicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim tblEmpresa As DsEmpresa = servicioEmpresa.CargarEmpresa(codEmpresa)

        Me.lblNombreEmpresa.Text = tblEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Passes an empty string to the history query, while the row command passes the row's command
    ''' argument; with no rows the grid is hidden instead of bound.
    ''' </summary>
    Private Sub CargarListaBackup()
        Dim dao As New DaoBackup()
        Dim dtBackups As DataTable = dao.consultarHistorialBackup("").Tables(0)

        If dtBackups.Rows.Count > 0 Then
            gvListaBackups.DataSource = dtBackups
            gvListaBackups.DataBind()
            gvListaBackups.Visible = True
        Else
            gvListaBackups.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Echoes the mapped backup folder in lblRuta and uses that label's text as the target path,
    ''' along with the request's user id and the trimmed comment; any exception shows its message in
    ''' lblError and hides the success label.
    ''' </summary>
    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGuardar.Click
        Try
            Dim RutaBackup As String = Server.MapPath("~/BackupControlRisk")
            lblRuta.Text = RutaBackup

            Dim daoBackups As New DaoBackup()
            daoBackups.GenerarBackup(lblRuta.Text, CInt(Request("idUsuario")), Trim(txtcomentario.Text))

            lblError.Visible = False
            lblExito.Text = String.Format(CStr(GetGlobalResourceObject("idioma", "lblExito")))
            lblExito.Visible = True

            CargarListaBackup()

        Catch ex As Exception
            lblError.Text = ex.Message
            lblError.Visible = True
            lblExito.Visible = False

        End Try


    End Sub

    Protected Sub gvListaBackups_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs) Handles gvListaBackups.RowCommand
        Try
            Dim dao As New DaoBackup()

            If e.CommandName = "DESCARGAR" Then
                Dim root As String = Server.MapPath("~/BackupControlRisk")

                ' Looks up the record by the row's command argument; the file is the record's
                ' DescripcionBackup inside the backup folder, and that value is also the download
                ' name.
                Dim dtbackup As DataTable = dao.consultarHistorialBackup(CStr(e.CommandArgument)).Tables(0)
                Dim Path As String = root + "\" & dtbackup.Rows(0)("DescripcionBackup")

                Dim fs As New IO.FileStream(Path, IO.FileMode.Open, IO.FileAccess.Read)
                Dim nombreArchivo As String = CStr(dtbackup.Rows(0)("DescripcionBackup"))
                ' VB array bounds are upper indexes, so a 1000-byte file gives indexes 0 to 999.
                Dim bytes(CInt(fs.Length) - 1) As Byte
                fs.Read(bytes, 0, CInt(fs.Length))
                fs.Close()

                Response.Clear()
                Response.ContentType = "application/octet-stream"
                Response.AddHeader("Content-Length", bytes.Length.ToString)
                Response.AddHeader("Content-Disposition", "attachment; filename=" & nombreArchivo)
                Response.BinaryWrite(bytes)
                ' Response.End stops the page so no markup follows the file bytes.
                Response.End()
            End If
        Catch ex As ExceptionLogicaNegocio

        End Try

    End Sub

    ''' <summary>
    ''' Forwards idEmpresa, id and idUsuario from the current request to the report page.
    ''' </summary>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        Response.Redirect("~/Reportes/ConfiguracionEmpresa/CopiaBDControlRisk.aspx?idEmpresa=" + Request("idEmpresa") & "&id=" + Request("id") + "&idUsuario=" + Request("idUsuario"))
    End Sub


    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRegresar.Click
        ' With no company id recorded, the click does nothing.
        If idEmpresa <> 0 Then
            Response.Redirect("PaginaSeguridad.aspx?IdEmpresa=" + CStr(idEmpresa))
        End If
    End Sub


End Class
