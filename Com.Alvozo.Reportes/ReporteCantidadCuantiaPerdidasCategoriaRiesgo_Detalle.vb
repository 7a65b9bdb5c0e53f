Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Imports Com.Alvozo.AccesoDatosImpl.RERO
Imports System.Data.Common
Imports Com.Alvozo.Reportes.My.Resources

''' <summary>
''' Loss events grouped by idCategoriaRiesgo. Each group footer counts idEventoOperativo values and
''' sums only cuantiaMonedaLegal, so foreign-currency amounts never enter the total. For example,
''' local amounts 1000.5 and 250 print as 1,250.50.
''' </summary>
Public Class ReporteCantidadCuantiaPerdidasCategoriaRiesgo_Detalle
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' One detail band renders per event row, stacking labelled fields over 7.9 cm: event id and
    ''' description, free-text detail, start, end, discovery and booking dates, currency and
    ''' amounts, loss type, line, area, office and zone. Each caption box shows a label function's
    ''' result with ':' appended.
    ''' </summary>
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    ''' <summary>
    ''' Holds the page number (Pagina() + PageNumber) and the licence line that Licencia builds from
    ''' Parameters.IdEmpresa. Both are evaluated again on each page.
    ''' </summary>
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
    ''' <summary>
    ''' Printed once at the top: logo, company caption and name, module, today's date, title and
    ''' period. The name comes from NombreEmpresaActual(Parameters.IdEmpresa), so the parameter must
    ''' hold a valid company id before rendering.
    ''' </summary>
    Friend WithEvents ReportHeaderSection1 As Telerik.Reporting.ReportHeaderSection
    Friend WithEvents txtTitulo As Telerik.Reporting.TextBox
    Friend WithEvents TextBox3 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox2 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox7 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox11 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox12 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Groups rows by Fields.idCategoriaRiesgo. Its header shows the category id and description,
    ''' and its footer carries the per-group event count and local-currency total.
    ''' </summary>
    Friend WithEvents Group1 As Telerik.Reporting.Group
    Friend WithEvents GroupFooterSection1 As Telerik.Reporting.GroupFooterSection
    Friend WithEvents GroupHeaderSection1 As Telerik.Reporting.GroupHeaderSection
    ''' <summary>
    ''' Shows the event id in bold beside the caption from EventoOperativo(), with the event
    ''' description in TextBox5 to its right.
    ''' </summary>
    Friend WithEvents TextBox4 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox5 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox6 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox9 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox10 As Telerik.Reporting.TextBox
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
    Friend WithEvents TextBox35 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox36 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox37 As Telerik.Reporting.TextBox
    Friend WithEvents pageInfoTextBox As Telerik.Reporting.TextBox
    Friend WithEvents TextBox34 As Telerik.Reporting.TextBox
    Friend WithEvents txtTotalEventos As Telerik.Reporting.TextBox
    Friend WithEvents TextBox38 As Telerik.Reporting.TextBox
    Friend WithEvents txtTotalCuantia As Telerik.Reporting.TextBox
    Friend WithEvents TextBox39 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox40 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox41 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' The layout gives it no image. NeedDataSource assigns the company logo, and ScaleProportional
    ''' fits it inside the 3 × 1.9 cm box without stretching.
    ''' </summary>
    Friend WithEvents picLogo As Telerik.Reporting.PictureBox
    ''' <summary>
    ''' Shows the company caption. TextBox42 beside it calls NombreEmpresaActual, which asks the
    ''' company service for the name on each render.
    ''' </summary>
    Friend WithEvents TextBox8 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox42 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox43 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' No layout expression fills this box. NeedDataSource writes the period text into it, so it
    ''' stays blank if that handler does not run.
    ''' </summary>
    Friend WithEvents txtPeriodo As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Prints the current date at render time, formatted as dd/MM/yyyy, not a date from the event
    ''' data.
    ''' </summary>
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox

    ''' <summary>
    ''' Required method for telerik Reporting designer support -
    ''' do not change the code in this method
    ''' </summary>
    Private Sub InitializeComponent()
        Dim idEmpresaParameter As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter()
        Me.DetailSection1 = New Telerik.Reporting.DetailSection()
        Me.TextBox4 = New Telerik.Reporting.TextBox()
        Me.TextBox5 = New Telerik.Reporting.TextBox()
        Me.TextBox6 = New Telerik.Reporting.TextBox()
        Me.TextBox9 = New Telerik.Reporting.TextBox()
        Me.TextBox10 = New Telerik.Reporting.TextBox()
        Me.TextBox13 = New Telerik.Reporting.TextBox()
        Me.TextBox14 = New Telerik.Reporting.TextBox()
        Me.TextBox15 = New Telerik.Reporting.TextBox()
        Me.TextBox16 = New Telerik.Reporting.TextBox()
        Me.TextBox17 = New Telerik.Reporting.TextBox()
        Me.TextBox18 = New Telerik.Reporting.TextBox()
        Me.TextBox19 = New Telerik.Reporting.TextBox()
        Me.TextBox20 = New Telerik.Reporting.TextBox()
        Me.TextBox21 = New Telerik.Reporting.TextBox()
        Me.TextBox22 = New Telerik.Reporting.TextBox()
        Me.TextBox23 = New Telerik.Reporting.TextBox()
        Me.TextBox24 = New Telerik.Reporting.TextBox()
        Me.TextBox25 = New Telerik.Reporting.TextBox()
        Me.TextBox26 = New Telerik.Reporting.TextBox()
        Me.TextBox27 = New Telerik.Reporting.TextBox()
        Me.TextBox28 = New Telerik.Reporting.TextBox()
        Me.TextBox29 = New Telerik.Reporting.TextBox()
        Me.TextBox30 = New Telerik.Reporting.TextBox()
        Me.TextBox31 = New Telerik.Reporting.TextBox()
        Me.TextBox32 = New Telerik.Reporting.TextBox()
        Me.TextBox33 = New Telerik.Reporting.TextBox()
        Me.TextBox35 = New Telerik.Reporting.TextBox()
        Me.TextBox36 = New Telerik.Reporting.TextBox()
        Me.TextBox37 = New Telerik.Reporting.TextBox()
        Me.TextBox40 = New Telerik.Reporting.TextBox()
        Me.TextBox41 = New Telerik.Reporting.TextBox()
        Me.PageFooterSection1 = New Telerik.Reporting.PageFooterSection()
        Me.pageInfoTextBox = New Telerik.Reporting.TextBox()
        Me.TextBox39 = New Telerik.Reporting.TextBox()
        Me.ReportHeaderSection1 = New Telerik.Reporting.ReportHeaderSection()
        Me.TextBox3 = New Telerik.Reporting.TextBox()
        Me.TextBox2 = New Telerik.Reporting.TextBox()
        Me.txtTitulo = New Telerik.Reporting.TextBox()
        Me.picLogo = New Telerik.Reporting.PictureBox()
        Me.TextBox8 = New Telerik.Reporting.TextBox()
        Me.TextBox42 = New Telerik.Reporting.TextBox()
        Me.TextBox43 = New Telerik.Reporting.TextBox()
        Me.txtPeriodo = New Telerik.Reporting.TextBox()
        Me.TextBox7 = New Telerik.Reporting.TextBox()
        Me.TextBox11 = New Telerik.Reporting.TextBox()
        Me.TextBox12 = New Telerik.Reporting.TextBox()
        Me.Group1 = New Telerik.Reporting.Group()
        Me.GroupFooterSection1 = New Telerik.Reporting.GroupFooterSection()
        Me.TextBox34 = New Telerik.Reporting.TextBox()
        Me.txtTotalEventos = New Telerik.Reporting.TextBox()
        Me.TextBox38 = New Telerik.Reporting.TextBox()
        Me.txtTotalCuantia = New Telerik.Reporting.TextBox()
        Me.GroupHeaderSection1 = New Telerik.Reporting.GroupHeaderSection()
        Me.TextBox1 = New Telerik.Reporting.TextBox()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'DetailSection1
        '
        Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(7.89999914169312R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox4, Me.TextBox5, Me.TextBox6, Me.TextBox9, Me.TextBox10, Me.TextBox13, Me.TextBox14, Me.TextBox15, Me.TextBox16, Me.TextBox17, Me.TextBox18, Me.TextBox19, Me.TextBox20, Me.TextBox21, Me.TextBox22, Me.TextBox23, Me.TextBox24, Me.TextBox25, Me.TextBox26, Me.TextBox27, Me.TextBox28, Me.TextBox29, Me.TextBox30, Me.TextBox31, Me.TextBox32, Me.TextBox33, Me.TextBox35, Me.TextBox36, Me.TextBox37, Me.TextBox40, Me.TextBox41})
        Me.DetailSection1.Name = "DetailSection1"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(4.342999935150146R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.25785183906555R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.626555025577545R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox4.Style.Font.Bold = True
        Me.TextBox4.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox4.Value = "=Fields.idEventoOperativo"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.60105228424072R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.000100110577477608R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(11.9861488342285R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.626454949378967R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox5.Style.Font.Bold = True
        Me.TextBox5.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox5.Value = "=Fields.descripcionEvento"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0265551377087831R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.33194589614868R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.599999845027924R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox6.Style.Font.Bold = True
        Me.TextBox6.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox6.Value = "=EventoOperativo() + "":"""
        '
        'TextBox9
        '
        Me.TextBox9.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.02645492553711R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.60085153579712R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.600000023841858R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox9.Style.Color = System.Drawing.Color.DarkBlue
        Me.TextBox9.Style.Font.Bold = False
        Me.TextBox9.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox9.Value = "=Inicio() + "":"""
        '
        'TextBox10
        '
        Me.TextBox10.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.60105323791504R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.02645492553711R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.07594394683838R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.600000023841858R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox10.Style.Font.Bold = False
        Me.TextBox10.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox10.Value = "=MostrarFechaSinHora(Fields.fechaInicio)"
        '
        'TextBox13
        '
        Me.TextBox13.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(13.6208353042603R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.02645492553711R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.9663667678833R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.600000023841858R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox13.Style.Font.Bold = False
        Me.TextBox13.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox13.Value = "=MostrarFechaSinHora(Fields.fechaFin)"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(9.67719745635986R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.02645492553711R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.94343709945679R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.600000023841858R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox14.Style.Color = System.Drawing.Color.DarkBlue
        Me.TextBox14.Style.Font.Bold = False
        Me.TextBox14.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox14.Value = "=Fin() + "":"""
        '
        'TextBox15
        '
        Me.TextBox15.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.60105323791504R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.62665486335754R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.07594418525696R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.799601137638092R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox15.Style.Font.Bold = False
        Me.TextBox15.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox15.Value = "=MostrarFechaSinHora(Fields.fechaDescubrimiento)"
        '
        'TextBox16
        '
        Me.TextBox16.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.62665486335754R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.60085248947144R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.799601137638092R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox16.Style.Color = System.Drawing.Color.DarkBlue
        Me.TextBox16.Style.Font.Bold = False
        Me.TextBox16.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox16.Value = "=Descubrimiento() + "":"""
        '
        'TextBox17
        '
        Me.TextBox17.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(9.67719745635986R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.62665486335754R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.94343781471252R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.799601137638092R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox17.Style.Color = System.Drawing.Color.DarkBlue
        Me.TextBox17.Style.Font.Bold = False
        Me.TextBox17.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox17.Value = "=Contabilizacion() + "":"""
        '
        'TextBox18
        '
        Me.TextBox18.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(13.6208353042603R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.62665486335754R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.9663667678833R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.799601137638092R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox18.Style.Font.Bold = False
        Me.TextBox18.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox18.Value = "=MostrarFechaSinHora(Fields.fechaContabilizacion)"
        '
        'TextBox19
        '
        Me.TextBox19.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.60105323791504R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.42645525932312R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.07594394683838R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.600000023841858R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox19.Style.Font.Bold = False
        Me.TextBox19.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox19.Value = "=Fields.nombreDivisa"
        '
        'TextBox20
        '
        Me.TextBox20.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.000100110577477608R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.42645525932312R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.60075187683105R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.600000023841858R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox20.Style.Color = System.Drawing.Color.DarkBlue
        Me.TextBox20.Style.Font.Bold = False
        Me.TextBox20.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox20.Value = "=Divisa() + "":"""
        '
        'TextBox21
        '
        Me.TextBox21.Format = "{0:N2}"
        Me.TextBox21.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(9.67719745635986R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.42645525932312R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.94343638420105R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.600000023841858R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox21.Style.Font.Bold = False
        Me.TextBox21.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox21.Value = "=Fields.cuantiaMonedaExtranjera"
        '
        'TextBox22
        '
        Me.TextBox22.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.000100110577477608R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(4.02665519714355R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.60075187683105R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.600000023841858R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox22.Style.Color = System.Drawing.Color.DarkBlue
        Me.TextBox22.Style.Font.Bold = False
        Me.TextBox22.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox22.Value = "=CuantiaML() + "":"""
        '
        'TextBox23
        '
        Me.TextBox23.Format = "{0:N2}"
        Me.TextBox23.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.60105323791504R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(4.02665519714355R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.07594418525696R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.600000023841858R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox23.Style.Font.Bold = False
        Me.TextBox23.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox23.Value = "=Fields.cuantiaMonedaLegal"
        '
        'TextBox24
        '
        Me.TextBox24.Format = "{0:N2}"
        Me.TextBox24.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(13.6208353042603R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(4.02665519714355R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.96636629104614R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.600000023841858R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox24.Style.Font.Bold = False
        Me.TextBox24.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox24.Value = "=Fields.cuantiaRecuperada"
        '
        'TextBox25
        '
        Me.TextBox25.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(9.67719745635986R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(4.02665519714355R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.94343781471252R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.600000023841858R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox25.Style.Color = System.Drawing.Color.DarkBlue
        Me.TextBox25.Style.Font.Bold = False
        Me.TextBox25.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox25.Value = "=CuantiaRecuperada() + "":"""
        '
        'TextBox26
        '
        Me.TextBox26.Format = "{0:N2}"
        Me.TextBox26.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.60105323791504R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(4.62685537338257R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.07594418525696R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.600000023841858R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox26.Style.Font.Bold = False
        Me.TextBox26.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox26.Value = "=Fields.cuantiaRecuperadaPorSeguro"
        '
        'TextBox27
        '
        Me.TextBox27.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.000100110577477608R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(4.62685537338257R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.60075187683105R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.600000023841858R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox27.Style.Color = System.Drawing.Color.DarkBlue
        Me.TextBox27.Style.Font.Bold = False
        Me.TextBox27.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox27.Value = "=CuantiaRecuperadaPorSeguro() + "":"""
        '
        'TextBox28
        '
        Me.TextBox28.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.000100110577477608R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(5.82725524902344R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.331845760345459R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.600000023841858R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox28.Style.Color = System.Drawing.Color.DarkBlue
        Me.TextBox28.Style.Font.Bold = False
        Me.TextBox28.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox28.Value = "=LineaOperativa() + "":"""
        '
        'TextBox29
        '
        Me.TextBox29.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(4.343000411987305R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(5.82725524902344R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(14.2442007064819R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.600000023841858R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox29.Style.Font.Bold = False
        Me.TextBox29.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox29.Value = "=Fields.nombreLinea"
        '
        'TextBox30
        '
        Me.TextBox30.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(4.3429999351501465R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(5.22705554962158R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(14.2442007064819R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.600000023841858R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox30.Style.Font.Bold = False
        Me.TextBox30.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox30.Value = "=Fields.descripcionTipo"
        '
        'TextBox31
        '
        Me.TextBox31.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.000100110577477608R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(5.22705554962158R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.331845760345459R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.600000023841858R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox31.Style.Color = System.Drawing.Color.DarkBlue
        Me.TextBox31.Style.Font.Bold = False
        Me.TextBox31.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox31.Value = "=TipoPerdida() + "":"""
        '
        'TextBox32
        '
        Me.TextBox32.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.000100110577477608R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(7.02765655517578R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.331845760345459R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.872142553329468R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox32.Style.Color = System.Drawing.Color.DarkBlue
        Me.TextBox32.Style.Font.Bold = False
        Me.TextBox32.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox32.Value = "=Zona() + "":"""
        '
        'TextBox33
        '
        Me.TextBox33.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(4.332145690917969R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(7.02765655517578R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(14.255054473877R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.872142553329468R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox33.Style.Font.Bold = False
        Me.TextBox33.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox33.Value = "=Fields.nombreZona"
        '
        'TextBox35
        '
        Me.TextBox35.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(9.67719745635986R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(6.42745590209961R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(8.91000461578369R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.600000023841858R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox35.Style.Font.Bold = False
        Me.TextBox35.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox35.Value = "=Fields.nombreOficina"
        '
        'TextBox36
        '
        Me.TextBox36.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(4.332145690917969R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(6.42745590209961R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(5.34485149383545R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.600000023841858R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox36.Style.Font.Bold = False
        Me.TextBox36.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox36.Value = "=Fields.nombreArea"
        '
        'TextBox37
        '
        Me.TextBox37.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.000100110577477608R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(6.42745590209961R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.331845760345459R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.600000023841858R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox37.Style.Color = System.Drawing.Color.DarkBlue
        Me.TextBox37.Style.Font.Bold = False
        Me.TextBox37.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox37.Value = "=AreaOrganizacional() + "":"""
        '
        'TextBox40
        '
        Me.TextBox40.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.22695517539978R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(18.5872020721436R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.799299418926239R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox40.Value = "=Fields.detalleEvento"
        '
        'TextBox41
        '
        Me.TextBox41.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.626755177974701R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.331945896148682R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.599999845027924R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox41.Style.Font.Bold = True
        Me.TextBox41.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox41.Value = "=Descripcion() + "":"""
        '
        'PageFooterSection1
        '
        Me.PageFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.865637600421906R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.pageInfoTextBox, Me.TextBox39})
        Me.PageFooterSection1.Name = "PageFooterSection1"
        Me.PageFooterSection1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
        '
        'pageInfoTextBox
        '
        Me.pageInfoTextBox.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(13.6208353042603R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.000100110577477608R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.pageInfoTextBox.Name = "pageInfoTextBox"
        Me.pageInfoTextBox.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.96636629104614R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.865436732769012R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.pageInfoTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.pageInfoTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.pageInfoTextBox.StyleName = "PageInfo"
        Me.pageInfoTextBox.Value = "=Pagina() + PageNumber"
        '
        'TextBox39
        '
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(13.620635032653809R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.865536451339722R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox39.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox39.Value = "=Licencia(Parameters.IdEmpresa)"
        '
        'ReportHeaderSection1
        '
        Me.ReportHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(3.36811947822571R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox3, Me.TextBox2, Me.txtTitulo, Me.picLogo, Me.TextBox8, Me.TextBox42, Me.TextBox43, Me.txtPeriodo, Me.TextBox1})
        Me.ReportHeaderSection1.Name = "ReportHeaderSection1"
        Me.ReportHeaderSection1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
        Me.ReportHeaderSection1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
        Me.ReportHeaderSection1.Style.BorderWidth.Bottom = New Telerik.Reporting.Drawing.Unit(1R, Telerik.Reporting.Drawing.UnitType.Point)
        '
        'TextBox3
        '
        Me.TextBox3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.60105323791504R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.893286883831024R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(11.9861478805542R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.53888863325119R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox3.Value = "=modRero() "
        '
        'TextBox2
        '
        Me.TextBox2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.000200033187866R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.893286883831024R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.60065126419067R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.53888863325119R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox2.Style.Font.Bold = True
        Me.TextBox2.Value = "=Modulo() + "":"""
        '
        'txtTitulo
        '
        Me.txtTitulo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.90020000934601R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(18.5872020721436R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.928830146789551R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
        Me.txtTitulo.Style.Color = System.Drawing.Color.DarkCyan
        Me.txtTitulo.Style.Font.Bold = True
        Me.txtTitulo.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.txtTitulo.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtTitulo.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtTitulo.Value = "=CantidadCuantiaPerdidaCategoria()"
        '
        'picLogo
        '
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.89999997615814R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.picLogo.Sizing = Telerik.Reporting.Drawing.ImageSizeMode.ScaleProportional
        '
        'TextBox8
        '
        Me.TextBox8.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.000200033187866R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00009990874241339R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.60065126419067R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.892987132072449R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox8.Style.Font.Bold = True
        Me.TextBox8.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox8.Value = "=NombreEmpresa() + "":"""
        '
        'TextBox42
        '
        Me.TextBox42.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.60105323791504R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00009990874241339R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(11.9861478805542R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.892987132072449R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox42.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox42.Value = "=NombreEmpresaActual(Parameters.IdEmpresa)"
        '
        'TextBox43
        '
        Me.TextBox43.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.000100110577477608R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.82923054695129R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.99989986419678R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.53888863325119R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox43.Style.Font.Bold = True
        Me.TextBox43.Value = "=Periodo() + "":"""
        '
        'txtPeriodo
        '
        Me.txtPeriodo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.000200033187866R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.82923054695129R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtPeriodo.Name = "txtPeriodo"
        Me.txtPeriodo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.67679738998413R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.53888863325119R, Telerik.Reporting.Drawing.UnitType.Cm))
        '
        'TextBox7
        '
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.331945896148682R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.853603720664978R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox7.Style.Font.Bold = True
        Me.TextBox7.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(11R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox7.Value = "=Categoria() + "":"""
        '
        'TextBox11
        '
        Me.TextBox11.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(4.3429999351501465R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.25785183906555R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.853603720664978R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox11.Style.Font.Bold = True
        Me.TextBox11.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(11R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox11.Value = "=Fields.idCategoriaRiesgo"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.60105228424072R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(11.9861488342285R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.853603720664978R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox12.Style.Font.Bold = True
        Me.TextBox12.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(11R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox12.Value = "=Fields.descripcionCategoria"
        '
        'Group1
        '
        Me.Group1.GroupFooter = Me.GroupFooterSection1
        Me.Group1.GroupHeader = Me.GroupHeaderSection1
        Me.Group1.Grouping.AddRange(New Telerik.Reporting.Data.Grouping() {New Telerik.Reporting.Data.Grouping("=Fields.idCategoriaRiesgo")})
        '
        'GroupFooterSection1
        '
        Me.GroupFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(1.01451253890991R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.GroupFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox34, Me.txtTotalEventos, Me.TextBox38, Me.txtTotalCuantia})
        Me.GroupFooterSection1.Name = "GroupFooterSection1"
        Me.GroupFooterSection1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
        '
        'TextBox34
        '
        Me.TextBox34.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(2.5991647243499756R, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.005752881523221731R, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.2111526727676392R, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.3936716616153717R, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox34.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.TextBox34.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.TextBox34.Value = "=TotalCuantia()"
        '
        'txtTotalEventos
        '
        Me.txtTotalEventos.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.7057822942733765R, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.0057525634765625R, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.txtTotalEventos.Name = "txtTotalEventos"
        Me.txtTotalEventos.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.8933032155036926R, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.39367198944091797R, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.txtTotalEventos.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.txtTotalEventos.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.txtTotalEventos.Value = "=Count(Fields.idEventoOperativo)"
        '
        'TextBox38
        '
        Me.TextBox38.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.014309353195130825R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.7057037353515625R, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.39379024505615234R, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox38.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.TextBox38.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.TextBox38.Value = "=TotalEventos()"
        '
        'txtTotalCuantia
        '
        Me.txtTotalCuantia.Format = "{0:N2}"
        Me.txtTotalCuantia.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.810396194458008R, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.005753199104219675R, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.txtTotalCuantia.Name = "txtTotalCuantia"
        Me.txtTotalCuantia.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.5527286529541016R, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.3937508165836334R, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.txtTotalCuantia.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.txtTotalCuantia.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.txtTotalCuantia.Value = "=Sum(Fields.cuantiaMonedaLegal)"
        '
        'GroupHeaderSection1
        '
        Me.GroupHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(0.853703856468201R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.GroupHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox7, Me.TextBox12, Me.TextBox11})
        Me.GroupHeaderSection1.Name = "GroupHeaderSection1"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.000200033187866R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.4323753118515R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.60065126419067R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.46762478351593R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Style.Font.Bold = False
        Me.TextBox1.StyleName = "PageInfo"
        Me.TextBox1.Value = "=NOW().toString(""dd/MM/yyyy"")"
        '
        'ReporteCantidadCuantiaPerdidasCategoriaRiesgo_Detalle
        '
        Me.Groups.AddRange(New Telerik.Reporting.Group() {Me.Group1})
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.GroupHeaderSection1, Me.GroupFooterSection1, Me.DetailSection1, Me.PageFooterSection1, Me.ReportHeaderSection1})
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(2R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(1.5R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(1.5R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(2R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Letter
        idEmpresaParameter.Name = "IdEmpresa"
        idEmpresaParameter.Type = Telerik.Reporting.ReportParameterType.[Integer]
        Me.ReportParameters.Add(idEmpresaParameter)
        Me.Style.BackgroundColor = System.Drawing.Color.White
        Me.Width = New Telerik.Reporting.Drawing.Unit(18.5873012542725R, Telerik.Reporting.Drawing.UnitType.Cm)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' InitializeComponent must run first because it adds the IdEmpresa report parameter that
    ''' InicializarEmpresa later looks up by name.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' Leaving DataSource as Nothing is what lets NeedDataSource run and load the data.
        Me.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Defaults to 0 until the IdEmpresa property is set. LlenarDatos and NeedDataSource pass this
    ''' value straight to their queries.
    ''' </summary>
    Private _idEmpresa As Integer
    '************************************
    '*idempresa.
    '************************************
    Public Property IdEmpresa() As Int32
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Int32)
            ' The parameter is written before the field. Expressions such as
            ' Licencia(Parameters.IdEmpresa) read the parameter, while data loading reads this
            ' property, so both must be set through this setter to stay in step.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property


    '************************************
    '*Asignacion de la empresa 
    '*en los parametros del reporte
    '************************************
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Int32)
        'Param. IdEmpresa.     
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    '************************************
    '*Obtiene el nombre de la empresa actual.
    '************************************
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        ' Called from the header expression with Parameters.IdEmpresa, so it reads the report
        ' parameter, not the _idEmpresa field.
        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = servicio.CargarEmpresa(IdEmpresa)
        ' Uses the first row only and throws if no company matches IdEmpresa. The return type is
        ' Object because no As clause is given.
        Return ds.tblEmpresa(0).nombreEmpresa

    End Function

    ''' <summary>
    ''' The layout expressions call these label functions by name as strings, so renaming one breaks
    ''' its text box only when the report is rendered.
    ''' </summary>
    Public Shared Function Pagina() As String
        ' Each label function reads its text from the Idioma resources at call time, so captions
        ' follow the resource culture in effect when the report renders.
        Return Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return Idioma.NombreEmpresaShort
    End Function

    Public Shared Function Modulo() As String
        Return Idioma.Modulo
    End Function

    Public Shared Function modRero() As String
        Return Idioma.modRero
    End Function

    Public Shared Function Periodo() As String
        Return Idioma.Periodo
    End Function

    Public Shared Function CantidadCuantiaPerdidaCategoria() As String
        Return Idioma.CantidadCuantiaPerdidaCategoria
    End Function

    Public Shared Function EventoOperativo() As String
        Return Idioma.EventoOperativo
    End Function

    Public Shared Function Descripcion() As String
        Return Idioma.Descripcion
    End Function

    Public Shared Function FechaRegistro() As String
        Return Idioma.Fecha
    End Function

    ''' <summary>
    ''' The label combines two resource strings, such as the date word and the start word, joined by
    ''' a space.
    ''' </summary>
    Public Shared Function Inicio() As String
        Return Idioma.Fecha & " " & Idioma.Inicio
    End Function

    Public Shared Function Fin() As String
        ' Fin, Descubrimiento and Contabilizacion build their labels the same way as Inicio. Their
        ' text boxes then append ':', giving the date word, a space, the second word and a colon.
        Return Idioma.Fecha & " " & Idioma.Fin
    End Function

    Public Shared Function CuantiaML() As String
        Return Idioma.CuantiaML
    End Function

    Public Shared Function Id() As String
        Return Idioma.Id
    End Function

    Public Shared Function Categoria() As String
        Return Idioma.CategoriaRiesgo
    End Function

    Public Shared Function Descubrimiento() As String
        Return Idioma.Fecha & " " & Idioma.Descubrimiento
    End Function

    Public Shared Function Contabilizacion() As String
        Return Idioma.Fecha & " " & Idioma.Contabilizacion
    End Function

    Public Shared Function Divisa() As String
        Return Idioma.Divisa
    End Function

    Public Shared Function CuantiaRecuperada() As String
        Return Idioma.CuantiaRecuperada
    End Function

    Public Shared Function CuantiaRecuperadaPorSeguro() As String
        Return Idioma.CuantiaRecuperadaPorSeguro
    End Function

    Public Shared Function TipoPerdida() As String
        Return Idioma.TipoPerdida
    End Function

    Public Shared Function LineaOperativa() As String
        Return Idioma.LineaOperativa
    End Function

    Public Shared Function AreaOrganizacional() As String
        Return Idioma.AreaOrganizacional
    End Function

    Public Shared Function Zona() As String
        Return Idioma.Zona
    End Function

    Public Shared Function TotalEventos() As String
        Return Idioma.TotalEventos
    End Function

    Public Shared Function TotalCuantia() As String
        Return Idioma.TotalCuantia
    End Function

    ''' <summary>
    ''' Returns an empty string unless creadaPorUsuario is True; otherwise it returns the localized
    ''' office label, ": ", and o.
    ''' </summary>
    Public Shared Function MostrarOficina(ByVal o As Object, ByVal creadaPorUsuario As Boolean) As String
        ' With creadaPorUsuario True and o = 12, the result is the office label followed by ":
        ' 12". With False, o is ignored.
        If creadaPorUsuario Then
            Return Idioma.Oficina + ": " & o
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Always formats as day/month/year with the es-CO culture, whatever culture the thread uses.
    ''' </summary>
    Public Shared Function MostrarFechaSinHora(ByVal fecha As DateTime)
        ' A Date.MinValue argument prints as an empty string instead of 01/01/0001. The function
        ' has no As clause, so it returns Object.
        If fecha = Date.MinValue Then
            Return ""
        End If
        ' The fixed format pads day and month to two digits, so day 5 of month 3 prints as 05/03
        ' followed by the four-digit year.
        Return fecha.ToString("dd/MM/yyyy", Globalization.CultureInfo.GetCultureInfo("es-CO"))
    End Function

#Region "fields"
    ''' <summary>
    ''' The report definition starts with no data, so this handler supplies it at processing time;
    ''' it sets DataSource on the processing instance passed as sender, not on Me. Rows come from
    ''' the IdEmpresa property, not from the IdEmpresa report parameter.
    ''' </summary>
    Private Sub ReporteCantidadYCuantiaPorCategoria_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.NeedDataSource
        ' The cast expects the processing report as sender and throws InvalidCastException for
        ' anything else.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)

        'LLENAR TABLA e.EVENTOS OPERATIVOS.
        Dim idsEventosOperativos As DsEventoOperativo = LlenarDatos()
        '1. Crear tabla
        Dim tableEventos As New DataTable("Table")
        ' Merge copies the event rows into a table named "Table", and the DataMember set below
        ' must name that same table. The Fields.* expressions in the layout depend on the column
        ' names of TblEventoOperativo.
        tableEventos.Merge(idsEventosOperativos.TblEventoOperativo)
        '2. Asignar tabla al DataMember del reporte
        processingReport.DataMember = "Table"
        '3. Asignar DataTable al DataSource del reporte
        processingReport.DataSource = tableEventos

        Dim ds As DataSet = LlenarDatos()


        'Periodo
        Dim dao As New Com.Alvozo.AccesoDatosImpl.RERO.DaoCategoriaRiesgoRERO
        ' The period query and the detail rows both use the IdEmpresa property, so they describe
        ' the same company.
        Dim dsPeriodo = dao.PeriodoRERO(IdEmpresa)

        ' Row 0 of the period query holds the start date in column 0 and the end date in column 1.
        ' If no row comes back, this throws. These dates use the current culture's short date
        ' format, unlike the fixed dd/MM/yyyy used for event dates.
        txtPeriodo.Value = Idioma.de & " " & FormatDateTime(dsPeriodo.Tables(0).Rows(0).Item(0), DateFormat.ShortDate) & " " & Idioma.a & " " & FormatDateTime(dsPeriodo.Tables(0).Rows(0).Item(1), DateFormat.ShortDate)

        ' Same lookup as NombreEmpresaActual, but keyed by the IdEmpresa property. The header name
        ' and this logo match only when the property setter kept the parameter in step.
        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds1 As DsEmpresa = servicio.CargarEmpresa(IdEmpresa)
        ' The logo comes from the first company row, and this throws if the company is not found.
        picLogo.Value = ds1.tblEmpresa(0).logo
    End Sub

    Private Function LlenarDatos() As DsEventoOperativo
        ' The DAO comes from the data-access locator, whereas NeedDataSource builds
        ' DaoCategoriaRiesgoRERO directly for the period query. Both receive the same company id.
        Dim dao As IDaoCategoriaRiesgoRERO = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoRERO)

        ' This query returns the detail rows for one company only.
        Dim dsMaximoGrado = dao.ReporteCantidadCuantiaPorCategoriasRiesgo_Detalle(IdEmpresa)
        ' The result is declared as DsEventoOperativo, which NeedDataSource relies on to reach
        ' TblEventoOperativo by name.
        Return dsMaximoGrado

    End Function

    '************************************
    '*Obtiene el mensaje de la licencia 
    '************************************
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dao As New DaoEmpresa
        ' Called by the footer expression with Parameters.IdEmpresa, so the licence text follows
        ' the report parameter rather than the property.
        Dim dsp As DataSet = dao.LicenciaAdquirida(IdEmpresa)
        ' The licence line uses nombreEmpresa from the first licence row and throws if there is
        ' none.
        Return "ControlRisk®, " + Idioma.Licencia + " " & dsp.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
#End Region

End Class
