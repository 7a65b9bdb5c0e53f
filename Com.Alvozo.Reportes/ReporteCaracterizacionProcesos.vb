Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Processing

Imports Com.Alvozo.AccesoDatos

Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

''' <summary>
''' Reporte de caracterización de los procesos de un estudio.
''' </summary>
Public Class ReporteCaracterizacionProcesos
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Kept at 0.2 cm and hidden, so each page begins with almost no header space; the company,
    ''' study, date and title sit in ReportHeaderSection1 instead.
    ''' </summary>
    Friend WithEvents PageHeaderSection1 As Telerik.Reporting.PageHeaderSection
    ''' <summary>
    ''' Holds only the id and descripcion text boxes, giving one 0.6 cm line per data row under the
    ''' header of its tipo group.
    ''' </summary>
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    ''' <summary>
    ''' The license text takes the left 15.1 cm and the page counter the right 3.49 cm, so together
    ''' they span the 18.587 cm report width.
    ''' </summary>
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
    ''' <summary>
    ''' At 13.9 cm tall, this section holds the logo, company and study lines, the title and the
    ''' label/value pairs; its items bind Fields.* columns, while the detail section shows only id
    ''' and descripcion.
    ''' </summary>
    Friend WithEvents ReportHeaderSection1 As Telerik.Reporting.ReportHeaderSection
    ''' <summary>
    ''' Formats the rendering time itself as day/month/year, so the date reflects when the report
    ''' runs, not any value from the data.
    ''' </summary>
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox2 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox3 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Spans the full width at y 1.9 cm, directly under the 1.9 cm tall logo, and takes its text
    ''' from the shared ReporteCaracterizacionProcesos function.
    ''' </summary>
    Friend WithEvents txtTitulo As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Builds its text from Pagina(), PageNumber, de() and PageCount; the spaces around the numbers
    ''' come only from de() and the Pagina resource.
    ''' </summary>
    Friend WithEvents pageInfoTextBox As Telerik.Reporting.TextBox
    Friend WithEvents TextBox4 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox5 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' The detail rows are grouped by the tipo field, and the group header shows that value.
    ''' </summary>
    Friend WithEvents Group1 As Telerik.Reporting.Group
    Friend WithEvents GroupFooterSection1 As Telerik.Reporting.GroupFooterSection
    Friend WithEvents GroupHeaderSection1 As Telerik.Reporting.GroupHeaderSection
    ''' <summary>
    ''' Label/value pairs use a 5.7 cm bold label column at x 0 and a 12.887 cm value column
    ''' starting near x 5.7 cm, stepping about 0.6 cm per row: 2.78, 3.38, 3.98, 4.60 cm and on
    ''' down.
    ''' </summary>
    Friend WithEvents TextBox6 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox7 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox8 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox9 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox10 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox11 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox12 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox13 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox14 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox15 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox16 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox17 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox18 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox19 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox20 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox21 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox22 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox23 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' The numbering does not follow the pairs: TextBox29 (requerimientoEmpresa) sits beside
    ''' TextBox27 at y 10.3 cm, and TextBox30 (indicador) sits beside TextBox28 at y 10.9 cm.
    ''' </summary>
    Friend WithEvents TextBox24 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox25 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox26 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox27 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox28 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox29 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox30 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox31 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox32 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox33 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' TextBox37 binds id in a 3 cm column at x 0; TextBox36 binds descripcion from x 3.0 cm to the
    ''' right edge.
    ''' </summary>
    Friend WithEvents TextBox34 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox37 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Sits at y 13.3 cm, below the support-process pair (TextBox40/41 at 12.7 cm), so the order on
    ''' the page differs from the order of the declarations.
    ''' </summary>
    Friend WithEvents TextBox38 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Spans the full width in the group header and prints the tipo value once for each group.
    ''' </summary>
    Friend WithEvents TextBox35 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox36 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox39 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox40 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox41 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Fills the footer's left 15.1 cm with the Licencia text, evaluated from the IdEmpresa report
    ''' parameter.
    ''' </summary>
    Friend WithEvents TextBox42 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' A 3 x 1.9 cm box at the top-left, stretched to fit; the company and study labels start at x
    ''' 3.0 cm right beside it, and the image is assigned only in NeedDataSource.
    ''' </summary>
    Friend WithEvents picLogo As Telerik.Reporting.PictureBox

    Private Sub InitializeComponent()
       Dim credentialsReportParameter2 As New Telerik.Reporting.ReportParameter
       Dim credentialsReportParameter1 As New Telerik.Reporting.ReportParameter
       Me.PageHeaderSection1 = New Telerik.Reporting.PageHeaderSection
       Me.DetailSection1 = New Telerik.Reporting.DetailSection
       Me.TextBox37 = New Telerik.Reporting.TextBox
       Me.TextBox36 = New Telerik.Reporting.TextBox
       Me.PageFooterSection1 = New Telerik.Reporting.PageFooterSection
       Me.pageInfoTextBox = New Telerik.Reporting.TextBox
       Me.TextBox42 = New Telerik.Reporting.TextBox
       Me.ReportHeaderSection1 = New Telerik.Reporting.ReportHeaderSection
       Me.TextBox1 = New Telerik.Reporting.TextBox
       Me.TextBox2 = New Telerik.Reporting.TextBox
       Me.TextBox3 = New Telerik.Reporting.TextBox
       Me.txtTitulo = New Telerik.Reporting.TextBox
       Me.TextBox4 = New Telerik.Reporting.TextBox
       Me.TextBox5 = New Telerik.Reporting.TextBox
       Me.TextBox10 = New Telerik.Reporting.TextBox
       Me.TextBox7 = New Telerik.Reporting.TextBox
       Me.TextBox8 = New Telerik.Reporting.TextBox
       Me.TextBox9 = New Telerik.Reporting.TextBox
       Me.TextBox6 = New Telerik.Reporting.TextBox
       Me.TextBox11 = New Telerik.Reporting.TextBox
       Me.TextBox12 = New Telerik.Reporting.TextBox
       Me.TextBox13 = New Telerik.Reporting.TextBox
       Me.TextBox14 = New Telerik.Reporting.TextBox
       Me.TextBox15 = New Telerik.Reporting.TextBox
       Me.TextBox16 = New Telerik.Reporting.TextBox
       Me.TextBox17 = New Telerik.Reporting.TextBox
       Me.TextBox18 = New Telerik.Reporting.TextBox
       Me.TextBox19 = New Telerik.Reporting.TextBox
       Me.TextBox20 = New Telerik.Reporting.TextBox
       Me.TextBox21 = New Telerik.Reporting.TextBox
       Me.TextBox22 = New Telerik.Reporting.TextBox
       Me.TextBox23 = New Telerik.Reporting.TextBox
       Me.TextBox24 = New Telerik.Reporting.TextBox
       Me.TextBox25 = New Telerik.Reporting.TextBox
       Me.TextBox26 = New Telerik.Reporting.TextBox
       Me.TextBox27 = New Telerik.Reporting.TextBox
       Me.TextBox28 = New Telerik.Reporting.TextBox
       Me.TextBox29 = New Telerik.Reporting.TextBox
       Me.TextBox30 = New Telerik.Reporting.TextBox
       Me.TextBox31 = New Telerik.Reporting.TextBox
       Me.TextBox32 = New Telerik.Reporting.TextBox
       Me.TextBox33 = New Telerik.Reporting.TextBox
       Me.TextBox34 = New Telerik.Reporting.TextBox
       Me.TextBox38 = New Telerik.Reporting.TextBox
       Me.TextBox39 = New Telerik.Reporting.TextBox
       Me.TextBox40 = New Telerik.Reporting.TextBox
       Me.TextBox41 = New Telerik.Reporting.TextBox
       Me.Group1 = New Telerik.Reporting.Group
       Me.GroupFooterSection1 = New Telerik.Reporting.GroupFooterSection
       Me.GroupHeaderSection1 = New Telerik.Reporting.GroupHeaderSection
       Me.TextBox35 = New Telerik.Reporting.TextBox
       Me.picLogo = New Telerik.Reporting.PictureBox
       CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
       '
       'PageHeaderSection1
       '
       Me.PageHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(0.20000013709068298, Telerik.Reporting.Drawing.UnitType.Cm)
       Me.PageHeaderSection1.Name = "PageHeaderSection1"
       Me.PageHeaderSection1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
       Me.PageHeaderSection1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
       Me.PageHeaderSection1.Style.Visible = False
       '
       'DetailSection1
       '
       Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(0.6001007556915283, Telerik.Reporting.Drawing.UnitType.Cm)
       Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox37, Me.TextBox36})
       Me.DetailSection1.Name = "DetailSection1"
       '
       'TextBox37
       '
       Me.TextBox37.Name = "TextBox37"
       Me.TextBox37.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox37.Value = "=Fields.id"
       '
       'TextBox36
       '
       Me.TextBox36.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.000200033187866, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00010011057747760788, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox36.Name = "TextBox36"
       Me.TextBox36.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(15.586799621582031, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox36.Value = "=Fields.descripcion"
       '
       'PageFooterSection1
       '
       Me.PageFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.8131134510040283, Telerik.Reporting.Drawing.UnitType.Cm)
       Me.PageFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.pageInfoTextBox, Me.TextBox42})
       Me.PageFooterSection1.Name = "PageFooterSection1"
       Me.PageFooterSection1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
       '
       'pageInfoTextBox
       '
       Me.pageInfoTextBox.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(15.09999942779541, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.pageInfoTextBox.Name = "pageInfoTextBox"
       Me.pageInfoTextBox.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.4862990379333496, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8130143284797668, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.pageInfoTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
       Me.pageInfoTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
       Me.pageInfoTextBox.StyleName = "PageInfo"
       Me.pageInfoTextBox.Value = "=Pagina() + PageNumber + de() + PageCount"
       '
       'TextBox42
       '
       Me.TextBox42.Name = "TextBox42"
       Me.TextBox42.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(15.099799156188965, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8130139708518982, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox42.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
       Me.TextBox42.Value = "=Licencia(Parameters.IdEmpresa)"
       '
       'ReportHeaderSection1
       '
       Me.ReportHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(13.9010009765625, Telerik.Reporting.Drawing.UnitType.Cm)
       Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.txtTitulo, Me.TextBox10, Me.TextBox7, Me.TextBox8, Me.TextBox9, Me.TextBox6, Me.TextBox11, Me.TextBox12, Me.TextBox13, Me.TextBox14, Me.TextBox15, Me.TextBox16, Me.TextBox17, Me.TextBox18, Me.TextBox19, Me.TextBox20, Me.TextBox21, Me.TextBox22, Me.TextBox23, Me.TextBox24, Me.TextBox25, Me.TextBox26, Me.TextBox27, Me.TextBox28, Me.TextBox29, Me.TextBox30, Me.TextBox31, Me.TextBox32, Me.TextBox33, Me.TextBox34, Me.TextBox38, Me.TextBox39, Me.TextBox40, Me.TextBox41, Me.TextBox2, Me.TextBox1, Me.TextBox3, Me.TextBox4, Me.TextBox5, Me.picLogo})
       Me.ReportHeaderSection1.Name = "ReportHeaderSection1"
       Me.ReportHeaderSection1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
       Me.ReportHeaderSection1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
       '
       'TextBox1
       '
       Me.TextBox1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.0004003047943115, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.339518427848816, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox1.Name = "TextBox1"
       Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.6997997760772705, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388887524604797, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox1.Style.Font.Bold = False
       Me.TextBox1.StyleName = "PageInfo"
       Me.TextBox1.Value = "=NOW().toString(""dd/MM/yyyy"")"
       '
       'TextBox2
       '
       Me.TextBox2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.0004003047943115, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00010031241254182532, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox2.Name = "TextBox2"
       Me.TextBox2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.699599266052246, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.7996999025344849, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox2.Style.Font.Bold = True
       Me.TextBox2.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
       Me.TextBox2.Value = "=NombreEmpresa() + "":"""
       '
       'TextBox3
       '
       Me.TextBox3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.70050048828125, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00010031241254182532, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox3.Name = "TextBox3"
       Me.TextBox3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.886500358581543, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.7996999025344849, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox3.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
       Me.TextBox3.Value = "=NombreEmpresaActual(Parameters.IdEmpresa)"
       '
       'txtTitulo
       '
       Me.txtTitulo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.9002002477645874, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.txtTitulo.Name = "txtTitulo"
       Me.txtTitulo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(18.5862979888916, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8784071207046509, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.txtTitulo.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
       Me.txtTitulo.Style.Color = System.Drawing.Color.DarkCyan
       Me.txtTitulo.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0, Telerik.Reporting.Drawing.UnitType.Point)
       Me.txtTitulo.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
       Me.txtTitulo.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
       Me.txtTitulo.Value = "=ReporteCaracterizacionProcesos()"
       '
       'TextBox4
       '
       Me.TextBox4.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.69999885559082, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8004300594329834, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox4.Name = "TextBox4"
       Me.TextBox4.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.886299133300781, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox4.Value = "=NombreEstudioActual(Parameters.IdEstudio)"
       '
       'TextBox5
       '
       Me.TextBox5.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.000200033187866, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8004300594329834, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox5.Name = "TextBox5"
       Me.TextBox5.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.699599266052246, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox5.Style.Font.Bold = True
       Me.TextBox5.Value = "=NombreEstudioCompleto() + "":"""
       '
       'TextBox10
       '
       Me.TextBox10.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.979207992553711, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox10.Name = "TextBox10"
       Me.TextBox10.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(5.699999809265137, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox10.Style.Font.Bold = True
       Me.TextBox10.Value = "=ProcesoInicia() + "":"""
       '
       'TextBox7
       '
       Me.TextBox7.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.70050048828125, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.7788078784942627, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox7.Name = "TextBox7"
       Me.TextBox7.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.885998725891113, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox7.Value = "=Fields.nombreProceso"
       '
       'TextBox8
       '
       Me.TextBox8.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.3790078163146973, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox8.Name = "TextBox8"
       Me.TextBox8.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(5.699999809265137, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox8.Style.Font.Bold = True
       Me.TextBox8.Value = "=ObjetivosProceso() + "":"""
       '
       'TextBox9
       '
       Me.TextBox9.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.700200080871582, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.3790078163146973, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox9.Name = "TextBox9"
       Me.TextBox9.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.887001991271973, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox9.Value = "=Fields.objetivoEstudio"
       '
       'TextBox6
       '
       Me.TextBox6.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.7788078784942627, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox6.Name = "TextBox6"
       Me.TextBox6.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(5.699999809265137, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox6.Style.Font.Bold = True
       Me.TextBox6.Value = "=NombreProceso() + "":"""
       '
       'TextBox11
       '
       Me.TextBox11.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.70050048828125, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.979207992553711, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox11.Name = "TextBox11"
       Me.TextBox11.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.885798454284668, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6207913756370544, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox11.Value = "=Fields.inicioEstudio"
       '
       'TextBox12
       '
       Me.TextBox12.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(4.6001996994018555, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox12.Name = "TextBox12"
       Me.TextBox12.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(5.699999809265137, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox12.Style.Font.Bold = True
       Me.TextBox12.Value = "=ProcesoTermina() + "":"""
       '
       'TextBox13
       '
       Me.TextBox13.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.69999885559082, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(4.6001996994018555, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox13.Name = "TextBox13"
       Me.TextBox13.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.887001991271973, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox13.Value = "=Fields.finEstudio"
       '
       'TextBox14
       '
       Me.TextBox14.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(5.200399875640869, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox14.Name = "TextBox14"
       Me.TextBox14.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(5.699999809265137, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox14.Style.Font.Bold = True
       Me.TextBox14.Value = "=EntradasProceso() + "":"""
       '
       'TextBox15
       '
       Me.TextBox15.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.700200080871582, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(5.200399875640869, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox15.Name = "TextBox15"
       Me.TextBox15.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.887001991271973, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox15.Value = "=Fields.entradaEstudio"
       '
       'TextBox16
       '
       Me.TextBox16.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(5.800599575042725, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox16.Name = "TextBox16"
       Me.TextBox16.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(5.699999809265137, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox16.Style.Font.Bold = True
       Me.TextBox16.Value = "=SalidasProceso() + "":"""
       '
       'TextBox17
       '
       Me.TextBox17.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.69999885559082, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(5.800599575042725, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox17.Name = "TextBox17"
       Me.TextBox17.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.887001991271973, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox17.Value = "=Fields.salidaEstudio"
       '
       'TextBox18
       '
       Me.TextBox18.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(6.4008002281188965, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox18.Name = "TextBox18"
       Me.TextBox18.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(5.699999809265137, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox18.Style.Font.Bold = True
       Me.TextBox18.Value = "=ProveedoresProceso() + "":"""
       '
       'TextBox19
       '
       Me.TextBox19.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.700200080871582, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(6.4008002281188965, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox19.Name = "TextBox19"
       Me.TextBox19.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.887001991271973, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox19.Value = "=Fields.proveedorEstudio"
       '
       'TextBox20
       '
       Me.TextBox20.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(7.00100040435791, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox20.Name = "TextBox20"
       Me.TextBox20.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(5.699999809265137, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.0983995199203491, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox20.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
       Me.TextBox20.Style.Font.Bold = True
       Me.TextBox20.Value = "=ClientesProceso() + "":"""
       '
       'TextBox21
       '
       Me.TextBox21.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.700200080871582, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(7.00100040435791, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox21.Name = "TextBox21"
       Me.TextBox21.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.887001991271973, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.0983995199203491, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox21.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
       Me.TextBox21.Value = "=Fields.clienteEstudio"
       '
       'TextBox22
       '
       Me.TextBox22.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0001002114950097166, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(8.099599838256836, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox22.Name = "TextBox22"
       Me.TextBox22.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(18.58690071105957, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.9998002648353577, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox22.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
       Me.TextBox22.Style.Font.Bold = True
       Me.TextBox22.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0, Telerik.Reporting.Drawing.UnitType.Point)
       Me.TextBox22.Value = "=RequisitosPorCumplir() + "":"""
       '
       'TextBox23
       '
       Me.TextBox23.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.09959888458252, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox23.Name = "TextBox23"
       Me.TextBox23.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(5.699799537658691, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox23.Style.Font.Bold = True
       Me.TextBox23.Value = "=RequisitosParaClientes() + "":"""
       '
       'TextBox24
       '
       Me.TextBox24.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.700200080871582, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.09959888458252, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox24.Name = "TextBox24"
       Me.TextBox24.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.886801719665527, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox24.Value = "=Fields.requerimientoCliente"
       '
       'TextBox25
       '
       Me.TextBox25.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.699799537658691, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox25.Name = "TextBox25"
       Me.TextBox25.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(5.699799537658691, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox25.Style.Font.Bold = True
       Me.TextBox25.Value = "=RequisitosLegales() + "":"""
       '
       'TextBox26
       '
       Me.TextBox26.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.700200080871582, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.699799537658691, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox26.Name = "TextBox26"
       Me.TextBox26.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.886801719665527, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox26.Value = "=Fields.requerimientoLegal"
       '
       'TextBox27
       '
       Me.TextBox27.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(10.299999237060547, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox27.Name = "TextBox27"
       Me.TextBox27.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(5.699799537658691, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox27.Style.Font.Bold = True
       Me.TextBox27.Value = "=RequisitosParaEmpresa() + "":"""
       '
       'TextBox28
       '
       Me.TextBox28.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(10.900201797485352, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox28.Name = "TextBox28"
       Me.TextBox28.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(5.699999809265137, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox28.Style.Font.Bold = True
       Me.TextBox28.Value = "=IndicadoresProceso() + "":"""
       '
       'TextBox29
       '
       Me.TextBox29.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.700200080871582, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(10.299999237060547, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox29.Name = "TextBox29"
       Me.TextBox29.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.886801719665527, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox29.Value = "=Fields.requerimientoEmpresa"
       '
       'TextBox30
       '
       Me.TextBox30.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.700200080871582, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(10.900201797485352, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox30.Name = "TextBox30"
       Me.TextBox30.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.886801719665527, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox30.Value = "=Fields.indicador"
       '
       'TextBox31
       '
       Me.TextBox31.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(11.500399589538574, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox31.Name = "TextBox31"
       Me.TextBox31.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(5.699999809265137, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox31.Style.Font.Bold = True
       Me.TextBox31.Value = "=RecursosProceso() + "":"""
       '
       'TextBox32
       '
       Me.TextBox32.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.70050048828125, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(11.50040054321289, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox32.Name = "TextBox32"
       Me.TextBox32.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.886801719665527, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox32.Value = "=Fields.recurso"
       '
       'TextBox33
       '
       Me.TextBox33.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(12.100601196289062, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox33.Name = "TextBox33"
       Me.TextBox33.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(5.699999809265137, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox33.Style.Font.Bold = True
       Me.TextBox33.Value = "=MetodoSeguimiento() + "":"""
       '
       'TextBox34
       '
       Me.TextBox34.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.70050048828125, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(12.100601196289062, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox34.Name = "TextBox34"
       Me.TextBox34.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.886801719665527, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox34.Value = "=Fields.metodoSeguimiento"
       '
       'TextBox38
       '
       Me.TextBox38.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(13.30100154876709, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox38.Name = "TextBox38"
       Me.TextBox38.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(5.699999809265137, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox38.Style.Font.Bold = True
       Me.TextBox38.Value = "=DocumentacionAplicable() + "":"""
       '
       'TextBox39
       '
       Me.TextBox39.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.70050048828125, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(13.30100154876709, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox39.Name = "TextBox39"
       Me.TextBox39.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.885798454284668, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox39.Value = "=Fields.documentacionEstudio"
       '
       'TextBox40
       '
       Me.TextBox40.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(12.700801849365234, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox40.Name = "TextBox40"
       Me.TextBox40.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(5.69999885559082, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox40.Style.Font.Bold = True
       Me.TextBox40.Value = "=procesoApoyo() + "":"""
       '
       'TextBox41
       '
       Me.TextBox41.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.70050048828125, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(12.700801849365234, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox41.Name = "TextBox41"
       Me.TextBox41.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.886801719665527, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox41.Value = "=Fields.ProcesoApoyo"
       '
       'Group1
       '
       Me.Group1.GroupFooter = Me.GroupFooterSection1
       Me.Group1.GroupHeader = Me.GroupHeaderSection1
       Me.Group1.Grouping.AddRange(New Telerik.Reporting.Data.Grouping() {New Telerik.Reporting.Data.Grouping("=Fields.tipo")})
       '
       'GroupFooterSection1
       '
       Me.GroupFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.13227513432502747, Telerik.Reporting.Drawing.UnitType.Cm)
       Me.GroupFooterSection1.Name = "GroupFooterSection1"
       '
       'GroupHeaderSection1
       '
       Me.GroupHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(0.8529098033905029, Telerik.Reporting.Drawing.UnitType.Cm)
       Me.GroupHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox35})
       Me.GroupHeaderSection1.Name = "GroupHeaderSection1"
       '
       'TextBox35
       '
       Me.TextBox35.Name = "TextBox35"
       Me.TextBox35.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(18.58700180053711, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.852809727191925, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.TextBox35.Style.Font.Bold = True
       Me.TextBox35.Value = "=Fields.Tipo"
       '
       'picLogo
       '
       Me.picLogo.Name = "picLogo"
       Me.picLogo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.899999976158142, Telerik.Reporting.Drawing.UnitType.Cm))
       Me.picLogo.Sizing = Telerik.Reporting.Drawing.ImageSizeMode.Stretch
       '
       'ReporteCaracterizacionProcesos
       '
       Me.Groups.AddRange(New Telerik.Reporting.Group() {Me.Group1})
       Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.GroupHeaderSection1, Me.GroupFooterSection1, Me.PageHeaderSection1, Me.DetailSection1, Me.PageFooterSection1, Me.ReportHeaderSection1})
       Me.PageSettings.Landscape = False
       Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(2.0, Telerik.Reporting.Drawing.UnitType.Cm)
       Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(1.5, Telerik.Reporting.Drawing.UnitType.Cm)
       Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(1.5, Telerik.Reporting.Drawing.UnitType.Cm)
       Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(2.0, Telerik.Reporting.Drawing.UnitType.Cm)
       Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Letter
       credentialsReportParameter2.Name = "IdEmpresa"
       credentialsReportParameter2.Type = Telerik.Reporting.ReportParameterType.[Integer]
       credentialsReportParameter1.Name = "IdEstudio"
       credentialsReportParameter1.Type = Telerik.Reporting.ReportParameterType.[Integer]
       Me.ReportParameters.Add(credentialsReportParameter2)
       Me.ReportParameters.Add(credentialsReportParameter1)
       Me.Style.BackgroundColor = System.Drawing.Color.White
       Me.Width = New Telerik.Reporting.Drawing.Unit(18.58730125427246, Telerik.Reporting.Drawing.UnitType.Cm)
       CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' IdEmpresa and IdEstudio are not set here, so both stay 0 until the caller assigns them
    ''' through their properties.
    ''' </summary>
    Sub New()
        InitializeComponent()

        ' With no data source, the report raises NeedDataSource on each rendering, and the handler
        ' below loads the rows.
        Me.DataSource = Nothing
    End Sub

#Region "Parámetros de la empresa"

    ''' <summary>
    ''' Backing value for IdEmpresa, read by NeedDataSource for the logo lookup; it defaults to 0
    ''' until the property is set.
    ''' </summary>
    Private _idEmpresa As Integer
    ''' <summary>
    ''' Identificador de la empresa a reportar.
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)

            ' The report parameter is set first because expressions such as
            ' Licencia(Parameters.IdEmpresa) read the parameter. NeedDataSource reads the property
            ' instead, so callers must set this property rather than the parameter alone, or the
            ' logo lookup uses 0.
            InicializarEmpresa(value)

            ' Stored only after the parameter is written, so if the "IdEmpresa" lookup throws, the
            ' field keeps its previous value.
            _idEmpresa = value
        End Set
    End Property

#End Region

#Region "Inicialización"

    ''' <summary>
    ''' Asigna a todos los parámetros correspondientes sus valores iniciales.
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' The name must match the parameter declared in InitializeComponent, or the lookup fails
        ' at run time.
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub


#End Region

#Region "Definición de procedimientos computados"

    ''' <summary>
    ''' Recupera el nombre de la empresa que interviene
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        ' The service is resolved on every call because text box expressions call this shared
        ' function once per evaluation.
        Dim servicioConfiguracion As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        ' Loads the company by id on each evaluation of TextBox3's expression; nothing is cached
        ' between calls.
        Dim datosEmpresa As DsEmpresa = servicioConfiguracion.CargarEmpresa(IdEmpresa)
        ' Only the first row is used, and an id with no matching company throws instead of
        ' returning an empty name.
        Return datosEmpresa.tblEmpresa(0).nombreEmpresa

    End Function
    ''' <summary>
    ''' Obtiene la traducción de la cadena "Página"
    ''' </summary>
    Public Shared Function Pagina() As String
        ' The page text box joins this with PageNumber, de() and PageCount, so any spacing after
        ' this text must come from the resource itself.
        Return My.Resources.Idioma.Pagina
    End Function
    ''' <summary>
    ''' Obtiene el nombre del sistema
    ''' </summary>
    Public Shared Function NombreEmpresa() As String
        ' Returns a fixed resource string, not the company loaded by id; TextBox2 adds a colon and
        ' uses it as the label beside TextBox3.
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
    ''' <summary>
    ''' Obtiene la traducción de "Nombre del Estudio"
    ''' </summary>
    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function

