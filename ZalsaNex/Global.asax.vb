' Runs the web application's lifecycle handlers and keeps the shared table of connected users.
' Application_Start has to run first. It builds the one table in rsUsuario, loads table structures
' and the state machine, and then either runs licensing or loads company session data, depending
' on the license mode. Session_Start sends today's reminders. Session_End removes the table rows
' for the ending session and unregisters its Sesion. Application_End empties the table and then
' runs the same session cleanup.
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocioImpl
Imports Com.Alvozo.LogicaNegocio.Configuracion

Public Class Global_asax
    Inherits System.Web.HttpApplication

    ''' <summary>
    ''' Shared by every session in the application domain, and read by the other handlers as
    ''' Tables(0).
    ''' </summary>
    Public Shared rsUsuario As DataSet = New DataSet


    Sub Application_Start(ByVal sender As Object, ByVal e As EventArgs)
        ' Clearing before adding leaves exactly one table, so Tables(0) is always the user table
        ' built here.
        rsUsuario.Tables.Clear()
        rsUsuario.Tables.Add()

        Dim x As DataColumn = New DataColumn
        x.ColumnName = "id"
        x.DataType = Type.GetType("System.String")
        rsUsuario.Tables(0).Columns.Add(x)
        rsUsuario.Tables(0).Columns.Add("dir_ip", Type.GetType("System.String"))
        rsUsuario.Tables(0).Columns.Add("ip", Type.GetType("System.String"))
        rsUsuario.Tables(0).Columns.Add("usuario", Type.GetType("System.String"))
        rsUsuario.Tables(0).Columns.Add("inicio", Type.GetType("System.DateTime"))
        rsUsuario.Tables(0).Columns.Add("Activo", Type.GetType("System.Boolean"))
        rsUsuario.Tables(0).Columns.Add("ApellidoUsuario", Type.GetType("System.String"))

        rsUsuario.Tables(0).Columns.Add("IdEmpresa", Type.GetType("System.String"))
        rsUsuario.Tables(0).Columns.Add("IdPerfil", Type.GetType("System.String"))
        rsUsuario.Tables(0).Columns.Add("IdUsuario", Type.GetType("System.String"))
        rsUsuario.Tables(0).Columns.Add("Direccion", Type.GetType("System.String"))
        rsUsuario.Tables(0).Columns.Add("Registro", Type.GetType("System.String"))

        rsUsuario.Tables(0).Columns.Add("NombreUsuario", Type.GetType("System.String"))

        Dim str As String
        ' MapPath("~") gives the application's physical root folder, which is the base path the
        ' table structures load from.
        str = Server.MapPath("~")
        Com.Alvozo.Core.CargaMasiva.CargadorMasivo.CargarEstrucuturasTablas(str)

        Com.Alvozo.Core.MaquinaDeEstados.ProcesadorMaquinaDeEstados.CargarMaquinaDeEstados()

        Dim l As ListaSesiones = ListaSesiones.getInstance()
        ' In licensing mode only the key handler runs, and company session data is loaded only in
        ' the other mode.
        If l.ObtenerModoLicencia = ListaSesiones.ModoLicencia.ModoLicenciamiento Then
            Call ManejadorLlave.Licenciar()
        Else
            Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
            Dim dsSesionEmpresa As DsSesionEmpresa = configuracionEmpresa.DatosSesionEmpresa()
            Dim s As SesionesEmpresas = SesionesEmpresas.getInstance()
            s.ActualizarSesionesEmpresa(dsSesionEmpresa)
        End If
    End Sub

    Sub Session_Start(ByVal sender As Object, ByVal e As EventArgs)
        Dim gestorEnvioAlertas As GestorEnvioDeAlertas.GestorEnvioAlertas = Com.Alvozo.LogicaNegocioImpl.GestorEnvioDeAlertas.GestorEnvioAlertas.getInstance

        ' Takes the year, month and day of today, so the reminder date is midnight of the current
        ' day.
        Dim fech As New DateTime(Year(Today), Month(Today), Day(Today))
        Try
            gestorEnvioAlertas.envioRecordatorios(fech)
        Catch ex As Exception
            ' A failed send is logged: today's alerts stay pending and the visitor's page still opens.
            Call SysLogger.LogException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Every response names the charset of its bytes (globalization responseEncoding), which Mono leaves out
    ''' of the Content-Type header.
    ''' </summary>
    Sub Application_BeginRequest(ByVal sender As Object, ByVal e As EventArgs)
        Response.Charset = Response.ContentEncoding.WebName
    End Sub

    Sub Application_Error(ByVal sender As Object, ByVal e As EventArgs)
        Call SysLogger.LogException(Context.Error)
    End Sub

    Sub Session_End(ByVal sender As Object, ByVal e As EventArgs)
        Dim i As Integer = 0
        Dim miUsuario As Sesion

        For i = 0 To rsUsuario.Tables(0).Rows.Count - 1
            ' A row belongs to the ending session when its id column holds that session's
            ' SessionID.
            If rsUsuario.Tables(0).Rows(i).Item("id") = Session.SessionID Then
                rsUsuario.Tables(0).Rows(i).Delete()
            End If
        Next
        ' Commits the deletions so the marked rows are removed from the table.
        rsUsuario.Tables(0).AcceptChanges()

        ' Gives Nothing when the session never stored its Sesion under this key, and that case is
        ' skipped below.
        miUsuario = CType(Session(WebCambios.DATOS_SESION), Sesion)

        If Not IsNothing(miUsuario) Then
            ' A Sesion whose Logout flag is set is not unregistered here.
            If Not miUsuario.Logout Then
                ListaSesiones.getInstance.DesregistrarSesion(miUsuario)
            End If
        End If

    End Sub

    Sub Application_End(ByVal sender As Object, ByVal e As EventArgs)
        ' Empties every user row and then runs the session cleanup with the current context.
        rsUsuario.Tables(0).Clear()
        Session_End(sender, e)
    End Sub

End Class
