Imports System
Imports System.Data
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

Public Class EstablecerRelacionObjetivosControlConAmenazas
    Inherits BasePage


    Dim idEstudio As Integer
    Dim idEmpresa As Integer
    Dim idEstudioEscenario As Integer
    Dim idAmenaza As Integer
    Dim idEscenarioObjetivoEstudio As Integer

    ''' <summary>
    ''' Carga los datos del estudio y del objetivo seleccionado al entrar en la página
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ucErroresLN.Visible = False

        If IsPostBack = False Then
            'Recupera el identificador del estudio en relación a la nueva sesión del estudio de identificación de escenarios
            If Not IsNothing(Request.Item("IdEstudio")) Then
                Me.idEstudio = CInt(Request.Item("IdEstudio"))
                Me.idEmpresa = ObtenerIdEmpresa(idEstudio)
            End If

            'Recupera el identificador del escenario de amenazas para el objetivo del estudio que se ha seleccionado
            If Not IsNothing(Request.Item("IdEscenarioObjetivoEstudio")) Then
                Me.idEscenarioObjetivoEstudio = CInt(Request.Item("IdEscenarioObjetivoEstudio"))
                Me.idEstudioEscenario = ConsultarDatosEscenarioObjetivoEstudioPorIdEscenarioObjetivoEstudio(idEscenarioObjetivoEstudio)
                LlenarRelacionEscenarioAmenazas(idEstudioEscenario)
                LlenarRelacionEstudioAmenazaObjetivo(idEscenarioObjetivoEstudio)
                Me.lblIdEstudioEscenario.Text = idEstudioEscenario
            End If

            'Llena 
            Me.lblIdEstudio.Text = Request.Item("IdEstudio")
            Me.lblIdEscenarioObjetivoEstudio.Text = Request.Item("IdEscenarioObjetivoEstudio")
        End If

        If lblIdEstudio.Text <> "" Then idEstudio = lblIdEstudio.Text
        If lblIdEscenarioObjetivoEstudio.Text <> "" Then idEscenarioObjetivoEstudio = lblIdEscenarioObjetivoEstudio.Text
        If lblIdEstudioEscenario.Text <> "" Then idEstudioEscenario = lblIdEstudioEscenario.Text
        If lblIdEmpresa.Text <> "" Then idEmpresa = lblIdEmpresa.Text

    End Sub

    ''' <summary>
    ''' COnsulta los datos del escenario de amenazas para el objetivo de control del estudio seleccionado por el usuario
    ''' </summary>
    ''' <param name="idEscenarioObjetivoEstudio"></param>
    ''' <remarks></remarks>
    Private Function ConsultarDatosEscenarioObjetivoEstudioPorIdEscenarioObjetivoEstudio(ByVal idEscenarioObjetivoEstudio As Integer)


        Dim dtsEscenarioAmenazasObjetivo As DsEscenarioObjetivoEstudio
        Dim servicioSeguridad As ISistemaGestionRiesgosEtapaTres

        servicioSeguridad = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        dtsEscenarioAmenazasObjetivo = servicioSeguridad.ConsultarEscenarioObjetivoEstudioPorIdEscenarioObjetivoEstudio(idEscenarioObjetivoEstudio)

        lblObjetivo.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblObjControl"))) + ": " + dtsEscenarioAmenazasObjetivo.TblEscenarioObjetivoEstudio(0).descripcionObjetivo

        Return dtsEscenarioAmenazasObjetivo.TblEscenarioObjetivoEstudio(0).idEstudioEscenario

    End Function

    ''' <summary>
    ''' Genera la lista de amenazas elegibles para usarse en el objetivo seleccionado
    ''' </summary>
    ''' <param name="idEstudioEscenario"></param>
    ''' <remarks></remarks>
    Private Sub LlenarRelacionEscenarioAmenazas(ByVal idEstudioEscenario As Integer)

        Dim dtsEstudioAmenazaEscenario As DsEstudioAmenazaEscenario
        Dim servicioSeguridad As ISistemaGestionRiesgosEtapaTres

        servicioSeguridad = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        dtsEstudioAmenazaEscenario = servicioSeguridad.ConsultarRelacionAmenazasEscenarioYNoRelacionObjetivo(idEstudioEscenario, idEscenarioObjetivoEstudio)


        If dtsEstudioAmenazaEscenario.Tables(0).Rows.Count <= 0 Then
            Me.gvListaEscenarioAmenazas.Visible = False
            Me.lblNoExisteParaRelacion.Visible = True
            Me.lblNoExisteParaRelacion.Text = String.Format(GetLocalResourceObject("lblNoExisteParaRelacion"))
        Else
            Me.gvListaEscenarioAmenazas.DataSource = dtsEstudioAmenazaEscenario
            Me.gvListaEscenarioAmenazas.DataBind()
            Me.gvListaEscenarioAmenazas.Visible = True
            Me.lblNoExisteParaRelacion.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Genera la lista de amenazas elegibles realizadas desde el escenario que han sido relacionadas con el objetivo del 
    ''' estudio
    ''' </summary>
    ''' <param name="idEscenarioObjetivoEstudio"></param>
    ''' <remarks></remarks>
    Private Sub LlenarRelacionEstudioAmenazaObjetivo(ByVal idEscenarioObjetivoEstudio As Integer)

        Dim dtsEstudioAmenazaObjetivo As DsEstudioAmenazaObjetivo
        Dim servicioSeguridad As ISistemaGestionRiesgosEtapaTres

        servicioSeguridad = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        dtsEstudioAmenazaObjetivo = servicioSeguridad.ConsultarAmenazasPorIdEscenarioObjetivoEstudio(idEscenarioObjetivoEstudio)

        gvListaEstudioAmenazaObjetivo.DataSource = dtsEstudioAmenazaObjetivo
        gvListaEstudioAmenazaObjetivo.DataBind()
        gvListaEstudioAmenazaObjetivo.Visible = True

    End Sub


    Protected Sub chkSeleccionarAmenaza_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)


        Dim chk As CheckBox = DirectCast(sender, CheckBox)
        Dim gvRow As GridViewRow = DirectCast(chk.NamingContainer, GridViewRow)
        Dim lblIdAmenaza As Label = DirectCast(gvRow.FindControl("lblIdAmenaza"), Label)
        Dim ItemAmenaza As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dtsAmenaza As DsAmenaza

        idAmenaza = lblIdAmenaza.Text
        'carga los datos de la amenaza
        dtsAmenaza = ItemAmenaza.CargarAmenaza(idAmenaza)

        Me.txtDescripcionAmenaza.Text = dtsAmenaza.TblAmenaza(0).descripcionAmenaza
        Me.txtDetalleAmenaza.Text = dtsAmenaza.TblAmenaza(0).detalleAmenaza
        chk.Focus()

    End Sub

    ''' <summary>
    ''' Genera la relación de todas las amenazas disponibles en el escenario con el objetivo seleccionado
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnAsignarTodasAmenazas_Click(sender As Object, e As EventArgs) Handles btnAsignarTodasAmenazas.Click

        Dim ds As New DsEstudioAmenazaObjetivo
        Dim servicioSGR As ISistemaGestionRiesgosEtapaTres
        Dim lblidEstudioAmenazaEscenario As Label
        Dim fila As GridViewRow
        Dim contador As Integer = 0

        For Each fila In Me.gvListaEscenarioAmenazas.Rows
            lblidEstudioAmenazaEscenario = DirectCast(fila.FindControl("lblIdEstudioAmenazaEscenario"), Label)
            'Para cada renglón generar una fila en DataSet
            ds.TblEstudioAmenazaObjetivo.AddTblEstudioAmenazaObjetivoRow(ds.TblEstudioAmenazaObjetivo.NewTblEstudioAmenazaObjetivoRow)
            'Llenar el DataSet
            ds.TblEstudioAmenazaObjetivo(contador).idEstudioAmenazaObjetivo = 0
            ds.TblEstudioAmenazaObjetivo(contador).idEstudioAmenazaEscenario = lblidEstudioAmenazaEscenario.Text
            ds.TblEstudioAmenazaObjetivo(contador).idEscenarioObjetivoEstudio = idEscenarioObjetivoEstudio
            contador = contador + 1
        Next

        servicioSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)

        Try
            servicioSGR.GuardarRelacionObjetivoAmenazaEnEstudio(ds)
            Me.lblExito.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblRelacionExito")))
            Me.lblExito.Visible = True
            Me.lblNoSeleccion.Visible = False
            Me.btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            Exit Sub
        End Try

        'Volver a llenar los elementos del objetivo y de las amenazas elegibles
        LlenarRelacionEscenarioAmenazas(idEstudioEscenario)
        LlenarRelacionEstudioAmenazaObjetivo(idEscenarioObjetivoEstudio)

    End Sub

    ''' <summary>
    ''' Genera la relación entre el objetivo y las amenazas seleccionadas
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnAsignarAmenaza_Click(sender As Object, e As EventArgs) Handles btnAsignarAmenaza.Click


        Dim ds As New DsEstudioAmenazaObjetivo
        Dim servicioSGR As ISistemaGestionRiesgosEtapaTres
        Dim lblidEstudioAmenazaEscenario As Label
        Dim chkSeleccionarAmenaza As CheckBox
        Dim row As GridViewRow
        Dim contador As Integer = 0

        For Each row In Me.gvListaEscenarioAmenazas.Rows
            chkSeleccionarAmenaza = DirectCast(row.FindControl("chkSeleccionarAmenaza"), CheckBox)
            If chkSeleccionarAmenaza.Checked Then
                lblidEstudioAmenazaEscenario = row.FindControl("lblIdEstudioAmenazaEscenario")
                'Para cada renglón generar una fila en DataSet
                ds.TblEstudioAmenazaObjetivo.AddTblEstudioAmenazaObjetivoRow(ds.TblEstudioAmenazaObjetivo.NewTblEstudioAmenazaObjetivoRow)
                'Llenar el DataSet
                ds.TblEstudioAmenazaObjetivo(contador).idEstudioAmenazaObjetivo = 0
                ds.TblEstudioAmenazaObjetivo(contador).idEstudioAmenazaEscenario = lblidEstudioAmenazaEscenario.Text
                ds.TblEstudioAmenazaObjetivo(contador).idEscenarioObjetivoEstudio = idEscenarioObjetivoEstudio
                ds.TblEstudioAmenazaObjetivo(contador).idEstudio = lblIdEstudio.Text
                contador = contador + 1
            Else
                Me.lblNoSeleccion.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblNoSeleccion")))
                Me.lblNoSeleccion.Visible = True
            End If
        Next

        If contador <> 0 Then
            Me.lblNoSeleccion.Visible = False
        End If

        servicioSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)

        Try
            servicioSGR.GuardarRelacionObjetivoAmenazaEnEstudio(ds)
            Me.lblExito.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblRelacionExito")))
            If Me.lblNoSeleccion.Visible = True Then
                Me.lblExito.Visible = False
            Else
                Me.lblNoSeleccion.Visible = False
                Me.lblExito.Visible = True
            End If

            Me.btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            Exit Sub
        End Try
        'Volver a llenar los elementos del objetivo y de las amenazas elegibles
        LlenarRelacionEscenarioAmenazas(idEstudioEscenario)
        LlenarRelacionEstudioAmenazaObjetivo(idEscenarioObjetivoEstudio)

    End Sub


    ''' <summary>
    ''' Genera la eliminación de aquellas relaciones que se han seleccionado entre el objetivo y las amenazas
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnDesasignarAmenaza_Click(sender As Object, e As EventArgs) Handles btnDesasignarAmenaza.Click

        Dim ds As New DsEstudioAmenazaObjetivo
        Dim servicioSGR As ISistemaGestionRiesgosEtapaTres
        Dim lblIdEstudioAmenazaObjetivo As Label
        Dim chkSeleccionarAmenaza As CheckBox
        Dim row As GridViewRow
        Dim contador As Integer = 0

        For Each row In Me.gvListaEstudioAmenazaObjetivo.Rows
            chkSeleccionarAmenaza = DirectCast(row.FindControl("chkDesmarcarAmenaza"), CheckBox)
            If chkSeleccionarAmenaza.Checked Then
                lblIdEstudioAmenazaObjetivo = row.FindControl("lblIdEstudioAmenazaObjetivo")
                'Para cada renglón generar una fila en DataSet
                ds.TblEstudioAmenazaObjetivo.AddTblEstudioAmenazaObjetivoRow(ds.TblEstudioAmenazaObjetivo.NewTblEstudioAmenazaObjetivoRow)
                'Llenar el DataSet
                ds.TblEstudioAmenazaObjetivo(contador).idEstudioAmenazaObjetivo = lblIdEstudioAmenazaObjetivo.Text
                ds.TblEstudioAmenazaObjetivo(contador).idEstudio = lblIdEstudio.Text
                contador = contador + 1
            Else
                Me.lblNoSeleccion.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblNoSeleccion")))
                Me.lblNoSeleccion.Visible = True
            End If
        Next

        If contador <> 0 Then
            Me.lblNoSeleccion.Visible = False
        End If

        servicioSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)

        Try
            servicioSGR.EliminarRelacionObjetivoAmenazaEstudio(ds)
            Me.lblExito.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblEliminarRelacionExito")))
            If Me.lblNoSeleccion.Visible = True Then
                Me.lblExito.Visible = False
            Else
                Me.lblNoSeleccion.Visible = False
                Me.lblExito.Visible = True
            End If

            Me.btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            Exit Sub
        End Try

        'Volver a llenar los elementos del objetivo y de las amenazas elegibles
        LlenarRelacionEscenarioAmenazas(idEstudioEscenario)
        LlenarRelacionEstudioAmenazaObjetivo(idEscenarioObjetivoEstudio)

    End Sub

    ''' <summary>
    ''' Genera la eliminación de todas las relaciones generadas desde el escenario entre el objetivo y las amenazas
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnDesasignarTodasAmenazas_Click(sender As Object, e As EventArgs) Handles btnDesasignarTodasAmenazas.Click

        Dim ds As New DsEstudioAmenazaObjetivo
        Dim servicioSGR As ISistemaGestionRiesgosEtapaTres
        Dim chk As CheckBox
        Dim lblIdEstudioAmenazaObjetivo As Label
        Dim row As GridViewRow
        Dim contador As Integer = 0

        For Each row In Me.gvListaEstudioAmenazaObjetivo.Rows
            chk = DirectCast(row.FindControl("chkDesmarcarAmenaza"), CheckBox)
            lblIdEstudioAmenazaObjetivo = row.FindControl("lblIdEstudioAmenazaObjetivo")
            'Para cada renglón generar una fila en DataSet
            ds.TblEstudioAmenazaObjetivo.AddTblEstudioAmenazaObjetivoRow(ds.TblEstudioAmenazaObjetivo.NewTblEstudioAmenazaObjetivoRow)
            'Llenar el DataSet
            ds.TblEstudioAmenazaObjetivo(contador).idEstudioAmenazaObjetivo = lblIdEstudioAmenazaObjetivo.Text
            contador = contador + 1
        Next

        servicioSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)

        Try
            servicioSGR.EliminarRelacionObjetivoAmenazaEstudio(ds)
            Me.lblExito.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblEliminarRelacionExito")))
            Me.lblNoSeleccion.Visible = False
            Me.lblExito.Visible = True
            Me.btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            Exit Sub
        End Try

        'Volver a llenar los elementos del objetivo y de las amenazas elegibles
        LlenarRelacionEscenarioAmenazas(idEstudioEscenario)
        LlenarRelacionEstudioAmenazaObjetivo(idEscenarioObjetivoEstudio)

    End Sub

    ''' <summary>
    ''' Lleva al usuario a la página anterior
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        Response.Redirect("ListarEscenariosObjetivosEstudio.aspx?IdEmpresa=" & idEmpresa & "&IdEstudioEscenario=" & idEstudioEscenario & "&IdEstudio=" & lblIdEstudio.Text)
    End Sub


    ''' <summary>
    ''' Retorna el identificador de la empresa a la cual corresponde el estudio seleccionado por el usuario. 
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio</param>
    ''' <remarks></remarks>
    Private Function ObtenerIdEmpresa(ByVal idEstudio As Integer) As Integer

        Dim dtsEstudio As DsEstudio
        Dim servicio As ISistemaGestionRiesgosEtapaUno


        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        dtsEstudio = servicio.CargarEstudio(idEstudio)


        lblIdEmpresa.Text = dtsEstudio.TblEstudio(0).idEmpresa
        lblNombreEmpresa.Text = dtsEstudio.TblEstudio(0).nombreEmpresa
        lblNombreEstudio.Text = dtsEstudio.TblEstudio(0).nombreEstudio

        Return lblIdEmpresa.Text

    End Function

End Class