#End Region

#Region "Parámetros del reporte"

    ''' <summary>
    ''' Backing value for IdEstudio; the NeedDataSource query reads this field through the property,
    ''' not the report parameter.
    ''' </summary>
    Private _idEstudio As Integer
    ''' <summary>
    ''' Identificador del Estudio a reportar.
    ''' </summary>
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)

            ' As with IdEmpresa, the parameter feeds NombreEstudioActual(Parameters.IdEstudio),
            ' while the query in NeedDataSource reads the property. Both must be set through here
            ' to stay in step.
            InicializarEstudio(value)

            _idEstudio = value
        End Set
    End Property

#End Region

#Region "Inicialización"

    ''' <summary>
    ''' Asigna a todos los parámetros correspondientes sus valores iniciales.
    ''' </summary>
    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        ' The name must match the "IdEstudio" parameter declared in InitializeComponent.
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub


#End Region

#Region "Definición de procedimientos computados"

    ''' <summary>
    ''' Recupera el nombre del estudio que interviene
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim datosEstudio As DsEstudio
        ' Like NombreEmpresaActual, this resolves its service on every call, because TextBox4's
        ' expression invokes the shared function directly.
        Dim servicio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)

        ' Loads the study selected by the IdEstudio report parameter, which InicializarEstudio
        ' keeps equal to the property.
        datosEstudio = servicio.CargarEstudio(IdEstudio)
        ' Only the first row is used, and an unknown study id throws.
        Return datosEstudio.TblEstudio(0).nombreEstudio
    End Function
    ''' <summary>
    ''' Obtiene la traducción de "Reporte de Caracterización de procesos"
    ''' </summary>
    Public Shared Function ReporteCaracterizacionProcesos() As String
        ' Text box expressions call these shared functions by name, as in
        ' "=ReporteCaracterizacionProcesos()". Renaming or removing one breaks the expression only
        ' when the report renders, not at compile time.
        Return My.Resources.Idioma.ReporteCaracterizacionProcesos
    End Function
    ''' <summary>
    ''' Obtiene la traducción  Nombre de Proceso
    ''' </summary>
    Public Shared Function NombreProceso() As String
        ' Each label function returns a My.Resources string, which follows the culture set for the
        ' resources (by default the current UI culture); the calling text box appends the colon.
        Return My.Resources.Idioma.NombreProceso
    End Function
    ''' <summary>
    ''' Obtiene la traducción  Objetivos del Proceso
    ''' </summary>
    Public Shared Function ObjetivosProceso() As String
        Return My.Resources.Idioma.ObjetivosProceso
    End Function
    ''' <summary>
    ''' Obtiene la traducción  Proceso Inicia
    ''' </summary>
    Public Shared Function ProcesoInicia() As String
        Return My.Resources.Idioma.ProcesoInicia
    End Function
    ''' <summary>
    ''' Obtiene la traducción  Proceso Termina
    ''' </summary>
    Public Shared Function ProcesoTermina() As String
        Return My.Resources.Idioma.ProcesoTermina
    End Function
    ''' <summary>
    ''' Obtiene la traducción  Entradas del Proceso
    ''' </summary>
    Public Shared Function EntradasProceso() As String
        Return My.Resources.Idioma.EntradasProceso
    End Function
    ''' <summary>
    ''' Obtiene la traducción  Salidas del Proceso
    ''' </summary>
    Public Shared Function SalidasProceso() As String
        Return My.Resources.Idioma.SalidasProceso
    End Function
    ''' <summary>
    ''' Obtiene la traducción  Proveedores del Proceso
    ''' </summary>
    Public Shared Function ProveedoresProceso() As String
        Return My.Resources.Idioma.ProveedoresProceso
    End Function
    ''' <summary>
    ''' Obtiene la traducción  Clientes del Proceso
    ''' </summary>
    Public Shared Function ClientesProceso() As String
        Return My.Resources.Idioma.ClientesProceso
    End Function
    ''' <summary>
    ''' Obtiene la traducción  Requisitos por Cumplir:
    ''' </summary>
    Public Shared Function RequisitosPorCumplir() As String
        Return My.Resources.Idioma.RequisitosPorCumplir
    End Function
    ''' <summary>
    ''' Obtiene la traducción  Requisitos para Clientes
    ''' </summary>
    Public Shared Function RequisitosParaClientes() As String
        Return My.Resources.Idioma.RequisitosParaClientes
    End Function
    ''' <summary>
    ''' Obtiene la traducción  Requisitos Legales
    ''' </summary>
    Public Shared Function RequisitosLegales() As String
        Return My.Resources.Idioma.RequisitosLegales
    End Function
    ''' <summary>
    ''' Obtiene la traducción  Requisitos para la Empresa
    ''' </summary>
    Public Shared Function RequisitosParaEmpresa() As String
        Return My.Resources.Idioma.RequisitosParaEmpresa
    End Function
    ''' <summary>
    ''' Obtiene la traducción  Indicadores del proceso
    ''' </summary>
    Public Shared Function IndicadoresProceso() As String
        Return My.Resources.Idioma.IndicadoresProceso
    End Function
    ''' <summary>
    ''' Obtiene la traducción  Recursos del Proceso
    ''' </summary>
    Public Shared Function RecursosProceso() As String
        Return My.Resources.Idioma.RecursosProceso
    End Function
    ''' <summary>
    ''' Obtiene la traducción  Método de Seguimiento
    ''' </summary>
    Public Shared Function MetodoSeguimiento() As String
        Return My.Resources.Idioma.MetodoSeguimiento
    End Function
    ''' <summary>
    ''' Obtiene la traducción Documentación Aplicable
    ''' </summary>
    Public Shared Function DocumentacionAplicable() As String
        Return My.Resources.Idioma.DocumentacionAplicable
    End Function
    ''' <summary>
    ''' Obtiene la traducción Nombre Estudio
    ''' </summary>
    Public Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function
    ''' <summary>
    ''' Obtiene la traducción procesoApoyo
    ''' </summary>
    Public Shared Function ProcesoApoyo() As String
        Return My.Resources.Idioma.procesoApoyo
    End Function
#End Region

    ''' <summary>
    ''' Runs because the constructor leaves DataSource as Nothing. Data is bound to the processing
    ''' report passed as sender, not to this definition, so every rendering reloads it for the
    ''' current IdEstudio and IdEmpresa.
    ''' </summary>
    Private Sub ReporteCaracterizacionProcesos_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.NeedDataSource
        '1. Creamos los DAO
        Dim daoCaracterizacion As IDaoCaracterizacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCaracterizacion)
        ' Each service and DAO here comes from a locator at every rendering, so whatever the
        ' locators return at that moment is what runs.
        Dim dataBase As IDataBase
        Dim servicioConfiguracion As IConfiguracionEmpresa

        Dim datosEmpresa As DsEmpresa

        'This setting binds the main report to its data source.
        Dim processingReport As Processing.Report = CType(sender, Processing.Report)
        dataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        'Order of the columns in resulting data table may vary
        Dim resultDataTable As DataTable = New DataTable("Table")


        '2. Instanciar lista de reportes
        Dim datoCaracterizacion As DataSet = daoCaracterizacion.ConsultaReporteCaracterizacionProceso(Me.IdEstudio)

        '3. Mezclar Resultados
        resultDataTable.Merge(datoCaracterizacion.Tables(0))


        ' This must match the name given to resultDataTable. The Fields.* expressions in the text
        ' boxes resolve against the columns of that table, which come from the first table the
        ' query returns.
        processingReport.DataMember = "Table"
        ' Merging into a new table named "Table" lets DataMember stay fixed whatever name the
        ' query's table carries.
        processingReport.DataSource = resultDataTable


        ' The company is loaded again here, separately from NombreEmpresaActual, because the logo
        ' is assigned on the report item rather than through an expression.
        servicioConfiguracion = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' Reads the IdEmpresa property, so a caller that set only the report parameter would look
        ' up company 0 here.
        datosEmpresa = servicioConfiguracion.CargarEmpresa(Me.IdEmpresa)
        ' The logo is read from the first company row, so a company id with no row throws here
        ' before the report renders. picLogo has no image in the designer and only gets one here.
        Me.picLogo.Value = datosEmpresa.tblEmpresa(0).logo
    End Sub

#Region "Métodos utilitarios computados"

    ''' <summary>
    ''' Recupera la traducción de la cadena "de"
    ''' </summary>
    Public Shared Function de() As String
        ' The spaces are added here so the numbers on either side stay apart. For page 2 of 7 the
        ' footer ends in "2 de 7" when the resource is "de".
        Return " " + My.Resources.Idioma.de + " "
    End Function
#End Region
    ''' <summary>
    ''' Recupera la licencia para el reporte
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicioConfiguracion As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' This DAO is created directly rather than through LocalizadorAccesoDatos, so it does not
        ' pass through the locator used in NeedDataSource.
        Dim expirar As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa()
        ' Runs each time the footer expression is evaluated, with the id taken from the IdEmpresa
        ' report parameter.
        Dim expirardataset As DataSet = expirar.LicenciaAdquirida(IdEmpresa)
        ' The name comes from the first row of the first table of LicenciaAdquirida, and an empty
        ' result throws. The "&" turns that column value into a string, so a DBNull value becomes
        ' an empty name.
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & expirardataset.Tables(0).Rows(0)("nombreEmpresa")
    End Function
End Class
