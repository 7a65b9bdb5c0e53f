' Builds a grid for one study in which each row is a scenario and each area column holds a
' read-only text box listing the threat ids recorded for that scenario and area, next to a list of
' threats whose detail is shown when one is checked. On first load the study and company ids come
' from the query string and are kept in hidden labels. They are read back from those labels on
' every request, so the grid, whose cell controls are created in code, can be rebuilt each time.
' Loading the study sets the flag that decides whether the service advances the study's state, so
' that load must come before the state handling. The back and report buttons redirect with both
' ids.
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System

Partial Public Class VerMatrizEscenariosVsAreas
    Inherits BasePage

    ''' <summary>
    ''' These are plain fields, so they start at 0 on every request. Page_Load restores idEmpresa
    ''' and idEstudio from the hidden labels before any click handler reads them.
    ''' </summary>
    Private idEmpresa, idEstudio, idAmenaza As Integer

    ''' <summary>
    ''' Only obtenerNombreEmpresaAndEstudio sets this, and only when the study is not finished. It
    ''' stays False on postbacks because each request gets a new page instance.
    ''' </summary>
    Private actualizarEstado As Boolean

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Se oculta el control de errores
        ucErroresLN.Visible = False

        If (Not IsPostBack) Then
            If Not IsNothing(Request("IdEstudio")) Then
                Me.idEstudio = CInt(Request("IdEstudio"))
                ' This must run before ManejarEstadosVerMatrizAmenazasEscenariosAreas because it
                ' sets actualizarEstado, which that method checks.
                obtenerNombreEmpresaAndEstudio(idEstudio)
                CrearMatriz(idEstudio)
                LlenarDatosAmenazas(idEstudio)

                ManejarEstadosVerMatrizAmenazasEscenariosAreas(idEstudio)
            End If

            If Not IsNothing(Request("IdEmpresa")) Then
                Me.idEmpresa = CInt(Request("IdEmpresa"))
            End If

            ' When a query value is absent its field stays 0, so the label holds "0" and later
            ' requests read 0 rather than an empty label.
            Me.lblIdEmpresa.Text = CStr(idEmpresa)
            Me.lblIdEstudio.Text = CStr(idEstudio)
        End If

        'si lo que se almaceno en el label lblIdEmpresa es diferente de vacio se asigna al idEmpresa
        If (Me.lblIdEmpresa.Text <> "") Then
            Me.idEmpresa = CInt(Me.lblIdEmpresa.Text)
        End If

        If (Me.lblIdEstudio.Text <> "") Then
            Me.idEstudio = CInt(Me.lblIdEstudio.Text)

            ' The grid is rebuilt on every request, postbacks included, because the text boxes and
            ' labels in its area cells are added in code and are not recreated automatically. On
            ' first load with an IdEstudio the grid is therefore built twice: once above and once
            ' here, after the label is filled.
            CrearMatriz(idEstudio)

        End If

        habilitarControles()
    End Sub

    ''' <summary>
    ''' For profile 6, adds the report list and the threat grid to ControlesExcluidosReadOnly, a
    ''' collection inherited from BasePage. It returns that collection, but Page_Load does not use
    ''' the return value.
    ''' </summary>
    Public Function habilitarControles() As Object

        Dim sesion As Sesion = CType(Session.Item(WebCambios.DATOS_SESION), Sesion)

        If sesion.IdPerfil = 6 Then

            ControlesExcluidosReadOnly.Add(Me.drpReportes)
            ControlesExcluidosReadOnly.Add(Me.gvListaAmenaza)
        End If
        Return ControlesExcluidosReadOnly
    End Function

    ''' <summary>
    ''' Column 0 holds idEstudioEscenario and is hidden. Columns 1 and 2 show the scenario id and
    ''' description. From column 3 on there is one column per area, named "idArea nombreArea". The
    ''' cell at index j maps back to area row j - 3; for example, with two areas, cell 4 uses
    ''' TblEstudioArea(1).
    ''' </summary>
    Private Sub CrearMatriz(ByVal idEstudio As Integer)
        Dim sGestionRiesgosEtapaDos As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim sGestionRiesgosEtapaTres As ISistemaGestionRiesgosEtapaTres = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)


        Dim dsDatosAreas As DsEstudioArea = sGestionRiesgosEtapaTres.ConsultarAreasPorIdEstudioQuePasanDeEtapaTresEnAdelante(idEstudio)
        Dim dsDatosEscenarios As DsEstudioEscenario = sGestionRiesgosEtapaTres.ConsultarEscenariosPorIdEstudioQuePasanDeEtapaTresEnAdelante(idEstudio)

        Dim dataTableModelo As New DataTable
        Dim columnaEntera As System.Type = System.Type.GetType("System.Int32")
        Dim columnaTexto As System.Type = System.Type.GetType("System.String")

        ' One space and two spaces keep the two headers blank on screen while staying distinct,
        ' since DataTable column names must be unique.
        Dim nombreColumnaIdEscenario As String = " "
        Dim nombreColumnaEscenario As String = "  "

        dataTableModelo.Columns.Add("idEstudioEscenario", columnaEntera)
        dataTableModelo.Columns.Add(nombreColumnaIdEscenario, columnaEntera)
        dataTableModelo.Columns.Add(nombreColumnaEscenario, columnaTexto)

        Dim j As Integer = 0

        For Each estudioArea As DsEstudioArea.TblEstudioAreaRow In dsDatosAreas.TblEstudioArea

            dataTableModelo.Columns.Add(estudioArea.idArea & " " & estudioArea.nombreArea, columnaTexto)
        Next
        For Each estudioEscenario As DsEstudioEscenario.TblEstudioEscenarioRow In dsDatosEscenarios.TblEstudioEscenario
            Dim dataRowModelo As DataRow = dataTableModelo.NewRow()
            dataRowModelo("idEstudioEscenario") = estudioEscenario.idEstudioEscenario
            dataRowModelo(nombreColumnaIdEscenario) = estudioEscenario.idEscenario
            dataRowModelo(nombreColumnaEscenario) = estudioEscenario.descripcionEscenario
            dataTableModelo.Rows.Add(dataRowModelo)
        Next

        Me.gvMatriz.DataSource = dataTableModelo
        gvMatriz.DataBind()


        ' HeaderRow can be Nothing when no rows were bound, for example when the study has no
        ' scenarios.
        If Me.gvMatriz.HeaderRow IsNot Nothing Then
            Me.gvMatriz.HeaderRow.Cells(0).Visible = False
            Me.gvMatriz.HeaderRow.Cells(1).Visible = True
            Me.gvMatriz.HeaderRow.Cells(2).Visible = True
        End If

        For Each fila As GridViewRow In gvMatriz.Rows

            If fila.RowType = DataControlRowType.DataRow Then

                ' A hidden cell still keeps its text, and the query below parses that text as the
                ' idEstudioEscenario.
                fila.Cells(0).Visible = False

                fila.Cells(1).Font.Bold = True
                fila.Cells(2).Font.Bold = True

                ' Only the area columns are visited, and each one costs a service query.
                For j = 3 To fila.Cells.Count - 1
                    Dim CeldaDato As TableCell = fila.Cells(j)

                    Dim textBox1 As New TextBox()
                    textBox1.Width = 100
                    textBox1.Height = 60
                    textBox1.TextMode = TextBoxMode.MultiLine
                    CeldaDato.Controls.Add(textBox1)

                    Dim labelIdArea As New Label()
                    ' The hidden label carries idEstudioArea, and its text is also the second
                    ' argument of the query below.
                    labelIdArea.Text = CStr(dsDatosAreas.TblEstudioArea(j - 3).idEstudioArea)
                    labelIdArea.Visible = False
                    CeldaDato.Controls.Add(labelIdArea)

                    ' There is one call per scenario-area pair on each request; for example, 5
                    ' scenarios by 4 areas makes 20 calls.
                    Dim dsDatosElementosSgr As DsEscenarioArea = sGestionRiesgosEtapaTres.ConsultarAmenazasEnEscenarioAndDependencia(CInt(fila.Cells(0).Text), CInt(labelIdArea.Text))
                    Dim TextoLabel As String = ""
                    For Each escenarioArea As DsEscenarioArea.TblEscenarioAreaRow In dsDatosElementosSgr.TblEscenarioArea
                        ' Every id is preceded by a line break, so the text begins with an empty
                        ' line. When no threats are found, the box is left empty.
                        TextoLabel += vbNewLine & escenarioArea.idAmenaza
                    Next
                    textBox1.Text = TextoLabel
                    textBox1.ReadOnly = True
                    textBox1.Font.Size = 12
                Next
                j = 3
            End If

        Next

    End Sub

    ''' <summary>
    ''' This runs only on first load, so the threat list is not rebound on postbacks.
    ''' </summary>
    Private Sub LlenarDatosAmenazas(ByVal idEstudio As Integer)

        Dim sGestionRiesgosEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)

        Dim datos As DsEstudioAmenaza = sGestionRiesgosEtapaCuatro.ConsultarAmenazasPorIdEstudioQuePasanACuatro(idEstudio)

        gvListaAmenaza.DataSource = datos
        gvListaAmenaza.DataBind()
        gvListaAmenaza.Visible = True
    End Sub

    ''' <summary>
    ''' Only checking a box has an effect; unchecking leaves the previous description in place. The
    ''' threat id is read from the lblIdAmenaza label in the same row.
    ''' </summary>
    Protected Sub chkSeleccionarAmenaza_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim checkBox As CheckBox = CType(sender, CheckBox)

        If checkBox.Checked Then

            Dim fila As GridViewRow = CType(checkBox.NamingContainer, GridViewRow)
            Dim lblIdAmenaza As Label = CType(fila.FindControl("lblIdAmenaza"), Label)

            Dim confAmenazas As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

            lblIdAmenaza.Visible = False
            ' The id is kept in a field but is lost at the end of the request.
            idAmenaza = CInt(lblIdAmenaza.Text)

            Dim dsAmenaza As DsAmenaza = confAmenazas.CargarAmenaza(idAmenaza)

            ' The text is the localized "lblAmenaza" resource, the id and a line break, followed
            ' by the detail from the first returned threat row.
            txtDescripcionAmenaza.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblAmenaza"))) + " " + lblIdAmenaza.Text + ":" + vbCrLf + dsAmenaza.TblAmenaza(0).detalleAmenaza
            txtDescripcionAmenaza.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Because actualizarEstado is only set during first load, the state can change only on first
    ''' load, for an unfinished study, and for any profile other than 6.
    ''' </summary>
    Private Sub ManejarEstadosVerMatrizAmenazasEscenariosAreas(ByVal idEstudio As Integer)
        Dim gestionRiesgos As ISistemaGestionRiesgosEtapaTres = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres)
        Dim sesion As Sesion = CType(Session.Item(WebCambios.DATOS_SESION), Sesion)

        'Para efectos de todo el proceso de negocio de la herramienta
        'El único perfil que no se le cambiará el estado a la tarea es el Consultor
        If sesion.IdPerfil <> 6 And actualizarEstado Then
            gestionRiesgos.ManejarEstadosVerMatrizAmenazasEscenariosAreas(idEstudio)
        End If
    End Sub

    Private Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim sGestionRiesgosEtapaUno As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsDatos As DsEstudio = sGestionRiesgosEtapaUno.CargarEstudio(idEstudio)

        ' Only the first study row is read, for the names and the finished flag.
        lblNombreEstudio.Text = dsDatos.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsDatos.TblEstudio(0).nombreEmpresa

        If Not dsDatos.TblEstudio(0).terminado Then
            actualizarEstado = True
        End If
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' The ids come from the hidden labels, because Page_Load restores them before click
        ' handlers run.
        Response.Redirect("LocalizarAmenazasEnMatrices.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        Dim rpt As String

        rpt = drpReportes.SelectedValue

        ' 1: Informe de Locacion de Matriz de Amenazas de Escenarios con areas en las E3. 2: Informe de Locacion de Matriz de Escenarios con dependencias en las E3
        If (rpt = "1") Then
            Response.Redirect("../Reportes/Etapa3/ReporteLocalizacionAmenazasEscenariosAreas.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
        ElseIf (rpt = "2") Then
            Response.Redirect("../Reportes/Etapa3/ReporteAmenazasEscenarioDependencia.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
        End If
    End Sub
End Class
