Imports Com.Alvozo.LogicaNegocio.ConsolidadoRiesgo
Imports Com.Alvozo.LogicaNegocio
Imports System.Drawing


Partial Public Class ReporteGraficaGralRRTotalAmenazasProcesoCategoria
    Inherits Telerik.Reporting.Report

    Private _idEmpresa As Integer
    Private _idEstudio As Integer

    Public Property IdEmpresa() As Integer
        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal value As Integer)
            Me._idEmpresa = value
        End Set
    End Property

    Public Property IdEstudio() As Integer
        Get
            Return Me._idEstudio
        End Get
        Set(ByVal value As Integer)
            Me._idEstudio = value
        End Set
    End Property

    ''' <summary>
    ''' This is Shared because the designer's "=TotalAmenazas()" expression calls it.
    ''' </summary>
    Public Shared Function TotalAmenazas() As String
        Return My.Resources.Idioma.NumeroAmenazas
    End Function

    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.Categorias
    End Function


    Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        'Modificar para que el texto de la leyenda se coloque a la derecha
        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, Telerik.Reporting.Charting.Styles.AlignedPositions)

        'Ocultar la leyenda
        Chart1.Legend.Visible = False

        ' The series and axis are cleared first so that rendering again does not add the previous
        ' items a second time.
        Dim serie As New Telerik.Reporting.Charting.ChartSeries
        'Crear una nueva serie
        Chart1.Series.Clear()

        'Limpiar los elementos del eje X antes de agregar nuevos elementos
        Chart1.PlotArea.XAxis.Clear()

        'Establecer el tipo de serie
        serie.Type = CType(1, Telerik.Reporting.Charting.ChartSeriesType)


        'Establecer el color de la serie que se rellenara
        serie.Appearance.FillStyle.MainColor = Color.LightBlue
        serie.Appearance.FillStyle.SecondColor = Color.Blue
        serie.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, Telerik.Reporting.Charting.Styles.AlignedPositions)
        serie.Appearance.TextAppearance.TextProperties.Color = Color.Black

        serie.Appearance.LabelAppearance.LabelLocation = CType(0, Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation)


        '*******************CONSULTA TOTAL RIESGO RESIDUAL PROCESO***************************
        Dim DescripcionCorta As String

        Dim CantidadAmenazas As IConsolidadoRiesgoResidual = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoResidual)
        ' IdEmpresa and IdEstudio must be set before rendering; otherwise both are zero.
        Dim dr As DsRiesgoAmenazaEstudio = CantidadAmenazas.ConsultarConsolidadoRiesgoResidualGeneralPorProcesoAndCategoria(IdEmpresa, IdEstudio)
        Dim Cadenacorta As String
        Dim Indice As Integer
        Dim Descripcion As String
        Dim DescripcionLarga() As String
        ' Each row adds one series value and one X-axis label in the same order, so they stay
        ' paired by position.
        For Each dc As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow In dr.TblRiesgoAmenazaEstudio
            serie.AddItem(dc.TotalAmenazas)
            DescripcionCorta = ""

            '********************-----Recortar Descripcion  de la categoria en 4 caracterres----*******
            Descripcion = dc.descripcionCategoria
            ' For example, "Seguridad de la Informacion" gives " Segu Info", with a leading space.
            ' A name made only of short words gives an empty label.
            DescripcionLarga = Split(Descripcion, " ")
            For Indice = 0 To DescripcionLarga.Length - 1
                If DescripcionLarga(Indice) <> "" Then
                    ' The limit counts split positions, not kept words, so empty pieces from
                    ' repeated spaces and dropped short words still use up the four slots.
                    If Indice < 4 Then
                        ' Only words longer than four characters are kept, cut to their first
                        ' four. Shorter words are dropped entirely, not kept whole.
                        If DescripcionLarga(Indice).Count > 4 Then
                            Cadenacorta = DescripcionLarga(Indice).Remove(4)
                            DescripcionCorta = DescripcionCorta & " " & Cadenacorta
                        End If

                    End If

                End If
            Next

            Chart1.PlotArea.XAxis.AddItem(DescripcionCorta)     ' Nombre de la categoria
        Next

        'Establece a los valores X que son cadenas de texto
        Chart1.PlotArea.XAxis.AutoScale = False

        'Establece la posicion del nombre del eje X para que se distribuya de forma apropiada
        'de otra manera es necesario especificar la coordenada X y Y manualmente
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = CType(0, Telerik.Reporting.Charting.Styles.AlignedPositions)
        ' Auto must be off for the fixed Y below to apply.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290

        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True

        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        Chart1.Series.Add(serie)


    End Sub
End Class
