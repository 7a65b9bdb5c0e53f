Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatosImpl
Imports System.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa

''' <summary>
''' Printable inherent-risk report for one study. It lists threats grouped by category,
''' organizational area or scenario, and draws a probability-by-impact matrix in the report footer.
''' The matrix is 3×3 or 5×5 depending on the company's method.
''' </summary>
Public Class ReporteRiesgoInherentePorCategoriaRiesgo
    Inherits Telerik.Reporting.Report
    ''' <summary>
    ''' The section fields are created and laid out in InitializeComponent. The code below changes
    ''' only a few of these items at run time: TextBox28, picLogo, and the matrix boxes in the
    ''' report footer.
    ''' </summary>
    Friend WithEvents PageHeaderSection1 As Telerik.Reporting.PageHeaderSection
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
    Friend WithEvents ReportHeaderSection1 As Telerik.Reporting.ReportHeaderSection
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox2 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox3 As Telerik.Reporting.TextBox
    Friend WithEvents txtTitulo As Telerik.Reporting.TextBox
    Friend WithEvents TextBox4 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox5 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox6 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox7 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' TextBox13 to TextBox19, and TextBox24, make up the detail row. They bind to Fields.* columns
    ''' of the "Table" data member that NeedDataSource builds, so a renamed query column leaves that
    ''' cell blank.
    ''' </summary>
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
    ''' <summary>
    ''' The report footer is printed once, after all detail rows, and holds the whole
    ''' probability-by-impact matrix with its axis labels.
    ''' </summary>
    Friend WithEvents ReportFooterSection1 As Telerik.Reporting.ReportFooterSection
    Friend WithEvents pageInfoTextBox As Telerik.Reporting.TextBox
    ''' <summary>
    ''' txtImpacto1 to txtImpacto5 are the column headers under the grid, from left to right.
    ''' LlenarProbabilidadEImpacto fills them with impact values, and LlenarColorCelda and
    ''' LlenarValorCelda read those values back as query keys.
    ''' </summary>
    Friend WithEvents txtImpacto1 As Telerik.Reporting.TextBox
    Friend WithEvents txtImpacto2 As Telerik.Reporting.TextBox
    Friend WithEvents txtImpacto3 As Telerik.Reporting.TextBox
    Friend WithEvents txtImpacto4 As Telerik.Reporting.TextBox
    Friend WithEvents txtImpacto5 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox20 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' txtProbabilidad1 to txtProbabilidad5 are the row headers. They run from the top (y 0.73 cm)
    ''' to the bottom (y 8.23 cm), so the first probability row the service returns is drawn at the
    ''' top.
    ''' </summary>
    Friend WithEvents txtProbabilidad1 As Telerik.Reporting.TextBox
    Friend WithEvents txtProbabilidad2 As Telerik.Reporting.TextBox
    Friend WithEvents txtProbabilidad3 As Telerik.Reporting.TextBox
    Friend WithEvents txtProbabilidad4 As Telerik.Reporting.TextBox
    Friend WithEvents txtProbabilidad5 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' In txtR_C, R is the probability row and C is the impact column. For example, txt2_4 sits at
    ''' x 12.37 cm and y 2.60 cm, the same x as txtImpacto4 and the same y as txtProbabilidad2.
    ''' </summary>
    Friend WithEvents txt1_1 As Telerik.Reporting.TextBox
    Friend WithEvents txt1_2 As Telerik.Reporting.TextBox
    Friend WithEvents txt1_3 As Telerik.Reporting.TextBox
    Friend WithEvents txt1_4 As Telerik.Reporting.TextBox
    Friend WithEvents txt1_5 As Telerik.Reporting.TextBox
    Friend WithEvents txt2_1 As Telerik.Reporting.TextBox
    Friend WithEvents txt2_2 As Telerik.Reporting.TextBox
    Friend WithEvents txt2_3 As Telerik.Reporting.TextBox
    Friend WithEvents txt2_4 As Telerik.Reporting.TextBox
    Friend WithEvents txt2_5 As Telerik.Reporting.TextBox
    Friend WithEvents txt3_1 As Telerik.Reporting.TextBox
    Friend WithEvents txt3_2 As Telerik.Reporting.TextBox
    Friend WithEvents txt3_3 As Telerik.Reporting.TextBox
    Friend WithEvents txt3_4 As Telerik.Reporting.TextBox
    Friend WithEvents txt3_5 As Telerik.Reporting.TextBox
    Friend WithEvents txt4_1 As Telerik.Reporting.TextBox
    Friend WithEvents txt4_2 As Telerik.Reporting.TextBox
    Friend WithEvents txt4_3 As Telerik.Reporting.TextBox
    Friend WithEvents txt4_4 As Telerik.Reporting.TextBox
    Friend WithEvents txt4_5 As Telerik.Reporting.TextBox
    Friend WithEvents txt5_1 As Telerik.Reporting.TextBox
    Friend WithEvents txt5_2 As Telerik.Reporting.TextBox
    Friend WithEvents txt5_3 As Telerik.Reporting.TextBox
    Friend WithEvents txt5_4 As Telerik.Reporting.TextBox
    Friend WithEvents txt5_5 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' TextBox22 and TextBox23 are the impact and probability axis captions. They are filled from
    ''' the Impacto() and Probabilidad() resource functions.
    ''' </summary>
    Friend WithEvents TextBox22 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox23 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' This is the page-footer licence line, filled by the Licencia expression for the company
    ''' parameter.
    ''' </summary>
    Friend WithEvents TextBox29 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox24 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox21 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' The group caption box. The designer gives it no value, and NeedDataSource sets it from the
    ''' first data row. TextBox27 next to it shows the label from Tipo.
    ''' </summary>
    Friend WithEvents TextBox28 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox27 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' picLogo receives the company's logo bytes in NeedDataSource. Proportional sizing keeps its
    ''' aspect ratio inside the 3 × 1.9 cm box.
    ''' </summary>
    Friend WithEvents picLogo As Telerik.Reporting.PictureBox
    'NOTE: The following procedure is required by the telerik Reporting Designer
    'It can be modified using the telerik Reporting Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()

        Dim ReportParameter1 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter()
        Dim ReportParameter2 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter()
        Dim ReportParameter3 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter()
        Me.PageHeaderSection1 = New Telerik.Reporting.PageHeaderSection()
        Me.DetailSection1 = New Telerik.Reporting.DetailSection()
        Me.TextBox13 = New Telerik.Reporting.TextBox()
        Me.TextBox14 = New Telerik.Reporting.TextBox()
        Me.TextBox15 = New Telerik.Reporting.TextBox()
        Me.TextBox16 = New Telerik.Reporting.TextBox()
        Me.TextBox17 = New Telerik.Reporting.TextBox()
        Me.TextBox18 = New Telerik.Reporting.TextBox()
        Me.TextBox19 = New Telerik.Reporting.TextBox()
        Me.TextBox24 = New Telerik.Reporting.TextBox()
        Me.PageFooterSection1 = New Telerik.Reporting.PageFooterSection()
        Me.pageInfoTextBox = New Telerik.Reporting.TextBox()
        Me.TextBox29 = New Telerik.Reporting.TextBox()
        Me.ReportHeaderSection1 = New Telerik.Reporting.ReportHeaderSection()
        Me.txtTitulo = New Telerik.Reporting.TextBox()
        Me.TextBox6 = New Telerik.Reporting.TextBox()
        Me.TextBox7 = New Telerik.Reporting.TextBox()
        Me.TextBox8 = New Telerik.Reporting.TextBox()
        Me.TextBox9 = New Telerik.Reporting.TextBox()
        Me.TextBox10 = New Telerik.Reporting.TextBox()
        Me.TextBox11 = New Telerik.Reporting.TextBox()
        Me.TextBox12 = New Telerik.Reporting.TextBox()
        Me.TextBox21 = New Telerik.Reporting.TextBox()
        Me.TextBox28 = New Telerik.Reporting.TextBox()
        Me.TextBox27 = New Telerik.Reporting.TextBox()
        Me.TextBox3 = New Telerik.Reporting.TextBox()
        Me.TextBox2 = New Telerik.Reporting.TextBox()
        Me.TextBox1 = New Telerik.Reporting.TextBox()
        Me.TextBox4 = New Telerik.Reporting.TextBox()
        Me.TextBox5 = New Telerik.Reporting.TextBox()
        Me.picLogo = New Telerik.Reporting.PictureBox()
        Me.ReportFooterSection1 = New Telerik.Reporting.ReportFooterSection()
        Me.txtImpacto1 = New Telerik.Reporting.TextBox()
        Me.txtImpacto2 = New Telerik.Reporting.TextBox()
        Me.txtImpacto3 = New Telerik.Reporting.TextBox()
        Me.txtImpacto4 = New Telerik.Reporting.TextBox()
        Me.txtImpacto5 = New Telerik.Reporting.TextBox()
        Me.TextBox20 = New Telerik.Reporting.TextBox()
        Me.txtProbabilidad1 = New Telerik.Reporting.TextBox()
        Me.txtProbabilidad2 = New Telerik.Reporting.TextBox()
        Me.txtProbabilidad3 = New Telerik.Reporting.TextBox()
        Me.txtProbabilidad4 = New Telerik.Reporting.TextBox()
        Me.txtProbabilidad5 = New Telerik.Reporting.TextBox()
        Me.txt1_1 = New Telerik.Reporting.TextBox()
        Me.txt1_2 = New Telerik.Reporting.TextBox()
        Me.txt1_3 = New Telerik.Reporting.TextBox()
        Me.txt1_4 = New Telerik.Reporting.TextBox()
        Me.txt1_5 = New Telerik.Reporting.TextBox()
        Me.txt2_1 = New Telerik.Reporting.TextBox()
        Me.txt2_2 = New Telerik.Reporting.TextBox()
        Me.txt2_3 = New Telerik.Reporting.TextBox()
        Me.txt2_4 = New Telerik.Reporting.TextBox()
        Me.txt2_5 = New Telerik.Reporting.TextBox()
        Me.txt3_1 = New Telerik.Reporting.TextBox()
        Me.txt3_2 = New Telerik.Reporting.TextBox()
        Me.txt3_3 = New Telerik.Reporting.TextBox()
        Me.txt3_4 = New Telerik.Reporting.TextBox()
        Me.txt3_5 = New Telerik.Reporting.TextBox()
        Me.txt4_1 = New Telerik.Reporting.TextBox()
        Me.txt4_2 = New Telerik.Reporting.TextBox()
        Me.txt4_3 = New Telerik.Reporting.TextBox()
        Me.txt4_4 = New Telerik.Reporting.TextBox()
        Me.txt4_5 = New Telerik.Reporting.TextBox()
        Me.txt5_1 = New Telerik.Reporting.TextBox()
        Me.txt5_2 = New Telerik.Reporting.TextBox()
        Me.txt5_3 = New Telerik.Reporting.TextBox()
        Me.txt5_4 = New Telerik.Reporting.TextBox()
        Me.txt5_5 = New Telerik.Reporting.TextBox()
        Me.TextBox22 = New Telerik.Reporting.TextBox()
        Me.TextBox23 = New Telerik.Reporting.TextBox()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeaderSection1
        '
        Me.PageHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(0.39980027079582214R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageHeaderSection1.Name = "PageHeaderSection1"
        Me.PageHeaderSection1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.None
        Me.PageHeaderSection1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
        Me.PageHeaderSection1.Style.Visible = False
        '
        'DetailSection1
        '
        Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(0.6002008318901062R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox13, Me.TextBox14, Me.TextBox15, Me.TextBox16, Me.TextBox17, Me.TextBox18, Me.TextBox19, Me.TextBox24})
        Me.DetailSection1.Name = "DetailSection1"
        '
        'TextBox13
        '
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.3735450506210327R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox13.Value = "=Fields.idAmenaza"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.3737447261810303R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00020022115495521575R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.4979729652404785R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6000006198883057R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox14.Value = "=Fields.descripcionAmenaza"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(7.871919631958008R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.846890449523926R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6000006198883057R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox15.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox15.Value = "=Fields.descripcionProbabilidad"
        '
        'TextBox16
        '
        Me.TextBox16.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(10.719010353088379R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.0999993085861206R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox16.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox16.Value = "=Fields.valorProbabilidad"
        '
        'TextBox17
        '
        Me.TextBox17.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(11.819209098815918R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.3202342987060547R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6000006198883057R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox17.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox17.Value = "=Fields.descripcionImpacto"
        '
        'TextBox18
        '
        Me.TextBox18.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(14.139643669128418R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.0735446214675903R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox18.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox18.Value = "=Fields.valorImpacto"
        '
        'TextBox19
        '
        Me.TextBox19.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(17.290904998779297R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.2962969541549683R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6000006198883057R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox19.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox19.Value = "=Fields.valorRiesgoInherente"
        '
        'TextBox24
        '
        Me.TextBox24.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(15.213391304016113R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.0773143768310547R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6000006198883057R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox24.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox24.Value = "=Fields.descripcionRiesgoInherente"
        '
        'PageFooterSection1
        '
        Me.PageFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.7878314852714539R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.pageInfoTextBox, Me.TextBox29})
        Me.PageFooterSection1.Name = "PageFooterSection1"
        Me.PageFooterSection1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
        '
        'pageInfoTextBox
        '
        Me.pageInfoTextBox.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(15.90000057220459R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.pageInfoTextBox.Name = "pageInfoTextBox"
        Me.pageInfoTextBox.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.6873013973236084R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.7877315878868103R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.pageInfoTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.pageInfoTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.pageInfoTextBox.StyleName = "PageInfo"
        Me.pageInfoTextBox.Value = "=Pagina() + PageNumber + de() + PageCount"
        '
        'TextBox29
        '
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(15.899800300598145R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.7877312302589417R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox29.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox29.Value = "=Licencia(Parameters.IdEmpresa)"
        '
        'ReportHeaderSection1
        '
        Me.ReportHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(4.6001996994018555R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.txtTitulo, Me.TextBox6, Me.TextBox7, Me.TextBox8, Me.TextBox9, Me.TextBox10, Me.TextBox11, Me.TextBox12, Me.TextBox21, Me.TextBox28, Me.TextBox27, Me.TextBox3, Me.TextBox2, Me.TextBox1, Me.TextBox4, Me.TextBox5, Me.picLogo})
        Me.ReportHeaderSection1.Name = "ReportHeaderSection1"
        Me.ReportHeaderSection1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
        Me.ReportHeaderSection1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
        '
        'txtTitulo
        '
        Me.txtTitulo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.900200605392456R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(18.587202072143555R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8999999165534973R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtTitulo.Style.Color = System.Drawing.Color.DarkCyan
        Me.txtTitulo.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.txtTitulo.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtTitulo.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtTitulo.Value = "=ReporteRiesgosInherentePorCategoriaRiesgo(Parameters.VistaReporte)"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.799999952316284R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.3735450506210327R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8001992106437683R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox6.Value = "=Id()"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.3737447261810303R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.799999952316284R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.497973442077637R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8001992106437683R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox7.Value = "=Amenaza()"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(7.871918201446533R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.799999952316284R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.8468899726867676R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8001992106437683R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox8.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox8.Value = "=Probabilidad()"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(10.719008445739746R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.799999952316284R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.0999993085861206R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8001992106437683R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox9.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox9.Value = "=Valor()"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(11.819207191467285R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.799999952316284R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.3202342987060547R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8001999855041504R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox10.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox10.Value = "=Impacto()"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(14.139639854431152R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.8000006675720215R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.0735474824905396R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8001992106437683R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox11.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox11.Value = "=Valor()"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(17.290904998779297R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.799999952316284R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.2962969541549683R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8001992106437683R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox12.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox12.Value = "=Valor()"
        '
        'TextBox21
        '
        Me.TextBox21.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(15.213391304016113R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.8000006675720215R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.0773143768310547R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8001992106437683R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox21.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox21.Value = "=descripcionRiesgoInherente()"
        '
        'TextBox28
        '
        Me.TextBox28.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.0001986026763916R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.800400972366333R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(15.58700180053711R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.9993986487388611R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox28.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
        Me.TextBox28.Style.Font.Bold = True
        '
        'TextBox27
        '
        Me.TextBox27.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.800400972366333R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.9993986487388611R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox27.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
        Me.TextBox27.Style.Font.Bold = True
        Me.TextBox27.Value = "=Tipo(Parameters.VistaReporte) + "": """
        '
        'TextBox3
        '
        Me.TextBox3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.800202369689941R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00010011057747760788R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.786998748779297R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8217228055000305R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox3.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox3.Value = "=NombreEmpresaActual(Parameters.IdEmpresa)"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.000200033187866R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.0183583160360286E-07R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.799799919128418R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8218227028846741R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox2.Style.Font.Bold = True
        Me.TextBox2.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox2.Value = "=NombreEmpresa() + "":"""
        '
        'TextBox1
        '
        Me.TextBox1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.000200033187866R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.3611116409301758R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.799799680709839R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388887524604797R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Style.Font.Bold = False
        Me.TextBox1.StyleName = "PageInfo"
        Me.TextBox1.Value = "=NOW().toString(""dd/MM/yyyy"")"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.800202369689941R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8220226764678955R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.786998748779297R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox4.Value = "=NombreEstudioActual(Parameters.IdEstudio)"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.000200033187866R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8220226764678955R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.799799919128418R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox5.Style.Font.Bold = True
        Me.TextBox5.Value = "=NombreEstudioCompleto() + "":"""
        '
        'picLogo
        '
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.899999976158142R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.picLogo.Sizing = Telerik.Reporting.Drawing.ImageSizeMode.ScaleProportional
        '
        'ReportFooterSection1
        '
        Me.ReportFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(11.703012466430664R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.ReportFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.txtImpacto1, Me.txtImpacto2, Me.txtImpacto3, Me.txtImpacto4, Me.txtImpacto5, Me.TextBox20, Me.txtProbabilidad1, Me.txtProbabilidad2, Me.txtProbabilidad3, Me.txtProbabilidad4, Me.txtProbabilidad5, Me.txt1_1, Me.txt1_2, Me.txt1_3, Me.txt1_4, Me.txt1_5, Me.txt2_1, Me.txt2_2, Me.txt2_3, Me.txt2_4, Me.txt2_5, Me.txt3_1, Me.txt3_2, Me.txt3_3, Me.txt3_4, Me.txt3_5, Me.txt4_1, Me.txt4_2, Me.txt4_3, Me.txt4_4, Me.txt4_5, Me.txt5_1, Me.txt5_2, Me.txt5_3, Me.txt5_4, Me.txt5_5, Me.TextBox22, Me.TextBox23})
        Me.ReportFooterSection1.Name = "ReportFooterSection1"
        '
        'txtImpacto1
        '
        Me.txtImpacto1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(7.171517848968506R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(10.099397659301758R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtImpacto1.Name = "txtImpacto1"
        Me.txtImpacto1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.773545265197754R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8042165040969849R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtImpacto1.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txtImpacto1.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtImpacto1.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtImpacto1.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtImpacto1.Value = "TextBox20"
        '
        'txtImpacto2
        '
        Me.txtImpacto2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(8.945263862609863R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(10.099397659301758R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtImpacto2.Name = "txtImpacto2"
        Me.txtImpacto2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.773545265197754R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8042165040969849R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtImpacto2.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txtImpacto2.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtImpacto2.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtImpacto2.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtImpacto2.Value = "TextBox20"
        '
        'txtImpacto3
        '
        Me.txtImpacto3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(10.719009399414062R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(10.099397659301758R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtImpacto3.Name = "txtImpacto3"
        Me.txtImpacto3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.6466882228851318R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8042165040969849R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtImpacto3.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txtImpacto3.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtImpacto3.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtImpacto3.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtImpacto3.Value = "TextBox20"
        '
        'txtImpacto4
        '
        Me.txtImpacto4.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(12.365897178649902R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(10.099397659301758R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtImpacto4.Name = "txtImpacto4"
        Me.txtImpacto4.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.773545265197754R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8042165040969849R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtImpacto4.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txtImpacto4.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtImpacto4.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtImpacto4.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtImpacto4.Value = "TextBox20"
        '
        'txtImpacto5
        '
        Me.txtImpacto5.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(14.139643669128418R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(10.099397659301758R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtImpacto5.Name = "txtImpacto5"
        Me.txtImpacto5.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.773545265197754R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8042165040969849R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtImpacto5.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txtImpacto5.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtImpacto5.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtImpacto5.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtImpacto5.Value = "TextBox20"
        '
        'TextBox20
        '
        Me.TextBox20.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.800202369689941R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(10.099397659301758R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.3711152076721191R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8042165040969849R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox20.Style.BorderColor.Default = System.Drawing.Color.White
        Me.TextBox20.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.TextBox20.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox20.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox20.Value = "=Valor()"
        '
        'txtProbabilidad1
        '
        Me.txtProbabilidad1.CanGrow = False
        Me.txtProbabilidad1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.800202369689941R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.7306699752807617R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtProbabilidad1.Name = "txtProbabilidad1"
        Me.txtProbabilidad1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.3711152076721191R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8735451698303223R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtProbabilidad1.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txtProbabilidad1.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtProbabilidad1.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtProbabilidad1.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtProbabilidad1.Value = "Prob"
        '
        'txtProbabilidad2
        '
        Me.txtProbabilidad2.CanGrow = False
        Me.txtProbabilidad2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.800202369689941R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.6044154167175293R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtProbabilidad2.Name = "txtProbabilidad2"
        Me.txtProbabilidad2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.3711152076721191R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8735451698303223R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtProbabilidad2.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txtProbabilidad2.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtProbabilidad2.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtProbabilidad2.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtProbabilidad2.Value = "Prob"
        '
        'txtProbabilidad3
        '
        Me.txtProbabilidad3.CanGrow = False
        Me.txtProbabilidad3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.800202369689941R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(4.478161811828613R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtProbabilidad3.Name = "txtProbabilidad3"
        Me.txtProbabilidad3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.3711152076721191R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8735451698303223R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtProbabilidad3.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txtProbabilidad3.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtProbabilidad3.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtProbabilidad3.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtProbabilidad3.Value = "Prob"
        '
        'txtProbabilidad4
        '
        Me.txtProbabilidad4.CanGrow = False
        Me.txtProbabilidad4.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.800202369689941R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(6.351902961730957R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtProbabilidad4.Name = "txtProbabilidad4"
        Me.txtProbabilidad4.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.3711152076721191R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8735451698303223R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtProbabilidad4.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txtProbabilidad4.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtProbabilidad4.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtProbabilidad4.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtProbabilidad4.Value = "Prob"
        '
        'txtProbabilidad5
        '
        Me.txtProbabilidad5.CanGrow = False
        Me.txtProbabilidad5.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.800202369689941R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(8.225652694702148R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtProbabilidad5.Name = "txtProbabilidad5"
        Me.txtProbabilidad5.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.3711152076721191R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8735451698303223R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtProbabilidad5.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txtProbabilidad5.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtProbabilidad5.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtProbabilidad5.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtProbabilidad5.Value = "Prob"
        '
        'txt1_1
        '
        Me.txt1_1.CanGrow = False
        Me.txt1_1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(7.171517848968506R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.7306699752807617R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt1_1.Name = "txt1_1"
        Me.txt1_1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.773545265197754R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8735451698303223R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt1_1.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txt1_1.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txt1_1.Value = "Prob"
        '
        'txt1_2
        '
        Me.txt1_2.CanGrow = False
        Me.txt1_2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(8.945263862609863R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.7306699752807617R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt1_2.Name = "txt1_2"
        Me.txt1_2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.773545265197754R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8735451698303223R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt1_2.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txt1_2.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txt1_2.Value = "Prob"
        '
        'txt1_3
        '
        Me.txt1_3.CanGrow = False
        Me.txt1_3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(10.719009399414062R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.7306699752807617R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt1_3.Name = "txt1_3"
        Me.txt1_3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.646687388420105R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8735451698303223R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt1_3.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txt1_3.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txt1_3.Value = "Prob"
        '
        'txt1_4
        '
        Me.txt1_4.CanGrow = False
        Me.txt1_4.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(12.365897178649902R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.7306699752807617R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt1_4.Name = "txt1_4"
        Me.txt1_4.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.773545265197754R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8735451698303223R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt1_4.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txt1_4.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txt1_4.Value = "Prob"
        '
        'txt1_5
        '
        Me.txt1_5.CanGrow = False
        Me.txt1_5.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(14.139643669128418R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.7306699752807617R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt1_5.Name = "txt1_5"
        Me.txt1_5.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.773545265197754R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8735451698303223R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt1_5.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txt1_5.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txt1_5.Value = "Prob"
        '
        'txt2_1
        '
        Me.txt2_1.CanGrow = False
        Me.txt2_1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(7.171517848968506R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.6044154167175293R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt2_1.Name = "txt2_1"
        Me.txt2_1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.773545265197754R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8735451698303223R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt2_1.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txt2_1.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txt2_1.Value = "Prob"
        '
        'txt2_2
        '
        Me.txt2_2.CanGrow = False
        Me.txt2_2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(8.94526481628418R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.6044154167175293R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt2_2.Name = "txt2_2"
        Me.txt2_2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.773545265197754R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8735451698303223R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt2_2.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txt2_2.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txt2_2.Value = "Prob"
        '
        'txt2_3
        '
        Me.txt2_3.CanGrow = False
        Me.txt2_3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(10.719009399414062R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.6044154167175293R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt2_3.Name = "txt2_3"
        Me.txt2_3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.646687388420105R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8735451698303223R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt2_3.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txt2_3.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txt2_3.Value = "txt2_3"
        '
        'txt2_4
        '
        Me.txt2_4.CanGrow = False
        Me.txt2_4.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(12.365897178649902R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.6044154167175293R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt2_4.Name = "txt2_4"
        Me.txt2_4.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.773545265197754R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8735451698303223R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt2_4.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txt2_4.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txt2_4.Value = "Prob"
        '
        'txt2_5
        '
        Me.txt2_5.CanGrow = False
        Me.txt2_5.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(14.139643669128418R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.6044154167175293R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt2_5.Name = "txt2_5"
        Me.txt2_5.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.773545265197754R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8735451698303223R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt2_5.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txt2_5.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txt2_5.Value = "Prob"
        '
        'txt3_1
        '
        Me.txt3_1.CanGrow = False
        Me.txt3_1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(7.171517848968506R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(4.478160858154297R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt3_1.Name = "txt3_1"
        Me.txt3_1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.773545265197754R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8735451698303223R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt3_1.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txt3_1.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txt3_1.Value = "Prob"
        '
        'txt3_2
        '
        Me.txt3_2.CanGrow = False
        Me.txt3_2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(8.945263862609863R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(4.478160858154297R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt3_2.Name = "txt3_2"
        Me.txt3_2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.773545265197754R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8735451698303223R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt3_2.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txt3_2.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txt3_2.Value = "txt3_2"
        '
        'txt3_3
        '
        Me.txt3_3.CanGrow = False
        Me.txt3_3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(10.719009399414062R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(4.478160858154297R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt3_3.Name = "txt3_3"
        Me.txt3_3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.646687388420105R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8735451698303223R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt3_3.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txt3_3.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txt3_3.Value = "Prob"
        '
        'txt3_4
        '
        Me.txt3_4.CanGrow = False
        Me.txt3_4.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(12.365897178649902R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(4.478160858154297R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt3_4.Name = "txt3_4"
        Me.txt3_4.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.773545265197754R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8735451698303223R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt3_4.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txt3_4.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txt3_4.Value = "Prob"
        '
        'txt3_5
        '
        Me.txt3_5.CanGrow = False
        Me.txt3_5.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(14.139643669128418R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(4.478160858154297R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt3_5.Name = "txt3_5"
        Me.txt3_5.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.773545265197754R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8735451698303223R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt3_5.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txt3_5.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txt3_5.Value = "Prob"
        '
        'txt4_1
        '
        Me.txt4_1.CanGrow = False
        Me.txt4_1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(7.171517848968506R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(6.3519062995910645R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt4_1.Name = "txt4_1"
        Me.txt4_1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.773545265197754R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8735451698303223R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt4_1.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txt4_1.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txt4_1.Value = "Prob"
        '
        'txt4_2
        '
        Me.txt4_2.CanGrow = False
        Me.txt4_2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(8.94526481628418R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(6.3519062995910645R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt4_2.Name = "txt4_2"
        Me.txt4_2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.773545265197754R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8735451698303223R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt4_2.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txt4_2.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txt4_2.Value = "Prob"
        '
        'txt4_3
        '
        Me.txt4_3.CanGrow = False
        Me.txt4_3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(10.719009399414062R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(6.3519062995910645R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt4_3.Name = "txt4_3"
        Me.txt4_3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.646687388420105R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8735451698303223R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt4_3.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txt4_3.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txt4_3.Value = "Prob"
        '
        'txt4_4
        '
        Me.txt4_4.CanGrow = False
        Me.txt4_4.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(12.365897178649902R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(6.3519062995910645R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt4_4.Name = "txt4_4"
        Me.txt4_4.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.773545265197754R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8735451698303223R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt4_4.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txt4_4.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txt4_4.Value = "Prob"
        '
        'txt4_5
        '
        Me.txt4_5.CanGrow = False
        Me.txt4_5.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(14.139643669128418R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(6.3519062995910645R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt4_5.Name = "txt4_5"
        Me.txt4_5.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.773545265197754R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8735451698303223R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt4_5.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txt4_5.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txt4_5.Value = "Prob"
        '
        'txt5_1
        '
        Me.txt5_1.CanGrow = False
        Me.txt5_1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(7.171517848968506R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(8.225652694702148R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt5_1.Name = "txt5_1"
        Me.txt5_1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.773545265197754R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8735451698303223R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt5_1.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txt5_1.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txt5_1.Value = "Prob"
        '
        'txt5_2
        '
        Me.txt5_2.CanGrow = False
        Me.txt5_2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(8.945263862609863R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(8.225652694702148R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt5_2.Name = "txt5_2"
        Me.txt5_2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.773545265197754R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8735451698303223R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt5_2.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txt5_2.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txt5_2.Value = "Prob"
        '
        'txt5_3
        '
        Me.txt5_3.CanGrow = False
        Me.txt5_3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(10.719009399414062R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(8.225652694702148R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt5_3.Name = "txt5_3"
        Me.txt5_3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.646687388420105R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8735451698303223R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt5_3.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txt5_3.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txt5_3.Value = "Prob"
        '
        'txt5_4
        '
        Me.txt5_4.CanGrow = False
        Me.txt5_4.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(12.365897178649902R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(8.225652694702148R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt5_4.Name = "txt5_4"
        Me.txt5_4.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.773545265197754R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8735451698303223R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt5_4.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txt5_4.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txt5_4.Value = "Prob"
        '
        'txt5_5
        '
        Me.txt5_5.CanGrow = False
        Me.txt5_5.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(14.139643669128418R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(8.225652694702148R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt5_5.Name = "txt5_5"
        Me.txt5_5.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.773545265197754R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8735451698303223R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txt5_5.Style.BorderColor.Default = System.Drawing.Color.White
        Me.txt5_5.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txt5_5.Value = "Prob"
        '
        'TextBox22
        '
        Me.TextBox22.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.800202369689941R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(10.903813362121582R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(10.112987518310547R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.7991980910301208R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox22.Style.Font.Bold = True
        Me.TextBox22.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox22.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox22.Value = "=Impacto()"
        '
        'TextBox23
        '
        Me.TextBox23.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(4.478161811828613R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(5.799999713897705R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.873544454574585R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox23.Style.Font.Bold = True
        Me.TextBox23.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox23.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox23.Value = "=Probabilidad()"
        '
        'ReporteRiesgoInherentePorCategoriaRiesgo
        '
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.PageHeaderSection1, Me.DetailSection1, Me.PageFooterSection1, Me.ReportHeaderSection1, Me.ReportFooterSection1})
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(2.0R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(1.5R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(1.5R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(2.0R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Letter
        ReportParameter1.Name = "IdEmpresa"
        ReportParameter1.Type = Telerik.Reporting.ReportParameterType.[Integer]
        ReportParameter2.Name = "IdEstudio"
        ReportParameter2.Type = Telerik.Reporting.ReportParameterType.[Integer]
        ReportParameter3.Name = "VistaReporte"
        ReportParameter3.Type = Telerik.Reporting.ReportParameterType.[Integer]
        Me.ReportParameters.Add(ReportParameter1)
        Me.ReportParameters.Add(ReportParameter2)
        Me.ReportParameters.Add(ReportParameter3)
        Me.Style.BackgroundColor = System.Drawing.Color.White
        Me.Width = New Telerik.Reporting.Drawing.Unit(18.58730125427246R, Telerik.Reporting.Drawing.UnitType.Cm)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' InitializeComponent must run before anything else, because it creates the boxes and the
    ''' three report parameters that the property setters write to.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Telerik raises NeedDataSource only while DataSource is empty, so leaving it Nothing
        ' makes the handler below load the data.
        Me.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' This company id is also the key for the logo, the matrix method, the axis values and the
    ''' cell colours, not just the header parameter.
    ''' </summary>
    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' Also copies the value into the report parameter, so header expressions such as
            ' NombreEmpresaActual(Parameters.IdEmpresa) can see it.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    ''' <summary>
    ''' This value picks the grouping in NeedDataSource and LlenarValorCelda. If it is never set it
    ''' stays 0, which falls to the scenario branch everywhere.
    ''' </summary>
    Private _vistaReporte As Integer
    Public Property VistaReporte() As Integer
        Get
            Return _vistaReporte
        End Get
        Set(ByVal value As Integer)
            ' The title and the group label read this value through the VistaReporte parameter.
            _vistaReporte = value
            InicializarVistaReporte(value)
        End Set
    End Property

    ''' <summary>
    ''' The lookup is by name, so it depends on the "VistaReporte" parameter that
    ''' InitializeComponent adds.
    ''' </summary>
    Protected Sub InicializarVistaReporte(ByVal VistaReporte As Integer)
        ReportParameters("VistaReporte").Value = VistaReporte
    End Sub

    ''' <summary>
    ''' This id is the key for every threat query, both the detail rows and each matrix cell. If it
    ''' is left unset, the queries receive 0.
    ''' </summary>
    Private _idEstudioRelacionado As Integer
    ''' <summary>
    ''' Used only by the data queries. Unlike IdEstudio, it does not set a report parameter.
    ''' </summary>
    Public Property IdEstudioRelacionado() As Integer
        Get
            Return _idEstudioRelacionado
        End Get
        Set(ByVal value As Integer)
            _idEstudioRelacionado = value
        End Set
    End Property

    ''' <summary>
    ''' This writes the same "IdEmpresa" parameter that TextBox3 and TextBox29 pass to their shared
    ''' functions.
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Public Shared functions like this one can be called from report expressions. It throws if
    ''' the company has no row.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        ' The service is fetched on each call, so every header render does its own company load.
        ' The function has no As clause, so it returns Object.
        Dim ser As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = ser.CargarEmpresa(IdEmpresa)
        Return ds.tblEmpresa.Item(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' Like the other label functions, this reads the Idioma resource set, so the text follows the
    ''' resource culture in effect when the report renders.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    ''' <summary>
    ''' Used in TextBox2 with a colon appended.
    ''' </summary>
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function
    ''' <summary>
    ''' Used in TextBox5 with a colon appended. NombreEstudio above reads a different resource key.
    ''' </summary>
    Public Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function

    ''' <summary>
    ''' Only the header's study name uses this id. The data queries use _idEstudioRelacionado.
    ''' </summary>
    Private _idEstudio As Integer
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            ' Feeds the IdEstudio parameter, which the header uses to show the study name.
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    ''' <summary>
    ''' This lookup is by name and needs the "IdEstudio" parameter created in InitializeComponent.
    ''' </summary>
    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' Throws if the study has no row.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        ' The study name comes from the stage-one service, while the threat data comes from the
        ' stage-two service.
        Dim ser As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim ds As DsEstudio = ser.CargarEstudio(IdEstudio)
        Return ds.TblEstudio.Item(0).nombreEstudio
    End Function
    Public Shared Function Amenaza() As String
        Return My.Resources.Idioma.Amenaza
    End Function
    ''' <summary>
    ''' This single label heads three columns (TextBox9, TextBox11 and TextBox12) and also the
    ''' matrix's corner box, TextBox20.
    ''' </summary>
    Public Shared Function Valor() As String
        Return My.Resources.Idioma.Valor
    End Function
    Public Shared Function Impacto() As String
        Return My.Resources.Idioma.Impacto
    End Function
    ''' <summary>
    ''' This returns the ValorRI resource text. The header column TextBox21 uses
    ''' descripcionRiesgoInherente instead.
    ''' </summary>
    Public Shared Function RiesgoInherente() As String
        Return My.Resources.Idioma.ValorRI
    End Function

    ''' <summary>
    ''' This returns the RiesgoInherente resource, which heads the descriptive inherent-risk column.
    ''' </summary>
    Public Shared Function descripcionRiesgoInherente() As String
        Return My.Resources.Idioma.RiesgoInherente
    End Function
    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function
    Public Shared Function Probabilidad() As String
        Return My.Resources.Idioma.Probabilidad
    End Function
    ''' <summary>
    ''' Returns the label for the grouping shown next to the group caption. Any value other than 1
    ''' or 2 gives the scenario label.
    ''' </summary>
    Public Shared Function Tipo(ByVal VistaReporte As Integer) As String
        ' For example, a VistaReporte of 3 skips both tests and gives the Escenario label.
        If VistaReporte = 1 Then
            Return My.Resources.Idioma.CategoriaRiesgo
        ElseIf VistaReporte = 2 Then
            Return My.Resources.Idioma.AreaOrganizacional
        Else
            Return My.Resources.Idioma.Escenario
        End If
    End Function
    ''' <summary>
    ''' Returns the report title. It follows the same 1, 2 or other mapping as Tipo.
    ''' </summary>
    Public Shared Function ReporteRiesgosInherentePorCategoriaRiesgo(ByVal VistaReporte As Integer) As String
        ' These three resource keys give the title of the category, area and scenario reports.
        If VistaReporte = 1 Then
            Return My.Resources.Idioma.ReporteRiesgosInherentePorCategoriaRiesgo
        ElseIf VistaReporte = 2 Then
            Return My.Resources.Idioma.ReporteRiesgosInherentePorAreaRiesgo
        Else
            Return My.Resources.Idioma.ReporteRiesgosInherentePorEscenarioRiesgo
        End If
    End Function

    ''' <summary>
    ''' The sender is the processing instance of the report, and the data is bound to it rather than
    ''' to this definition.
    ''' </summary>
    Private Sub ReporteRiesgoInherentePorCategoriaRiesgo_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        ' This service supplies the grouped threat lists used below.
        Dim sgrServicio As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        ' DirectCast throws an InvalidCastException if the event is raised with any other sender
        ' type.
        Dim Processing As Telerik.Reporting.Processing.Report = DirectCast(sender, Telerik.Reporting.Processing.Report)

        ' Conectarse a la Base de Datos.
        Dim bd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim Ds As DsEstudioAmenaza
        ' A fresh table is built on each call, so data from an earlier render is not carried over.
        Dim TablaAmenaza As System.Data.DataTable = New System.Data.DataTable("Table")

        ' Here 1 means category, 2 means area, and any other value means scenario. The same
        ' mapping is repeated in Tipo, ReporteRiesgosInherentePorCategoriaRiesgo and
        ' LlenarValorCelda, and all of them must stay in step.
        If VistaReporte = 1 Then
            ' Obtener las amenazas con información para este reporte.
            Ds = sgrServicio.ConsultarAmenazasPorCategoria(IdEstudioRelacionado, False)
            ' The group caption comes from the first row only. A study with no threats leaves
            ' it empty.
            If Ds.TblEstudioAmenaza.Rows.Count > 0 Then TextBox28.Value = Ds.TblEstudioAmenaza.Rows(0).Item("descripcionCategoria")
        ElseIf VistaReporte = 2 Then
            ' Obtener las amenazas con información para este reporte.
            Ds = sgrServicio.ConsultarAmenazasPorAreaOrganizacional(IdEstudioRelacionado, False)
            ' Each view reads a different column for the caption: descripcionCategoria, nombreArea
            ' or descripcionEscenario.
            If Ds.TblEstudioAmenaza.Rows.Count > 0 Then TextBox28.Value = Ds.TblEstudioAmenaza.Rows(0).Item("nombreArea")
        Else
            ' Obtener las amenazas con información para este reporte.
            Ds = sgrServicio.ConsultarAmenazasPorEscenario(IdEstudioRelacionado, False)
            If Ds.TblEstudioAmenaza.Rows.Count > 0 Then TextBox28.Value = Ds.TblEstudioAmenaza.Rows(0).Item("descripcionEscenario")
        End If
        ' The table is named "Table" so that it matches the DataMember set below.
        TablaAmenaza.Merge(Ds.TblEstudioAmenaza)

        ' The data member names the table inside the source, so it is set together with the table
        ' it refers to.
        Processing.DataMember = "Table"
        Processing.DataSource = TablaAmenaza

        ' The matrix is filled only after the data is loaded, but it uses its own queries rather
        ' than this table.
        LlenarMatriz()

        ' The company is loaded again here, on top of the load LlenarMatriz has already made.
        Dim ser As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds2 As DsEmpresa = ser.CargarEmpresa(IdEmpresa)
        ' Throws if the company has no row.
        picLogo.Value = ds2.tblEmpresa.Item(0).logo

    End Sub

    ''' <summary>
    ''' This runs inside NeedDataSource, so the matrix is rebuilt each time the report asks for
    ''' data.
    ''' </summary>
    Private Sub LlenarMatriz()
        Dim configuracion As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresa As DsEmpresa = configuracion.CargarEmpresa(IdEmpresa)

        ' Only the code "MECI" gives the 3×3 matrix. Any other value, including an empty one,
        ' gives the 5×5 matrix.
        If empresa.tblEmpresa.Item(0).codigoMetodo = "MECI" Then
            ' The comparison is against the exact string "MECI". A value with different spacing
            ' takes the 5×5 branch.
            LlenarMetodo1()
        Else
            LlenarMetodo2()
        End If
    End Sub

    ''' <summary>
    ''' Order matters: the header values are set first because the colour and value steps read them
    ''' from the header boxes.
    ''' </summary>
    Private Sub LlenarMetodo1()
        ' This header step also hides the fourth and fifth probability and impact headers.
        LlenarProbabilidadEImpacto1()
        LlenarColores1()
        LlenarValores1()
    End Sub

    ''' <summary>
    ''' The 5×5 path hides nothing, so every box the designer placed is shown.
    ''' </summary>
    Private Sub LlenarMetodo2()
        LlenarProbabilidadEImpacto2()
        LlenarColores2()
        LlenarValores2()
    End Sub

    ''' <summary>
    ''' This fills the top-left 3×3 block and hides columns 4 and 5 of the first three rows, along
    ''' with every cell in rows 4 and 5.
    ''' </summary>
    Private Sub LlenarValores1()
        LlenarValorCelda(txtProbabilidad1, txtImpacto1, txt1_1)
        LlenarValorCelda(txtProbabilidad1, txtImpacto2, txt1_2)
        LlenarValorCelda(txtProbabilidad1, txtImpacto3, txt1_3)
        txt1_4.Visible = False
        txt1_5.Visible = False

        LlenarValorCelda(txtProbabilidad2, txtImpacto1, txt2_1)
        LlenarValorCelda(txtProbabilidad2, txtImpacto2, txt2_2)
        LlenarValorCelda(txtProbabilidad2, txtImpacto3, txt2_3)
        txt2_4.Visible = False
        txt2_5.Visible = False

        LlenarValorCelda(txtProbabilidad3, txtImpacto1, txt3_1)
        LlenarValorCelda(txtProbabilidad3, txtImpacto2, txt3_2)
        LlenarValorCelda(txtProbabilidad3, txtImpacto3, txt3_3)
        txt3_4.Visible = False
        txt3_5.Visible = False

        ' txt4_1 to txt4_3 and txt5_1 to txt5_3 are hidden only here, because LlenarColores1 hides
        ' only the fourth and fifth columns of those rows.
        txt4_1.Visible = False
        txt4_2.Visible = False
        txt4_3.Visible = False
        txt4_4.Visible = False
        txt4_5.Visible = False

        txt5_1.Visible = False
        txt5_2.Visible = False
        txt5_3.Visible = False
        txt5_4.Visible = False
        txt5_5.Visible = False
    End Sub

    ''' <summary>
    ''' This makes 25 query calls, one per cell. Each call also fetches the service again.
    ''' </summary>
    Private Sub LlenarValores2()
        LlenarValorCelda(txtProbabilidad1, txtImpacto1, txt1_1)
        LlenarValorCelda(txtProbabilidad1, txtImpacto2, txt1_2)
        LlenarValorCelda(txtProbabilidad1, txtImpacto3, txt1_3)
        LlenarValorCelda(txtProbabilidad1, txtImpacto4, txt1_4)
        LlenarValorCelda(txtProbabilidad1, txtImpacto5, txt1_5)

        LlenarValorCelda(txtProbabilidad2, txtImpacto1, txt2_1)
        LlenarValorCelda(txtProbabilidad2, txtImpacto2, txt2_2)
        LlenarValorCelda(txtProbabilidad2, txtImpacto3, txt2_3)
        LlenarValorCelda(txtProbabilidad2, txtImpacto4, txt2_4)
        LlenarValorCelda(txtProbabilidad2, txtImpacto5, txt2_5)

        LlenarValorCelda(txtProbabilidad3, txtImpacto1, txt3_1)
        LlenarValorCelda(txtProbabilidad3, txtImpacto2, txt3_2)
        LlenarValorCelda(txtProbabilidad3, txtImpacto3, txt3_3)
        LlenarValorCelda(txtProbabilidad3, txtImpacto4, txt3_4)
        LlenarValorCelda(txtProbabilidad3, txtImpacto5, txt3_5)

        LlenarValorCelda(txtProbabilidad4, txtImpacto1, txt4_1)
        LlenarValorCelda(txtProbabilidad4, txtImpacto2, txt4_2)
        LlenarValorCelda(txtProbabilidad4, txtImpacto3, txt4_3)
        LlenarValorCelda(txtProbabilidad4, txtImpacto4, txt4_4)
        LlenarValorCelda(txtProbabilidad4, txtImpacto5, txt4_5)

        LlenarValorCelda(txtProbabilidad5, txtImpacto1, txt5_1)
        LlenarValorCelda(txtProbabilidad5, txtImpacto2, txt5_2)
        LlenarValorCelda(txtProbabilidad5, txtImpacto3, txt5_3)
        LlenarValorCelda(txtProbabilidad5, txtImpacto4, txt5_4)
        LlenarValorCelda(txtProbabilidad5, txtImpacto5, txt5_5)
    End Sub

    ''' <summary>
    ''' The probability and impact header boxes must already hold their values, because the query is
    ''' keyed on them. If they are read before LlenarProbabilidadEImpacto ran, they still hold the
    ''' designer's placeholder text. Each call makes one query per cell, so the 5×5 matrix makes 25.
    ''' </summary>
    Private Sub LlenarValorCelda(ByVal probabilidad As Telerik.Reporting.TextBox, ByVal impacto As Telerik.Reporting.TextBox, ByVal celda As Telerik.Reporting.TextBox)
        ' The service is fetched per cell rather than passed in.
        Dim ser As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim Ds As DsEstudioAmenaza

        ' The same view test as NeedDataSource decides which cell query runs. For example,
        ' VistaReporte 2 with probability header 3 and impact header 4 runs the area query for
        ' those two values.
        If VistaReporte = 1 Then
            ' The header box values are passed as they are. So whatever LlenarProbabilidadEImpacto
            ' stored becomes the key, and an unfilled header passes its designer text.
            Ds = ser.ConsultarAmenazasDeCategoriaPorCeldaSemaforoRI(_idEstudioRelacionado, probabilidad.Value, impacto.Value)
        ElseIf VistaReporte = 2 Then
            Ds = ser.ConsultarAmenazasDeAreaPorCeldaSemaforoRI(_idEstudioRelacionado, probabilidad.Value, impacto.Value)
        Else
            Ds = ser.ConsultarAmenazasDeEscenarioPorCeldaSemaforoRI(_idEstudioRelacionado, probabilidad.Value, impacto.Value)
        End If

        ' Clearing first removes the designer placeholder, and the empty-string test below depends
        ' on this starting value.
        celda.Value = ""

        ' Joins the threat ids found in this cell. For example, ids 4, 7 and 9 give "4, 7, 9". A
        ' cell with no threats stays empty.
        For Each Fila As DsEstudioAmenaza.TblEstudioAmenazaRow In Ds.TblEstudioAmenaza
            ' The first id is written without a separator. Later ids are appended after ", ", and
            ' they come in the order the service returns its rows.
            If celda.Value <> "" Then
                celda.Value = celda.Value & ", " & Fila.idAmenaza
            Else
                celda.Value = Fila.idAmenaza
            End If
        Next
    End Sub

    ''' <summary>
    ''' Colours are applied to the first three rows and columns only. Their fourth and fifth columns
    ''' are hidden again here, even though LlenarValores1 hides them too.
    ''' </summary>
    Private Sub LlenarColores1()
        LlenarColorCelda(txtProbabilidad1, txtImpacto1, txt1_1)
        LlenarColorCelda(txtProbabilidad1, txtImpacto2, txt1_2)
        LlenarColorCelda(txtProbabilidad1, txtImpacto3, txt1_3)
        txt1_4.Visible = False
        txt1_5.Visible = False

        LlenarColorCelda(txtProbabilidad2, txtImpacto1, txt2_1)
        LlenarColorCelda(txtProbabilidad2, txtImpacto2, txt2_2)
        LlenarColorCelda(txtProbabilidad2, txtImpacto3, txt2_3)
        txt2_4.Visible = False
        txt2_5.Visible = False

        LlenarColorCelda(txtProbabilidad3, txtImpacto1, txt3_1)
        LlenarColorCelda(txtProbabilidad3, txtImpacto2, txt3_2)
        LlenarColorCelda(txtProbabilidad3, txtImpacto3, txt3_3)
        txt3_4.Visible = False
        txt3_5.Visible = False

        ' Rows 4 and 5 are only partly hidden here. LlenarValores1 runs afterwards and hides the
        ' rest, so both steps are needed for a clean 3×3 matrix.
        txt4_4.Visible = False
        txt4_5.Visible = False
        txt5_4.Visible = False
        txt5_5.Visible = False
    End Sub

    ''' <summary>
    ''' This makes one colour query for each of the 25 cells, keyed on the header values set just
    ''' before.
    ''' </summary>
    Private Sub LlenarColores2()
        LlenarColorCelda(txtProbabilidad1, txtImpacto1, txt1_1)
        LlenarColorCelda(txtProbabilidad1, txtImpacto2, txt1_2)
        LlenarColorCelda(txtProbabilidad1, txtImpacto3, txt1_3)
        LlenarColorCelda(txtProbabilidad1, txtImpacto4, txt1_4)
        LlenarColorCelda(txtProbabilidad1, txtImpacto5, txt1_5)

        LlenarColorCelda(txtProbabilidad2, txtImpacto1, txt2_1)
        LlenarColorCelda(txtProbabilidad2, txtImpacto2, txt2_2)
        LlenarColorCelda(txtProbabilidad2, txtImpacto3, txt2_3)
        LlenarColorCelda(txtProbabilidad2, txtImpacto4, txt2_4)
        LlenarColorCelda(txtProbabilidad2, txtImpacto5, txt2_5)

        LlenarColorCelda(txtProbabilidad3, txtImpacto1, txt3_1)
        LlenarColorCelda(txtProbabilidad3, txtImpacto2, txt3_2)
        LlenarColorCelda(txtProbabilidad3, txtImpacto3, txt3_3)
        LlenarColorCelda(txtProbabilidad3, txtImpacto4, txt3_4)
        LlenarColorCelda(txtProbabilidad3, txtImpacto5, txt3_5)

        LlenarColorCelda(txtProbabilidad4, txtImpacto1, txt4_1)
        LlenarColorCelda(txtProbabilidad4, txtImpacto2, txt4_2)
        LlenarColorCelda(txtProbabilidad4, txtImpacto3, txt4_3)
        LlenarColorCelda(txtProbabilidad4, txtImpacto4, txt4_4)
        LlenarColorCelda(txtProbabilidad4, txtImpacto5, txt4_5)

        LlenarColorCelda(txtProbabilidad5, txtImpacto1, txt5_1)
        LlenarColorCelda(txtProbabilidad5, txtImpacto2, txt5_2)
        LlenarColorCelda(txtProbabilidad5, txtImpacto3, txt5_3)
        LlenarColorCelda(txtProbabilidad5, txtImpacto4, txt5_4)
        LlenarColorCelda(txtProbabilidad5, txtImpacto5, txt5_5)
    End Sub

    ''' <summary>
    ''' Colours do not depend on VistaReporte, so the category, area and scenario reports shade the
    ''' same cells alike.
    ''' </summary>
    Private Sub LlenarColorCelda(ByVal probabilidad As Telerik.Reporting.TextBox, ByVal impacto As Telerik.Reporting.TextBox, ByVal celda As Telerik.Reporting.TextBox)
        Dim ser As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim Ds As DsCriticidad

        ' Colours depend on the company's criticality scale, not on the study.
        Ds = ser.ObtenerColorSemaforoRiesgoInherente(probabilidad.Value, impacto.Value, IdEmpresa)

        ' At least one criticality row is required. A colour name other than the four below leaves
        ' the cell's background unchanged.
        Dim colorNivel As String = Ds.TblCriticidad.Item(0).colorNivel

        ' Only the first criticality row is read, so any further rows the service returns have no
        ' effect.
        If colorNivel = "rojo" Then
            celda.Style.BackgroundColor = Color.Red
        ElseIf colorNivel = "amarillo" Then
            celda.Style.BackgroundColor = Color.Yellow
        ElseIf colorNivel = "naranja" Then
            celda.Style.BackgroundColor = Color.Orange
        ElseIf colorNivel = "verde" Then
            ' If none of the four names match, the cell keeps the designer's default background.
            celda.Style.BackgroundColor = Color.Green
        End If

    End Sub

    ''' <summary>
    ''' Needs at least five probability and five impact rows for the company. The header order
    ''' follows the order the service returns.
    ''' </summary>
    Private Sub LlenarProbabilidadEImpacto2()
        ' Probability and impact scales are per company, not per study.
        Dim ser As LogicaNegocio.Configuracion.IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim ProbabilidadDs As DsProbabilidad = ser.ConsultarProbabilidad(IdEmpresa)
        Dim ImpactoDs As DsImpacto = ser.ConsultarImpacto(IdEmpresa)

        ' The first probability row goes to the top row header. A company with fewer than five
        ' rows throws at the first index that is out of range.
        txtProbabilidad1.Value = ProbabilidadDs.tblProbabilidad(0).valorProbabilidad
        txtProbabilidad2.Value = ProbabilidadDs.tblProbabilidad(1).valorProbabilidad
        txtProbabilidad3.Value = ProbabilidadDs.tblProbabilidad(2).valorProbabilidad
        txtProbabilidad4.Value = ProbabilidadDs.tblProbabilidad(3).valorProbabilidad
        txtProbabilidad5.Value = ProbabilidadDs.tblProbabilidad(4).valorProbabilidad

        ' The first impact row goes to the leftmost column header, so the left-to-right order
        ' follows the service's row order.
        txtImpacto1.Value = ImpactoDs.TblImpacto(0).valorImpacto
        txtImpacto2.Value = ImpactoDs.TblImpacto(1).valorImpacto
        txtImpacto3.Value = ImpactoDs.TblImpacto(2).valorImpacto
        txtImpacto4.Value = ImpactoDs.TblImpacto(3).valorImpacto
        txtImpacto5.Value = ImpactoDs.TblImpacto(4).valorImpacto
    End Sub

    ''' <summary>
    ''' Needs at least three probability and three impact rows for the company, otherwise indexing
    ''' throws. Rows are placed in the order the service returns them.
    ''' </summary>
    Private Sub LlenarProbabilidadEImpacto1()
        ' This is the same service and queries as the 5×5 variant. Only the first three rows of
        ' each result are used.
        Dim ser As LogicaNegocio.Configuracion.IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)
        Dim ProbabilidadDs As DsProbabilidad = ser.ConsultarProbabilidad(IdEmpresa)
        Dim ImpactoDs As DsImpacto = ser.ConsultarImpacto(IdEmpresa)

        txtProbabilidad1.Value = ProbabilidadDs.tblProbabilidad(0).valorProbabilidad
        txtProbabilidad2.Value = ProbabilidadDs.tblProbabilidad(1).valorProbabilidad
        txtProbabilidad3.Value = ProbabilidadDs.tblProbabilidad(2).valorProbabilidad
        ' Rows beyond the third are hidden here, and the cell steps then hide the matching grid
        ' boxes.
        txtProbabilidad4.Visible = False
        txtProbabilidad5.Visible = False

        txtImpacto1.Value = ImpactoDs.TblImpacto(0).valorImpacto
        txtImpacto2.Value = ImpactoDs.TblImpacto(1).valorImpacto
        txtImpacto3.Value = ImpactoDs.TblImpacto(2).valorImpacto
        txtImpacto4.Visible = False
        txtImpacto5.Visible = False
    End Sub

    ''' <summary>
    ''' The surrounding spaces let the page expression read as a sentence. For example, page 3 of 7
    ''' renders as the page resource, then "3", then " de ", then "7".
    ''' </summary>
    Public Shared Function de() As String
        ' This is used only in the page-number expression, between PageNumber and PageCount.
        Return " " & My.Resources.Idioma.de & " "
    End Function

    ''' <summary>
    ''' Shown in the page footer. It reads the first licence row for the company and throws if there
    ''' is none.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicio As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' The licence row comes from a DaoEmpresa built directly here rather than from the service
        ' locator.
        Dim daoE As New DaoEmpresa
        Dim DsLicencia As System.Data.DataSet = daoE.LicenciaAdquirida(IdEmpresa)
        ' The result is a fixed prefix, then the Licencia resource text and a space, then the
        ' nombreEmpresa column of the first row of the first table.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & DsLicencia.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function

End Class
