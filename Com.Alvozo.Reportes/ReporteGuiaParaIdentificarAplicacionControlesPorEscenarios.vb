Imports System.ComponentModel
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio

''' <summary>
''' Portrait Letter report with the company and study header, then rows grouped by idEscenario and
''' within that by idAmenaza, one detail block per control.
''' </summary>
Public Class ReporteGuiaParaIdentificarAplicacionControlesPorEscenarios
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' These items are created and placed by InitializeComponent and bound by expression strings,
    ''' either to query columns such as Fields.idControl or to the Shared label functions below, so
    ''' a renamed column or function fails only at render time. The layout fits the page: Letter is
    ''' 21.59 cm wide, and two 2.54 cm margins leave 16.51 cm, just above the 16.48 cm report width.
    ''' In the detail block the lowest row starts at 1.95 cm and is 0.5 cm tall, so it ends at 2.45
    ''' cm, inside the 2.55 cm section.
    ''' </summary>
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
    Friend WithEvents ReportHeaderSection1 As Telerik.Reporting.ReportHeaderSection
    Friend WithEvents txtZalsanex As Telerik.Reporting.TextBox
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox
    Friend WithEvents Shape1 As Telerik.Reporting.Shape
    Friend WithEvents TextBox2 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox3 As Telerik.Reporting.TextBox
    Friend WithEvents txtTitulo As Telerik.Reporting.TextBox
    Friend WithEvents Shape3 As Telerik.Reporting.Shape
    Friend WithEvents TextBox4 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox5 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Group1 groups on idEscenario and Group2 on idAmenaza. They are added to Groups in that
    ''' order, so each idAmenaza header repeats inside its idEscenario group and the control rows
    ''' sit under both.
    ''' </summary>
    Friend WithEvents Group1 As Telerik.Reporting.Group
    Friend WithEvents GroupFooterSection1 As Telerik.Reporting.GroupFooterSection
    Friend WithEvents GroupHeaderSection1 As Telerik.Reporting.GroupHeaderSection
    Friend WithEvents TextBox7 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox6 As Telerik.Reporting.TextBox
    Friend WithEvents Group2 As Telerik.Reporting.Group
    Friend WithEvents GroupFooterSection2 As Telerik.Reporting.GroupFooterSection
    Friend WithEvents GroupHeaderSection2 As Telerik.Reporting.GroupHeaderSection
    Friend WithEvents TextBox8 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox9 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox14 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox13 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox12 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox11 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox10 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox15 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox16 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Its expression adds the Pagina label to PageNumber, which Telerik supplies for the page
    ''' being rendered.
    ''' </summary>
    Friend WithEvents pageInfoTextBox As Telerik.Reporting.TextBox
    Friend WithEvents TextBox17 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox18 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox19 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox22 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox20 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox21 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox29 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox23 As Telerik.Reporting.TextBox
    Friend WithEvents Shape2 As Telerik.Reporting.Shape

    ''' <summary>
    ''' Backing fields for the data query; both stay zero until the IdEmpresa and IdEstudio
    ''' properties are set.
    ''' </summary>
    Private _idEmpresa As Integer
    Private _idEstudio As Integer

    Private Sub InitializeComponent()
        Dim ReportParameter1 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter()
        Dim ReportParameter2 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter()
        Me.DetailSection1 = New Telerik.Reporting.DetailSection()
        Me.TextBox14 = New Telerik.Reporting.TextBox()
        Me.TextBox13 = New Telerik.Reporting.TextBox()
        Me.TextBox12 = New Telerik.Reporting.TextBox()
        Me.TextBox11 = New Telerik.Reporting.TextBox()
        Me.TextBox10 = New Telerik.Reporting.TextBox()
        Me.TextBox15 = New Telerik.Reporting.TextBox()
        Me.TextBox16 = New Telerik.Reporting.TextBox()
        Me.TextBox17 = New Telerik.Reporting.TextBox()
        Me.TextBox18 = New Telerik.Reporting.TextBox()
        Me.TextBox19 = New Telerik.Reporting.TextBox()
        Me.TextBox22 = New Telerik.Reporting.TextBox()
        Me.TextBox23 = New Telerik.Reporting.TextBox()
        Me.Shape2 = New Telerik.Reporting.Shape()
        Me.PageFooterSection1 = New Telerik.Reporting.PageFooterSection()
        Me.pageInfoTextBox = New Telerik.Reporting.TextBox()
        Me.TextBox29 = New Telerik.Reporting.TextBox()
        Me.ReportHeaderSection1 = New Telerik.Reporting.ReportHeaderSection()
        Me.txtZalsanex = New Telerik.Reporting.TextBox()
        Me.TextBox1 = New Telerik.Reporting.TextBox()
        Me.Shape1 = New Telerik.Reporting.Shape()
        Me.TextBox2 = New Telerik.Reporting.TextBox()
        Me.TextBox3 = New Telerik.Reporting.TextBox()
        Me.txtTitulo = New Telerik.Reporting.TextBox()
        Me.Shape3 = New Telerik.Reporting.Shape()
        Me.TextBox4 = New Telerik.Reporting.TextBox()
        Me.TextBox5 = New Telerik.Reporting.TextBox()
        Me.Group1 = New Telerik.Reporting.Group()
        Me.GroupFooterSection1 = New Telerik.Reporting.GroupFooterSection()
        Me.GroupHeaderSection1 = New Telerik.Reporting.GroupHeaderSection()
        Me.TextBox7 = New Telerik.Reporting.TextBox()
        Me.TextBox6 = New Telerik.Reporting.TextBox()
        Me.TextBox20 = New Telerik.Reporting.TextBox()
        Me.Group2 = New Telerik.Reporting.Group()
        Me.GroupFooterSection2 = New Telerik.Reporting.GroupFooterSection()
        Me.GroupHeaderSection2 = New Telerik.Reporting.GroupHeaderSection()
        Me.TextBox8 = New Telerik.Reporting.TextBox()
        Me.TextBox9 = New Telerik.Reporting.TextBox()
        Me.TextBox21 = New Telerik.Reporting.TextBox()
        CType(Me, ISupportInitialize).BeginInit()
        '
        'DetailSection1
        '
        Me.DetailSection1.Height = New Unit(2.5468897819519043, UnitType.Cm)
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox14, Me.TextBox13, Me.TextBox12, Me.TextBox11, Me.TextBox10, Me.TextBox15, Me.TextBox16, Me.TextBox17, Me.TextBox18, Me.TextBox19, Me.TextBox22, Me.TextBox23, Me.Shape2})
        Me.DetailSection1.Name = "DetailSection1"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New PointU(New Unit(8.300000190734863, UnitType.Cm), New Unit(1.446890115737915, UnitType.Cm))
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New SizeU(New Unit(2.6735448837280273, UnitType.Cm), New Unit(0.5, UnitType.Cm))
        Me.TextBox14.Style.Color = System.Drawing.Color.MidnightBlue
        Me.TextBox14.Value = "=Tipo() + "":"""
        '
        'TextBox13
        '
        Me.TextBox13.Location = New PointU(New Unit(11.315873146057129, UnitType.Cm), New Unit(1.446890115737915, UnitType.Cm))
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New SizeU(New Unit(4.373544216156006, UnitType.Cm), New Unit(0.5, UnitType.Cm))
        Me.TextBox13.Value = "=Fields.TextoTipo"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New PointU(New Unit(3.626455068588257, UnitType.Cm), New Unit(1.446890115737915, UnitType.Cm))
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New SizeU(New Unit(4.373544216156006, UnitType.Cm), New Unit(0.5, UnitType.Cm))
        Me.TextBox12.Value = "=Fields.TextoClase"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New PointU(New Unit(0.7814813256263733, UnitType.Cm), New Unit(1.446890115737915, UnitType.Cm))
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New SizeU(New Unit(2.6735448837280273, UnitType.Cm), New Unit(0.5, UnitType.Cm))
        Me.TextBox11.Style.Color = System.Drawing.Color.MidnightBlue
        Me.TextBox11.Value = "=Clase() + "":"""
        '
        'TextBox10
        '
        Me.TextBox10.Location = New PointU(New Unit(0.37546148896217346, UnitType.Cm), New Unit(0.7590593695640564, UnitType.Cm))
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New SizeU(New Unit(15.996496200561523, UnitType.Cm), New Unit(0.6000006198883057, UnitType.Cm))
        Me.TextBox10.Value = "=Fields.detalleControl"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New PointU(New Unit(5.226455211639404, UnitType.Cm), New Unit(0.0531102754175663, UnitType.Cm))
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New SizeU(New Unit(11.14920711517334, UnitType.Cm), New Unit(0.5999998450279236, UnitType.Cm))
        Me.TextBox15.Value = "=Fields.descripcionControl"
        '
        'TextBox16
        '
        Me.TextBox16.Location = New PointU(New Unit(2.9378950595855713, UnitType.Cm), New Unit(0.0531102754175663, UnitType.Cm))
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New SizeU(New Unit(1.1558847427368164, UnitType.Cm), New Unit(0.5999998450279236, UnitType.Cm))
        Me.TextBox16.Value = "=Fields.idControl"
        '
        'TextBox17
        '
        Me.TextBox17.Location = New PointU(New Unit(0.7814813256263733, UnitType.Cm), New Unit(1.9470901489257812, UnitType.Cm))
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New SizeU(New Unit(2.6735448837280273, UnitType.Cm), New Unit(0.5, UnitType.Cm))
        Me.TextBox17.Style.Font.Bold = True
        Me.TextBox17.Value = "=Aplica() + "":"""
        '
        'TextBox18
        '
        Me.TextBox18.Location = New PointU(New Unit(3.626455068588257, UnitType.Cm), New Unit(1.9470901489257812, UnitType.Cm))
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New SizeU(New Unit(1.3999991416931152, UnitType.Cm), New Unit(0.5, UnitType.Cm))
        Me.TextBox18.Value = "=Si() + ""_____"""
        '
        'TextBox19
        '
        Me.TextBox19.Location = New PointU(New Unit(5.026654243469238, UnitType.Cm), New Unit(1.9470901489257812, UnitType.Cm))
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New SizeU(New Unit(1.7997996807098389, UnitType.Cm), New Unit(0.5, UnitType.Cm))
        Me.TextBox19.Value = "=No() + ""_____"""
        '
        'TextBox22
        '
        Me.TextBox22.Location = New PointU(New Unit(0.37546148896217346, UnitType.Cm), New Unit(0.0531102754175663, UnitType.Cm))
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New SizeU(New Unit(2.4978830814361572, UnitType.Cm), New Unit(0.5999998450279236, UnitType.Cm))
        Me.TextBox22.Value = "=Control() + "":"""
        '
        'TextBox23
        '
        Me.TextBox23.Location = New PointU(New Unit(7.117459774017334, UnitType.Cm), New Unit(1.9470901489257812, UnitType.Cm))
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New SizeU(New Unit(4.880753040313721, UnitType.Cm), New Unit(0.5, UnitType.Cm))
        Me.TextBox23.Style.Font.Bold = True
        Me.TextBox23.Value = "=Frecuencia() + "":"""
        '
        'Shape2
        '
        Me.Shape2.Location = New PointU(New Unit(11.9984130859375, UnitType.Cm), New Unit(2.2939789295196533, UnitType.Cm))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.ShapeType = New Telerik.Reporting.Drawing.Shapes.LineShape(Telerik.Reporting.Drawing.Shapes.LineDirection.EW)
        Me.Shape2.Size = New SizeU(New Unit(4.373544216156006, UnitType.Cm), New Unit(0.1531110554933548, UnitType.Cm))
        '
        'PageFooterSection1
        '
        Me.PageFooterSection1.Height = New Unit(0.6000999212265015, UnitType.Cm)
        Me.PageFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.pageInfoTextBox, Me.TextBox29})
        Me.PageFooterSection1.Name = "PageFooterSection1"
        Me.PageFooterSection1.Style.BorderStyle.Top = BorderType.Solid
        '
        'pageInfoTextBox
        '
        Me.pageInfoTextBox.Location = New PointU(New Unit(11.9984130859375, UnitType.Cm), New Unit(0.00010011057747760788, UnitType.Cm))
        Me.pageInfoTextBox.Name = "pageInfoTextBox"
        Me.pageInfoTextBox.Size = New SizeU(New Unit(4.377248764038086, UnitType.Cm), New Unit(0.6000000238418579, UnitType.Cm))
        Me.pageInfoTextBox.Style.TextAlign = HorizontalAlign.Right
        Me.pageInfoTextBox.StyleName = "PageInfo"
        Me.pageInfoTextBox.Value = "=Pagina() + PageNumber"
        '
        'TextBox29
        '
        Me.TextBox29.Location = New PointU(New Unit(0.1562863290309906, UnitType.Cm), New Unit(0.00010011057747760788, UnitType.Cm))
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New SizeU(New Unit(11.499798774719238, UnitType.Cm), New Unit(0.5388886332511902, UnitType.Cm))
        Me.TextBox29.Value = "=Licencia(Parameters.IdEmpresa)"
        '
        'ReportHeaderSection1
        '
        Me.ReportHeaderSection1.Height = New Unit(3.873544931411743, UnitType.Cm)
        Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.txtZalsanex, Me.TextBox1, Me.Shape1, Me.TextBox2, Me.TextBox3, Me.txtTitulo, Me.Shape3, Me.TextBox4, Me.TextBox5})
        Me.ReportHeaderSection1.Name = "ReportHeaderSection1"
        '
        'txtZalsanex
        '
        Me.txtZalsanex.Location = New PointU(New Unit(0.0793650820851326, UnitType.Cm), New Unit(0.30000001192092896, UnitType.Cm))
        Me.txtZalsanex.Name = "txtZalsanex"
        Me.txtZalsanex.Size = New SizeU(New Unit(3.873544692993164, UnitType.Cm), New Unit(0.5388889908790588, UnitType.Cm))
        Me.txtZalsanex.Style.Color = System.Drawing.Color.Blue
        Me.txtZalsanex.Style.Font.Bold = True
        Me.txtZalsanex.Style.Font.Size = New Unit(12.0, UnitType.Point)
        Me.txtZalsanex.Value = "ControlRisk"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New PointU(New Unit(0.0793650820851326, UnitType.Cm), New Unit(0.9878306984901428, UnitType.Cm))
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New SizeU(New Unit(3.873544692993164, UnitType.Cm), New Unit(0.5388887524604797, UnitType.Cm))
        Me.TextBox1.Style.Font.Bold = False
        Me.TextBox1.StyleName = "PageInfo"
        Me.TextBox1.Value = "=NOW().toString(""dd/MM/yyyy"")"
        '
        'Shape1
        '
        Me.Shape1.Location = New PointU(New Unit(0.0793650820851326, UnitType.Cm), New Unit(0.035449739545583725, UnitType.Cm))
        Me.Shape1.Name = "Shape1"
        Me.Shape1.ShapeType = New Telerik.Reporting.Drawing.Shapes.LineShape(Telerik.Reporting.Drawing.Shapes.LineDirection.EW)
        Me.Shape1.Size = New SizeU(New Unit(16.296297073364258, UnitType.Cm), New Unit(0.13227513432502747, UnitType.Cm))
        Me.Shape1.Style.LineWidth = New Unit(2.0, UnitType.Point)
        '
        'TextBox2
        '
        Me.TextBox2.Location = New PointU(New Unit(0.0793650820851326, UnitType.Cm), New Unit(1.6227513551712036, UnitType.Cm))
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New SizeU(New Unit(3.873544692993164, UnitType.Cm), New Unit(0.5388886332511902, UnitType.Cm))
        Me.TextBox2.Value = "=NombreEmpresa() + "":"""
        '
        'TextBox3
        '
        Me.TextBox3.Location = New PointU(New Unit(4.017459869384766, UnitType.Cm), New Unit(1.6227513551712036, UnitType.Cm))
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New SizeU(New Unit(11.922651290893555, UnitType.Cm), New Unit(0.5388886332511902, UnitType.Cm))
        Me.TextBox3.Value = "=NombreEmpresaActual(Parameters.IdEmpresa)"
        '
        'txtTitulo
        '
        Me.txtTitulo.Location = New PointU(New Unit(0.5000000596046448, UnitType.Cm), New Unit(3.1042327880859375, UnitType.Cm))
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New SizeU(New Unit(15.440110206604004, UnitType.Cm), New Unit(0.5388886332511902, UnitType.Cm))
        Me.txtTitulo.Style.Color = System.Drawing.Color.DarkCyan
        Me.txtTitulo.Style.Font.Size = New Unit(12.0, UnitType.Point)
        Me.txtTitulo.Style.TextAlign = HorizontalAlign.Center
        Me.txtTitulo.Value = "=ReporteGuiaParaIdentificarAplicacionControlesPorEscenario()"
        '
        'Shape3
        '
        Me.Shape3.Location = New PointU(New Unit(0.0793650820851326, UnitType.Cm), New Unit(3.659788131713867, UnitType.Cm))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.ShapeType = New Telerik.Reporting.Drawing.Shapes.LineShape(Telerik.Reporting.Drawing.Shapes.LineDirection.EW)
        Me.Shape3.Size = New SizeU(New Unit(16.296297073364258, UnitType.Cm), New Unit(0.13227534294128418, UnitType.Cm))
        Me.Shape3.Style.LineWidth = New Unit(2.0, UnitType.Point)
        '
        'TextBox4
        '
        Me.TextBox4.Location = New PointU(New Unit(4.017459869384766, UnitType.Cm), New Unit(2.310582160949707, UnitType.Cm))
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New SizeU(New Unit(11.922651290893555, UnitType.Cm), New Unit(0.5388886332511902, UnitType.Cm))
        Me.TextBox4.Value = "=NombreEstudioActual(Parameters.IdEstudio)"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New PointU(New Unit(0.0793650820851326, UnitType.Cm), New Unit(2.310582160949707, UnitType.Cm))
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New SizeU(New Unit(3.873544692993164, UnitType.Cm), New Unit(0.5388886332511902, UnitType.Cm))
        Me.TextBox5.Value = "=NombreEstudioCompleto() + "":"""
        '
        'Group1
        '
        Me.Group1.GroupFooter = Me.GroupFooterSection1
        Me.Group1.GroupHeader = Me.GroupHeaderSection1
        Me.Group1.Grouping.AddRange(New Telerik.Reporting.Data.Grouping() {New Telerik.Reporting.Data.Grouping("=Fields.idEscenario")})
        '
        'GroupFooterSection1
        '
        Me.GroupFooterSection1.Height = New Unit(0.13227513432502747, UnitType.Cm)
        Me.GroupFooterSection1.Name = "GroupFooterSection1"
        '
        'GroupHeaderSection1
        '
        Me.GroupHeaderSection1.Height = New Unit(0.6264552474021912, UnitType.Cm)
        Me.GroupHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox7, Me.TextBox6, Me.TextBox20})
        Me.GroupHeaderSection1.Name = "GroupHeaderSection1"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New PointU(New Unit(4.017459869384766, UnitType.Cm), New Unit(0.0, UnitType.Cm))
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New SizeU(New Unit(12.35820198059082, UnitType.Cm), New Unit(0.5999998450279236, UnitType.Cm))
        Me.TextBox7.Style.Font.Bold = True
        Me.TextBox7.Style.Font.Size = New Unit(12.0, UnitType.Point)
        Me.TextBox7.Value = "=Fields.descripcionEscenario"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New PointU(New Unit(2.926455020904541, UnitType.Cm), New Unit(0.026455026119947433, UnitType.Cm))
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New SizeU(New Unit(1.0264546871185303, UnitType.Cm), New Unit(0.6000002026557922, UnitType.Cm))
        Me.TextBox6.Style.Font.Bold = True
        Me.TextBox6.Style.Font.Size = New Unit(12.0, UnitType.Point)
        Me.TextBox6.Value = "=Fields.idEscenario"
        '
        'TextBox20
        '
        Me.TextBox20.Location = New PointU(New Unit(0.5000000596046448, UnitType.Cm), New Unit(0.0, UnitType.Cm))
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New SizeU(New Unit(2.373344659805298, UnitType.Cm), New Unit(0.6000002026557922, UnitType.Cm))
        Me.TextBox20.Style.Font.Bold = True
        Me.TextBox20.Style.Font.Size = New Unit(12.0, UnitType.Point)
        Me.TextBox20.Value = "=Escenario() + "":"""
        '
        'Group2
        '
        Me.Group2.GroupFooter = Me.GroupFooterSection2
        Me.Group2.GroupHeader = Me.GroupHeaderSection2
        Me.Group2.Grouping.AddRange(New Telerik.Reporting.Data.Grouping() {New Telerik.Reporting.Data.Grouping("=Fields.idAmenaza")})
        '
        'GroupFooterSection2
        '
        Me.GroupFooterSection2.Height = New Unit(0.13227513432502747, UnitType.Cm)
        Me.GroupFooterSection2.Name = "GroupFooterSection2"
        '
        'GroupHeaderSection2
        '
        Me.GroupHeaderSection2.Height = New Unit(0.6531100869178772, UnitType.Cm)
        Me.GroupHeaderSection2.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox8, Me.TextBox9, Me.TextBox21})
        Me.GroupHeaderSection2.Name = "GroupHeaderSection2"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New PointU(New Unit(3.626455068588257, UnitType.Cm), New Unit(0.0531102754175663, UnitType.Cm))
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New SizeU(New Unit(1.0468897819519043, UnitType.Cm), New Unit(0.5999998450279236, UnitType.Cm))
        Me.TextBox8.Style.Font.Bold = True
        Me.TextBox8.Value = "=Fields.idAmenaza"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New PointU(New Unit(4.726455211639404, UnitType.Cm), New Unit(0.0531102754175663, UnitType.Cm))
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New SizeU(New Unit(11.649205207824707, UnitType.Cm), New Unit(0.5999998450279236, UnitType.Cm))
        Me.TextBox9.Style.Font.Bold = True
        Me.TextBox9.Value = "=Fields.descripcionAmenaza"
        '
        'TextBox21
        '
        Me.TextBox21.Location = New PointU(New Unit(1.0015869140625, UnitType.Cm), New Unit(0.00010011057747760788, UnitType.Cm))
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New SizeU(New Unit(2.5717580318450928, UnitType.Cm), New Unit(0.5999998450279236, UnitType.Cm))
        Me.TextBox21.Style.Font.Bold = True
        Me.TextBox21.Value = "=Amenaza() + "":"""
        '
        'ReporteGuiaParaIdentificarAplicacionControlesPorEscenarios
        '
        Me.Groups.AddRange(New Telerik.Reporting.Group() {Me.Group1, Me.Group2})
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.GroupHeaderSection1, Me.GroupFooterSection1, Me.GroupHeaderSection2, Me.GroupFooterSection2, Me.DetailSection1, Me.PageFooterSection1, Me.ReportHeaderSection1})
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins.Bottom = New Unit(2.539682626724243, UnitType.Cm)
        Me.PageSettings.Margins.Left = New Unit(2.539682626724243, UnitType.Cm)
        Me.PageSettings.Margins.Right = New Unit(2.539682626724243, UnitType.Cm)
        Me.PageSettings.Margins.Top = New Unit(2.539682626724243, UnitType.Cm)
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Letter
        ReportParameter1.Name = "IdEmpresa"
        ReportParameter1.Type = Telerik.Reporting.ReportParameterType.[Integer]
        ReportParameter2.Name = "IdEstudio"
        ReportParameter2.Type = Telerik.Reporting.ReportParameterType.[Integer]
        Me.ReportParameters.Add(ReportParameter1)
        Me.ReportParameters.Add(ReportParameter2)
        Me.Style.BackgroundColor = System.Drawing.Color.White
        Me.Width = New Unit(16.481382369995117, UnitType.Cm)
        CType(Me, ISupportInitialize).EndInit()
    End Sub

    Public Sub New()
        InitializeComponent()
        ' Leaving DataSource empty makes Telerik raise NeedDataSource, so each render runs the
        ' query again.
        Me.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Set this before rendering. NeedDataSource reads the field, while the header and footer get
    ''' the same id through Parameters.IdEmpresa.
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The setter keeps the field and the report parameter equal. The field feeds the data
            ' query, and the parameter feeds the header and footer expressions.
            Me.InicializarEmpresa(value)
            Me._idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' The parameter is found by name, so this works only after InitializeComponent has added
        ' IdEmpresa to ReportParameters, and the constructor runs that first.
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Text box expressions call this by name, so it must stay Public Shared. No return type is
    ''' declared, so it returns Object. Only row 0 is read, so an id with no company row makes the
    ''' expression fail.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim PConfiguracionEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa
        Dim empresaObtenida As DsEmpresa
        ' The service is looked up through the locator on each call. The text box that calls this
        ' sits in the report header, so that is once per render.
        PConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        empresaObtenida = PConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        Return empresaObtenida.tblEmpresa(0).nombreEmpresa
    End Function
    ''' <summary>
    ''' These label functions are called by name from text box expressions, which append ":" or
    ''' "_____". Renaming one breaks its text box at render time.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function
    Public Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function
    ''' <summary>
    ''' Mirrors IdEmpresa: the parameter is written first and then the field, so both hold the same
    ''' id for the query and for the TextBox4 expression.
    ''' </summary>
    Public Property IdEstudio() As Integer
        Get
            Return Me._idEstudio
        End Get
        Set(ByVal value As Integer)
            Me.InicializarEstudio(value)
            Me._idEstudio = value
        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        ' Found by name, as for IdEmpresa, so the name must match the parameter added in
        ' InitializeComponent.
        ReportParameters("IdEstudio").Value = IdEstudio
    End Sub
    ''' <summary>
    ''' Called by name from an expression. Only row 0 of TblEstudio is read, so an unknown study id
    ''' makes the expression fail.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim estudio As DsEstudio
        ' Study data comes from a different service than the company name, and it is resolved the
        ' same way on every call.
        Dim ServicioEstudio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        estudio = ServicioEstudio.CargarEstudio(IdEstudio)
        Return estudio.TblEstudio(0).nombreEstudio
    End Function

    Public Shared Function ReporteGuiaParaIdentificarAplicacionControlesPorEscenario() As String
        Return My.Resources.Idioma.ReporteGuiaParaIdentificarAplicacionControlesPorEscenario
    End Function

    Public Shared Function Tipo() As String
        Return My.Resources.Idioma.Tipo
    End Function
    Public Shared Function Clase() As String
        Return My.Resources.Idioma.Clase
    End Function
    Public Shared Function Aplica() As String
        Return My.Resources.Idioma.Aplica
    End Function
    ''' <summary>
    ''' TextBox18 and TextBox19 append five underscores to the Si and No labels, which prints a
    ''' blank after each.
    ''' </summary>
    Public Shared Function Si() As String
        Return My.Resources.Idioma.Si
    End Function
    Public Shared Function No() As String
        Return My.Resources.Idioma.No
    End Function
    ''' <summary>
    ''' Returns the FrecuenciaOcurrencia resource. TextBox23 calls it as Frecuencia() and adds a
    ''' colon.
    ''' </summary>
    Public Shared Function Frecuencia() As String
        Return My.Resources.Idioma.FrecuenciaOcurrencia
    End Function

    ''' <summary>
    ''' Rows are loaded with the IdEmpresa and IdEstudio properties, not the report parameters. A
    ''' caller that sets only the parameters queries with zero ids.
    ''' </summary>
    Private Sub ReporteGuiaParaIdentificarAplicacionControlesPorEscenarios_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim _ServicioDao As IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        Dim database As IDataBase
        Dim Table As DataTable
        ' DataSource is set on this processing instance, not on the report definition. The
        ' definition keeps Nothing, so the next render raises NeedDataSource again.
        Dim processingReport As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)
        database = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' The table name and DataMember must both be "Table". Merge copies only the first table of
        ' the returned set.
        Table = New DataTable("Table")
        ' Merging into the empty table takes the columns of the source table along with its rows.
        ' If the returned set has no tables, Tables(0) throws and the render fails.
        Table.Merge(_ServicioDao.ReporteGuiaParaIdentificarAplicacionControlesPorEscenarios(Me.IdEmpresa, Me.IdEstudio).Tables(0))
        processingReport.DataMember = "Table"
        processingReport.DataSource = Table
    End Sub

    ''' <summary>
    ''' Label for the idAmenaza group header, shown by TextBox21 with a colon.
    ''' </summary>
    Public Shared Function Amenaza() As String
        Return My.Resources.Idioma.Amenaza
    End Function

    ''' <summary>
    ''' Label for the first line of each detail block, shown before idControl.
    ''' </summary>
    Public Shared Function Control() As String
        Return My.Resources.Idioma.Control
    End Function

    ''' <summary>
    ''' Label for the idEscenario group header, shown by TextBox20.
    ''' </summary>
    Public Shared Function Escenario() As String
        Return My.Resources.Idioma.Escenario
    End Function

    ''' <summary>
    ''' Builds "ControlRisk®, " then the Licencia text and the company name. The name comes from
    ''' column nombreEmpresa in the first row of the licence query, so a company with no licence row
    ''' makes the footer fail.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim ConfiguracionEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa
        ' The DAO is created directly here, unlike the locator lookups elsewhere in this class.
        Dim Dao As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim DsConvenioEmpresa As DataSet

        ConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        DsConvenioEmpresa = Dao.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & DsConvenioEmpresa.Tables(0).Rows(0)("nombreEmpresa")
    End Function

End Class
