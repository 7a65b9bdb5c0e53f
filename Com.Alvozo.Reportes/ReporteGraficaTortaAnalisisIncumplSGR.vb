' Builds a pie chart of how often each non-compliance reason occurs in one office of an audit
' plan. Callers set IdPlanAuditoria, Fila and Opcion, which the chart's NeedDataSource handler
' reads when it binds. Opcion 1 takes offices and counts from the control-compliance queries, and
' any other value takes them from the norms queries. Each reason becomes one slice labelled with
' its id, and slice colours cycle through nine paired shades.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Styles
Imports System.Drawing
Imports Telerik.Reporting.Processing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR

Partial Public Class ReporteGraficaTortaAnalisisIncumplSGR
    Inherits Telerik.Reporting.Report

    Public Sub New()
        MyBase.New()

        'This call is required by the telerik Report Designer.
        Me.InitializeComponent()

        'DataSource parameter is assigned at run-time.
        Me.DataSource = Nothing

    End Sub

    Private _idEmpresa As Integer

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' Besides storing the value, the setter copies it into the report parameter of the
            ' same name, so code and report see the same company.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Private _idPlanAuditoria As Integer

    Public Property IdPlanAuditoria() As Integer
        Get
            Return _idPlanAuditoria
        End Get
        Set(ByVal value As Integer)
            ' Keeps the "IdPlanAuditoria" report parameter in step with the field that the chart
            ' handler uses for its queries.
            InicializarPlanAuditoria(value)
            _idPlanAuditoria = value
        End Set
    End Property

    Protected Sub InicializarPlanAuditoria(ByVal IdPlanAuditoria As Integer)
        Me.ReportParameters("IdPlanAuditoria").Value = IdPlanAuditoria
    End Sub

    ''' <summary>
    ''' Zero-based row index into whichever office table Opcion selects; that row must exist when
    ''' the chart binds.
    ''' </summary>
    Private _fila As Integer
    Public Property Fila() As Integer
        Get
            Return _fila
        End Get
        Set(ByVal value As Integer)
            _fila = value
        End Set
    End Property


    ''' <summary>
    ''' Passed to the reason query and also picks the branch: 1 for compliance controls, any other
    ''' value for norms.
    ''' </summary>
    Private _opcion As Integer
    Public Property Opcion() As Integer
        Get
            Return _opcion
        End Get
        Set(ByVal value As Integer)
            _opcion = value
        End Set
    End Property

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource


        Me.Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomLeft
        Me.Chart1.Legend.Visible = False

        Dim serie As New ChartSeries
        ' Clearing first means a repeated bind starts from an empty chart instead of stacking a
        ' second series.
        Me.Chart1.Series.Clear()
        Me.Chart1.PlotArea.XAxis.Clear()

        serie.Name = "Riesgos"
        serie.Type = ChartSeriesType.Pie
        Dim auditoriaNegocios As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        ' These reason rows set the number and order of slices; both branches walk the same rows.
        Dim motivoIncumpl As DsMotivoIncumplimientoSgr = auditoriaNegocios.ConsultarMotivosParaAuditoria(Me._idPlanAuditoria, Me._opcion)


        If Opcion = 1 Then '1. Riesgos de cumplimiento, 2. Normas de riesgos.

            Dim dsEstudioOf As DsEstudioOficina = auditoriaNegocios.ConsultarAreasOficinasParaAuditoriaCumplControl(Me._idPlanAuditoria)
            ' For example, Fila = 2 selects the third office row returned for the plan.
            Dim rowOficina As DsEstudioOficina.TblEstudioOficinaRow = dsEstudioOf.TblEstudioOficina(Me._fila)
            Dim cont As Integer

            For Each rowMotivos As DsMotivoIncumplimientoSgr.TblMotivoIncumplimientoSgrRow In motivoIncumpl.TblMotivoIncumplimientoSgr

                ' One count per reason for this office; a reason with zero occurrences is still
                ' added as an item.
                cont = auditoriaNegocios.ConsultarNumeroVecesDeMotivoIncControlEnOficina(rowOficina.idEstudioOficinaAuditoria, rowMotivos.idMotivoIncumplimientoSgr)
                serie.AddItem(cont, CStr(rowMotivos.idMotivoIncumplimientoSgr))


            Next
        Else
            ' The second argument is the fixed value 1 for this query.
            Dim dsOficinas As DsOficinaAuditoria = auditoriaNegocios.ConsultarAreasOficinasParaAuditoriaCumplNormas(Me._idPlanAuditoria, 1)
            Dim rowOficina As DsOficinaAuditoria.TblOficinaAuditoriaRow = dsOficinas.TblOficinaAuditoria(Me._fila)
            Dim cont As Integer

            For Each rowMotivos As DsMotivoIncumplimientoSgr.TblMotivoIncumplimientoSgrRow In motivoIncumpl.TblMotivoIncumplimientoSgr

                cont = auditoriaNegocios.ConsultarNumeroVecesDeMotivoIncNormaEnOficina(rowOficina.idOficinaAuditoria, rowMotivos.idMotivoIncumplimientoSgr)
                serie.AddItem(cont, CStr(rowMotivos.idMotivoIncumplimientoSgr))

            Next

        End If


            serie.Appearance.TextAppearance.TextProperties.Color = Color.Black

            Dim index As Int32 = 0
            Dim array As Color() = {Color.DarkCyan, _
                                    Color.Maroon, _
                                    Color.Purple, _
                                    Color.DodgerBlue, _
                                    Color.Bisque, _
                                    Color.DarkSlateBlue, _
                                    Color.DarkMagenta, _
                                    Color.MediumVioletRed, _
                                    Color.SeaGreen}

            Dim array2 As Color() = {Color.MediumAquamarine, _
                                    Color.Chocolate, _
                                    Color.MediumPurple, _
                                    Color.DeepSkyBlue, _
                                    Color.Beige, _
                                    Color.Lavender, _
                                    Color.Orchid, _
                                    Color.MediumOrchid, _
                                    Color.LightSeaGreen}

            ' Slices 0 to 8 take colours 0 to 8, and the tenth slice wraps back to index 0.
            ' MainColor and SecondColor come from the same position, so each slice pairs a shade
            ' from each array.
            For Each i As ChartSeriesItem In serie.Items
                If (index > 8) Then
                    index = 0
                End If

                i.Appearance.FillStyle.MainColor = array(index)
                i.Appearance.FillStyle.SecondColor = array2(index)

                index = index + 1
            Next

        ' The series is added only after every item is coloured, as the chart's single series.
        Me.Chart1.Series.Add(serie)

    End Sub

End Class
