' Gates each request on the licence key and makes pages read-only for profile 6. On Init it
' creates a fresh exclusion list and, in ModoLicenciamiento, calls ManejadorLlave.Licenciar,
' redirecting to the limit page when that fails. On PreRender it reads the Sesion stored under
' DATOS_SESION and, for profile 6, walks the whole control tree: DisableControls switches inputs
' and most buttons off, then controlesHabilitados switches a list of buttons and drop-downs back
' on. Controls put in the exclusion list before PreRender are skipped together with their
' children.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Public Class BasePage
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Recreated in every Page_Init, so exclusions last for a single request only.
    ''' </summary>
    Private listaControlesExcluidos As List(Of Control)

    ''' <summary>
    ''' The property cannot be reassigned, but it returns the list itself, so callers add controls
    ''' here to keep them out of DisableControls; this must happen after Init, which replaces the
    ''' list.
    ''' </summary>
    Public ReadOnly Property ControlesExcluidosReadOnly() As List(Of Control)
        Get
            Return listaControlesExcluidos
        End Get
    End Property

    Private Sub Page_Init(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Init
        listaControlesExcluidos = New List(Of Control)

        Dim sesiones As ListaSesiones = ListaSesiones.getInstance()
        ' The key is checked on every page request in ModoLicenciamiento only; Licenciar also
        ' refreshes the numLics application value that ListaSesiones uses as the session limit.
        If sesiones.ObtenerModoLicencia() = ListaSesiones.ModoLicencia.ModoLicenciamiento Then
            If Not ManejadorLlave.Licenciar() Then
                ' Redirect ends the response, so PreRender does not run for an unlicensed request.
                Response.Redirect("~/Public/LimiteSesionesAlcanzado.aspx")
            End If
        End If
    End Sub

    Private Sub Page_PreRender(sender As Object, e As System.EventArgs) Handles Me.PreRender
        ' A Sesion must already be stored under DATOS_SESION by the time any page derived from
        ' this one renders.
        Dim sesion As Sesion = CType(Session(DATOS_SESION), Sesion)
        If sesion.IdPerfil = 6 Then
            DisableControls(Me)
        End If
    End Sub

    Private Sub DisableControls(c As Control)
        If TypeOf c Is WebControl Then
            ' Returning here also skips the children and the later controlesHabilitados call, so
            ' an excluded container leaves its whole subtree untouched.
            If listaControlesExcluidos.Contains(c) Then Return

            If TypeOf c Is TextBox Or
               TypeOf c Is DropDownList Or
               TypeOf c Is CheckBox Or
               TypeOf c Is RadioButton Or
               TypeOf c Is CheckBoxList Or
               TypeOf c Is RadioButtonList Then

                CType(c, WebControl).Enabled = False

                If TypeOf c Is TextBox Then
                    Dim txt As TextBox = CType(c, TextBox)
                    txt.ReadOnly = True
                End If
            ElseIf TypeOf c Is Button Then
                Dim btn As Button = CType(c, Button)
                If Not IsNothing(btn.ID) Then
                    ' IDs are matched as substrings, so for example btnVolverInicio or
                    ' btnReporteMensual stay enabled while btnGuardar is disabled.
                    If Not btn.ID.Contains("Volver") And Not btn.ID.Contains("btnCancelar") And Not btn.ID.Contains("Reporte") Then
                        btn.Enabled = False
                    End If
                End If
            ElseIf TypeOf c Is LinkButton Then
                Dim lbtn As LinkButton = CType(c, LinkButton)
                If Not IsNothing(lbtn.ID) Then
                    ' Edit and modify links stay clickable but are relabelled with the lblVer
                    ' entry from the Idioma global resources; delete links are disabled instead.
                    If lbtn.ID.Contains("Editar") Or lbtn.ID.Contains("Modificar") Then
                        lbtn.Text = CStr(GetGlobalResourceObject("Idioma", "lblVer"))
                    ElseIf lbtn.ID.Contains("Eliminar") Then
                        lbtn.Enabled = False
                    End If
                End If
            End If
        End If

        ' This loop sits outside the WebControl check, so recursion also reaches children of
        ' containers that are not WebControls.
        For Each ctrl As Control In c.Controls
            DisableControls(ctrl)
        Next

        ' Runs after c itself was disabled above, so for the same control the list in
        ' controlesHabilitados takes precedence.
        controlesHabilitados(c)
    End Sub

    ''' <summary>
    ''' Only ever sets Enabled to True, undoing DisableControls for matching IDs; for example a
    ''' drop-down named drpReporteAnual is disabled and then re-enabled.
    ''' </summary>
    Private Sub controlesHabilitados(c As Control)
        If TypeOf c Is WebControl Then
            If TypeOf c Is Button Then
                Dim btn As Button = CType(c, Button)
                If Not IsNothing(btn.ID) Then
                    If btn.ID.Contains("btnSegmentos") Or btn.ID.Contains("btnAgregarImpacto") Or btn.ID.Contains("btnListarModRiesgo") Or btn.ID.Contains("btnRegresar") Or
                        btn.ID.Contains("btnMantenimientoProceso") Or btn.ID.Contains("btnEscenarios") Or btn.ID.Contains("btnArea") Or btn.ID.Contains("btnCategoriasRiesgo") Or
                        btn.ID.Contains("btnMantenimientoAmenazas") Or btn.ID.Contains("btnMantenimientoRelaciones") Or btn.ID.Contains("btnMantenimientoVulnerabilidad") Or
                        btn.ID.Contains("btnMantenimientoAgente") Or btn.ID.Contains("btnMantenimientoActivo") Or btn.ID.Contains("btnIncidente") Or btn.ID.Contains("btnTipoRiesgo") Or
                        btn.ID.Contains("btnMantenimientoControl") Or btn.ID.Contains("btnMantenimientoFrecuencia") Or btn.ID.Contains("btnMantenimientoArea") Or btn.ID.Contains("btnMantenimientoCargo") Or
                        btn.ID.Contains("btnMantenimientoFuncionario") Then
                        btn.Enabled = True
                    End If
                End If
            ElseIf TypeOf c Is DropDownList Then
                Dim ddl As DropDownList = CType(c, DropDownList)
                If Not IsNothing(ddl.ID) Then
                    If ddl.ID.Contains("drpReporte") Or ddl.ID.Contains("drpEscenario") Then
                        ddl.Enabled = True
                    End If
                End If
            End If
        End If
    End Sub
End Class
