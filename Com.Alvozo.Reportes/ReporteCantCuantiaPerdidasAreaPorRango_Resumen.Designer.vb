Partial Class ReporteCantCuantiaPerdidasAreaPorRango_Resumen

    'REQUIRED BY THE REPORT DESIGNER
	Friend WithEvents PageHeaderSection1 As Telerik.Reporting.PageHeaderSection
	Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
	Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
	Friend WithEvents ReportHeaderSection1 As Telerik.Reporting.ReportHeaderSection

	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReporteCantCuantiaPerdidasAreaPorRango_Resumen))
		Dim ChartMargins1 As Telerik.Reporting.Charting.Styles.ChartMargins
		Dim ChartMargins2 As Telerik.Reporting.Charting.Styles.ChartMargins
		Dim ChartMarginsTitle1 As Telerik.Reporting.Charting.Styles.ChartMarginsTitle
		Dim Corners1 As Telerik.Reporting.Charting.Styles.Corners
		Dim ChartPaddings2 As Telerik.Reporting.Charting.Styles.ChartPaddings
		Dim ChartMarginsTitle2 As Telerik.Reporting.Charting.Styles.ChartMarginsTitle
		Dim Corners2 As Telerik.Reporting.Charting.Styles.Corners
		Dim ChartPaddings1 As Telerik.Reporting.Charting.Styles.ChartPaddings
		Dim ReportParameter24 As Telerik.Reporting.ReportParameter
		Dim ReportParameter25 As Telerik.Reporting.ReportParameter
		Dim ReportParameter26 As Telerik.Reporting.ReportParameter
		Dim ReportParameter27 As Telerik.Reporting.ReportParameter
		Dim ReportParameter28 As Telerik.Reporting.ReportParameter
		Dim ReportParameter29 As Telerik.Reporting.ReportParameter

		ChartMargins1 = New Telerik.Reporting.Charting.Styles.ChartMargins()
		ChartMargins2 = New Telerik.Reporting.Charting.Styles.ChartMargins()
		ChartMarginsTitle1 = New Telerik.Reporting.Charting.Styles.ChartMarginsTitle()
		Corners1 = New Telerik.Reporting.Charting.Styles.Corners()
		ChartPaddings2 = New Telerik.Reporting.Charting.Styles.ChartPaddings()
		ChartMarginsTitle2 = New Telerik.Reporting.Charting.Styles.ChartMarginsTitle()
		Corners2 = New Telerik.Reporting.Charting.Styles.Corners()
		ChartPaddings1 = New Telerik.Reporting.Charting.Styles.ChartPaddings()
		ReportParameter24 = New Telerik.Reporting.ReportParameter()
		ReportParameter25 = New Telerik.Reporting.ReportParameter()
		ReportParameter26 = New Telerik.Reporting.ReportParameter()
		ReportParameter27 = New Telerik.Reporting.ReportParameter()
		ReportParameter28 = New Telerik.Reporting.ReportParameter()
		ReportParameter29 = New Telerik.Reporting.ReportParameter()
		Me.PageHeaderSection1 = New Telerik.Reporting.PageHeaderSection()
		Me.DetailSection1 = New Telerik.Reporting.DetailSection()
		Me.TextBox14 = New Telerik.Reporting.TextBox()
		Me.TextBox15 = New Telerik.Reporting.TextBox()
		Me.TextBox16 = New Telerik.Reporting.TextBox()
		Me.TextBox17 = New Telerik.Reporting.TextBox()
		Me.TextBox18 = New Telerik.Reporting.TextBox()
		Me.TextBox19 = New Telerik.Reporting.TextBox()
		Me.PageFooterSection1 = New Telerik.Reporting.PageFooterSection()
		Me.pageInfoTextBox = New Telerik.Reporting.TextBox()
		Me.TextBox29 = New Telerik.Reporting.TextBox()
		Me.ReportHeaderSection1 = New Telerik.Reporting.ReportHeaderSection()
		Me.TextBox43 = New Telerik.Reporting.TextBox()
		Me.TextBox7 = New Telerik.Reporting.TextBox()
		Me.TextBox6 = New Telerik.Reporting.TextBox()
		Me.TextBox5 = New Telerik.Reporting.TextBox()
		Me.TextBox4 = New Telerik.Reporting.TextBox()
		Me.txtTitulo = New Telerik.Reporting.TextBox()
		Me.TextBox2 = New Telerik.Reporting.TextBox()
		Me.TextBox3 = New Telerik.Reporting.TextBox()
		Me.TextBox8 = New Telerik.Reporting.TextBox()
		Me.TextBox9 = New Telerik.Reporting.TextBox()
		Me.TextBox10 = New Telerik.Reporting.TextBox()
		Me.TextBox11 = New Telerik.Reporting.TextBox()
		Me.TextBox12 = New Telerik.Reporting.TextBox()
		Me.TextBox13 = New Telerik.Reporting.TextBox()
		Me.TextBox28 = New Telerik.Reporting.TextBox()
		Me.TextBox27 = New Telerik.Reporting.TextBox()
		Me.picLogo = New Telerik.Reporting.PictureBox()
		Me.TextBox30 = New Telerik.Reporting.TextBox()
		Me.txtPeriodo = New Telerik.Reporting.TextBox()
		Me.ReportFooterSection1 = New Telerik.Reporting.ReportFooterSection()
		Me.TextBox20 = New Telerik.Reporting.TextBox()
		Me.txtTotalCuantia = New Telerik.Reporting.TextBox()
		Me.TextBox21 = New Telerik.Reporting.TextBox()
		Me.txtTotalCantidad = New Telerik.Reporting.TextBox()
		Me.TextBox22 = New Telerik.Reporting.TextBox()
		Me.Chart2 = New Telerik.Reporting.Chart()
		Me.TextBox26 = New Telerik.Reporting.TextBox()
		Me.TextBox25 = New Telerik.Reporting.TextBox()
		Me.TextBox24 = New Telerik.Reporting.TextBox()
		Me.TextBox23 = New Telerik.Reporting.TextBox()
		Me.Chart1 = New Telerik.Reporting.Chart()
		Me.TextBox1 = New Telerik.Reporting.TextBox()
		CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
		'
		'PageHeaderSection1
		'
		Me.PageHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(0.17354491353034973R, Telerik.Reporting.Drawing.UnitType.Cm)
		Me.PageHeaderSection1.Name = "PageHeaderSection1"
		Me.PageHeaderSection1.Style.Visible = False
		'
		'DetailSection1
		'
		Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(0.5001003742218018R, Telerik.Reporting.Drawing.UnitType.Cm)
		Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox14, Me.TextBox15, Me.TextBox16, Me.TextBox17, Me.TextBox18, Me.TextBox19})
		Me.DetailSection1.Name = "DetailSection1"
		'
		'TextBox14
		'
		Me.TextBox14.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.250199794769287R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox14.Name = "TextBox14"
		Me.TextBox14.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(8.564414978027344R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox14.Value = "=Fields.nombreArea"
		'
		'TextBox15
		'
		Me.TextBox15.Name = "TextBox15"
		Me.TextBox15.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.25R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox15.Value = "=Fields.idArea"
		'
		'TextBox16
		'
		Me.TextBox16.Format = "{0:N0}"
		Me.TextBox16.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(9.814814567565918R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00010051424760604277R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox16.Name = "TextBox16"
		Me.TextBox16.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.774368166923523R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox16.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
		Me.TextBox16.Value = "=Fields.cantidadEventos"
		'
		'TextBox17
		'
		Me.TextBox17.Format = "{0:N2}"
		Me.TextBox17.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(11.589383125305176R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox17.Name = "TextBox17"
		Me.TextBox17.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.217987537384033R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox17.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
		Me.TextBox17.Value = "=Fields.porcentajeCantidad"
		'
		'TextBox18
		'
		Me.TextBox18.Format = "{0:N0}"
		Me.TextBox18.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(13.807570457458496R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00010051424760604277R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox18.Name = "TextBox18"
		Me.TextBox18.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.567990779876709R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox18.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
		Me.TextBox18.Value = "=Fields.totalCuantia"
		'
		'TextBox19
		'
		Me.TextBox19.Format = "{0:N2}"
		Me.TextBox19.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(16.375761032104492R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00010051424760604277R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox19.Name = "TextBox19"
		Me.TextBox19.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.2000014781951904R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox19.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
		Me.TextBox19.Value = "=Fields.porcentajeCuantia"
		'
		'PageFooterSection1
		'
		Me.PageFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.7925342321395874R, Telerik.Reporting.Drawing.UnitType.Cm)
		Me.PageFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.pageInfoTextBox, Me.TextBox29})
		Me.PageFooterSection1.Name = "PageFooterSection1"
		Me.PageFooterSection1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
		'
		'pageInfoTextBox
		'
		Me.pageInfoTextBox.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(16.375761032104492R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00020022115495521575R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.pageInfoTextBox.Name = "pageInfoTextBox"
		Me.pageInfoTextBox.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.2115402221679688R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.7923324704170227R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.pageInfoTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
		Me.pageInfoTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
		Me.pageInfoTextBox.StyleName = "PageInfo"
		Me.pageInfoTextBox.Value = "=Pagina() + PageNumber"
		'
		'TextBox29
		'
		Me.TextBox29.Name = "TextBox29"
		Me.TextBox29.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(16.375560760498047R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.7923330664634705R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox29.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
		Me.TextBox29.Value = "=Licencia(Parameters.IdEmpresa)"
		'
		'ReportHeaderSection1
		'
		Me.ReportHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(5.326455593109131R, Telerik.Reporting.Drawing.UnitType.Cm)
		Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox43, Me.TextBox7, Me.TextBox6, Me.TextBox5, Me.TextBox4, Me.txtTitulo, Me.TextBox2, Me.TextBox3, Me.TextBox8, Me.TextBox9, Me.TextBox10, Me.TextBox11, Me.TextBox12, Me.TextBox13, Me.TextBox28, Me.TextBox27, Me.picLogo, Me.TextBox30, Me.txtPeriodo, Me.TextBox1})
		Me.ReportHeaderSection1.Name = "ReportHeaderSection1"
		Me.ReportHeaderSection1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
		Me.ReportHeaderSection1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
		'
		'TextBox43
		'
		Me.TextBox43.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.00010011057747760788R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.4517877101898193R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox43.Name = "TextBox43"
		Me.TextBox43.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(5.699899673461914R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox43.Style.Color = System.Drawing.Color.DarkSlateBlue
		Me.TextBox43.Style.Font.Bold = True
		Me.TextBox43.Value = "=Rango(Parameters.RangoCuantia) "
		'
		'TextBox7
		'
		Me.TextBox7.Format = "{0:N0}"
		Me.TextBox7.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(11.589380264282227R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.4517877101898193R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox7.Name = "TextBox7"
		Me.TextBox7.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.7861809730529785R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox7.Style.Color = System.Drawing.Color.DarkSlateBlue
		Me.TextBox7.Style.Font.Bold = False
		Me.TextBox7.Value = "=Final(Parameters.RangoCuantia, Parameters.FechaHasta, Parameters.RangoHasta)"
		'
		'TextBox6
		'
		Me.TextBox6.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(9.804033279418945R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.4517877101898193R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox6.Name = "TextBox6"
		Me.TextBox6.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.7851473093032837R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox6.Style.Color = System.Drawing.Color.DarkSlateBlue
		Me.TextBox6.Style.Font.Bold = False
		Me.TextBox6.Style.Font.Italic = True
		Me.TextBox6.Style.Font.Strikeout = False
		Me.TextBox6.Style.Font.Underline = False
		Me.TextBox6.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
		Me.TextBox6.Value = "=Hasta() + "":"""
		'
		'TextBox5
		'
		Me.TextBox5.Format = "{0:N0}"
		Me.TextBox5.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(7.082940101623535R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.4517877101898193R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox5.Name = "TextBox5"
		Me.TextBox5.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.7208921909332275R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox5.Style.Color = System.Drawing.Color.DarkSlateBlue
		Me.TextBox5.Style.Font.Bold = False
		Me.TextBox5.Value = "=De(Parameters.RangoCuantia, Parameters.FechaDesde, Parameters.RangoDesde)"
		'
		'TextBox4
		'
		Me.TextBox4.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.700200080871582R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.4517877101898193R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox4.Name = "TextBox4"
		Me.TextBox4.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.3825397491455078R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox4.Style.Color = System.Drawing.Color.DarkSlateBlue
		Me.TextBox4.Style.Font.Bold = False
		Me.TextBox4.Style.Font.Italic = True
		Me.TextBox4.Value = "=Desde() + "":"""
		'
		'txtTitulo
		'
		Me.txtTitulo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.00010011057747760788R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.9002004861831665R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.txtTitulo.Name = "txtTitulo"
		Me.txtTitulo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(18.587202072143555R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.0122977495193481R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.txtTitulo.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
		Me.txtTitulo.Style.Color = System.Drawing.Color.DarkCyan
		Me.txtTitulo.Style.Font.Bold = True
		Me.txtTitulo.Style.Font.Italic = False
		Me.txtTitulo.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
		Me.txtTitulo.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
		Me.txtTitulo.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
		Me.txtTitulo.Value = "=CantidadCuantiaPerdidaAreaResumenPorRango(Parameters.RangoCuantia)"
		'
		'TextBox2
		'
		Me.TextBox2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.000200033187866R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.990874241339043E-05R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox2.Name = "TextBox2"
		Me.TextBox2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.6997997760772705R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8929875493049622R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox2.Style.Font.Bold = True
		Me.TextBox2.Value = "=NombreEmpresa() + "":"""
		'
		'TextBox3
		'
		Me.TextBox3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.700199604034424R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.990874241339043E-05R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox3.Name = "TextBox3"
		Me.TextBox3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.887101173400879R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8929875493049622R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox3.Value = "=NombreEmpresaActual(Parameters.IdEmpresa)"
		'
		'TextBox8
		'
		Me.TextBox8.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.9908766746520996R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox8.Name = "TextBox8"
		Me.TextBox8.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.25R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.3354789018630981R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox8.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
		Me.TextBox8.Value = "=Id()"
		'
		'TextBox9
		'
		Me.TextBox9.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.250199794769287R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.9908766746520996R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox9.Name = "TextBox9"
		Me.TextBox9.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(8.564414978027344R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.3354789018630981R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox9.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
		Me.TextBox9.Value = "=AreaOrganizacional()"
		'
		'TextBox10
		'
		Me.TextBox10.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(9.814814567565918R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.9908766746520996R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox10.Name = "TextBox10"
		Me.TextBox10.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.774368166923523R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.3354789018630981R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox10.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
		Me.TextBox10.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
		Me.TextBox10.Value = "=Cantidad()"
		'
		'TextBox11
		'
		Me.TextBox11.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(11.589381217956543R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.9908766746520996R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox11.Name = "TextBox11"
		Me.TextBox11.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.217989206314087R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.3354789018630981R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox11.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
		Me.TextBox11.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
		Me.TextBox11.Value = "=Porcentaje()"
		'
		'TextBox12
		'
		Me.TextBox12.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(16.375761032104492R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.9908766746520996R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox12.Name = "TextBox12"
		Me.TextBox12.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.2000014781951904R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.3354789018630981R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox12.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
		Me.TextBox12.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
		Me.TextBox12.Value = "=Porcentaje()"
		'
		'TextBox13
		'
		Me.TextBox13.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(13.807570457458496R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.9908766746520996R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox13.Name = "TextBox13"
		Me.TextBox13.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.5679891109466553R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.3354789018630981R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox13.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
		Me.TextBox13.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
		Me.TextBox13.Value = "=CuantiaML()"
		'
		'TextBox28
		'
		Me.TextBox28.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.700199604034424R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8932873010635376R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox28.Name = "TextBox28"
		Me.TextBox28.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.887101173400879R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox28.Value = "=modRero()"
		'
		'TextBox27
		'
		Me.TextBox27.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.000200033187866R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8932873010635376R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox27.Name = "TextBox27"
		Me.TextBox27.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.6997997760772705R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox27.Style.Font.Bold = True
		Me.TextBox27.Value = "=Modulo() + "":"""
		'
		'picLogo
		'
		Me.picLogo.Name = "picLogo"
		Me.picLogo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.899999976158142R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.picLogo.Sizing = Telerik.Reporting.Drawing.ImageSizeMode.Stretch
		'
		'TextBox30
		'
		Me.TextBox30.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.00020022115495521575R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.912698745727539R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox30.Name = "TextBox30"
		Me.TextBox30.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.9997997283935547R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox30.Style.Font.Bold = True
		Me.TextBox30.Value = "=Periodo() + "":"""
		'
		'txtPeriodo
		'
		Me.txtPeriodo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.700200080871582R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.912698745727539R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.txtPeriodo.Name = "txtPeriodo"
		Me.txtPeriodo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(5.888982772827148R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902R, Telerik.Reporting.Drawing.UnitType.Cm))
		'
		'ReportFooterSection1
		'
		Me.ReportFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(13.133047103881836R, Telerik.Reporting.Drawing.UnitType.Cm)
		Me.ReportFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox20, Me.txtTotalCuantia, Me.TextBox21, Me.txtTotalCantidad, Me.TextBox22, Me.Chart2, Me.TextBox26, Me.TextBox25, Me.TextBox24, Me.TextBox23, Me.Chart1})
		Me.ReportFooterSection1.Name = "ReportFooterSection1"
		'
		'TextBox20
		'
		Me.TextBox20.Format = "{0:N2}"
		Me.TextBox20.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.447956085205078R, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(7.883707439759746E-05R, Telerik.Reporting.Drawing.UnitType.Inch))
		Me.TextBox20.Name = "TextBox20"
		Me.TextBox20.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.8662503361701965R, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.3279329836368561R, Telerik.Reporting.Drawing.UnitType.Inch))
		Me.TextBox20.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
		Me.TextBox20.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
		Me.TextBox20.Value = "='100%'"
		'
		'txtTotalCuantia
		'
		Me.txtTotalCuantia.Format = "{0:N0}"
		Me.txtTotalCuantia.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.436730861663818R, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(7.883707439759746E-05R, Telerik.Reporting.Drawing.UnitType.Inch))
		Me.txtTotalCuantia.Name = "txtTotalCuantia"
		Me.txtTotalCuantia.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.0111465454101562R, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.32793331146240234R, Telerik.Reporting.Drawing.UnitType.Inch))
		Me.txtTotalCuantia.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
		Me.txtTotalCuantia.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
		Me.txtTotalCuantia.Value = "TextBox14"
		'
		'TextBox21
		'
		Me.TextBox21.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(7.082940101623535R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00020102849521208555R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox21.Name = "TextBox21"
		Me.TextBox21.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.075596809387207R, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.32793331146240234R, Telerik.Reporting.Drawing.UnitType.Inch))
		Me.TextBox21.Style.Font.Bold = True
		Me.TextBox21.Style.Font.Italic = True
		Me.TextBox21.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
		Me.TextBox21.Value = "=Total()"
		'
		'txtTotalCantidad
		'
		Me.txtTotalCantidad.Format = "{0:N0}"
		Me.txtTotalCantidad.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.8645832538604736R, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(7.915496826171875E-05R, Telerik.Reporting.Drawing.UnitType.Inch))
		Me.txtTotalCantidad.Name = "txtTotalCantidad"
		Me.txtTotalCantidad.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.6986573338508606R, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.32793331146240234R, Telerik.Reporting.Drawing.UnitType.Inch))
		Me.txtTotalCantidad.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
		Me.txtTotalCantidad.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
		Me.txtTotalCantidad.Value = "TextBox13"
		'
		'TextBox22
		'
		Me.TextBox22.Format = "{0:N2}"
		Me.TextBox22.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(4.563319683074951R, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(7.915496826171875E-05R, Telerik.Reporting.Drawing.UnitType.Inch))
		Me.TextBox22.Name = "TextBox22"
		Me.TextBox22.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.8733323216438293R, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.3279329836368561R, Telerik.Reporting.Drawing.UnitType.Inch))
		Me.TextBox22.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
		Me.TextBox22.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
		Me.TextBox22.Value = "='100%'"
		'
		'Chart2
		'
		ChartPaddings2.Bottom = CType(resources.GetObject("ChartPaddings1.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
		Me.Chart2.Appearance.Dimensions.Paddings = ChartPaddings2
		Me.Chart2.BitmapResolution = 96.0!
		ChartMarginsTitle1.Bottom = CType(resources.GetObject("ChartMarginsTitle1.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
		ChartMarginsTitle1.Left = CType(resources.GetObject("ChartMarginsTitle1.Left"), Telerik.Reporting.Charting.Styles.Unit)
		ChartMarginsTitle1.Right = CType(resources.GetObject("ChartMarginsTitle1.Right"), Telerik.Reporting.Charting.Styles.Unit)
		ChartMarginsTitle1.Top = CType(resources.GetObject("ChartMarginsTitle1.Top"), Telerik.Reporting.Charting.Styles.Unit)
		Me.Chart2.ChartTitle.Appearance.Dimensions.Margins = ChartMarginsTitle1
		Me.Chart2.ChartTitle.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Top
		Me.Chart2.ChartTitle.Appearance.Visible = False
		Me.Chart2.ChartTitle.TextBlock.Appearance.TextProperties.Color = System.Drawing.Color.Black
		Me.Chart2.ChartTitle.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 12.0!)
		Me.Chart2.ChartTitle.Visible = False
		Me.Chart2.ImageFormat = System.Drawing.Imaging.ImageFormat.Emf
		Me.Chart2.IntelligentLabelsEnabled = True
		Me.Chart2.Legend.Appearance.Border.Color = System.Drawing.Color.Black
		Me.Chart2.Legend.Appearance.ItemTextAppearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.0!)
		Me.Chart2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.250199794769287R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(7.066166877746582R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.Chart2.Name = "Chart2"
		Me.Chart2.PlotArea.Appearance.Border.Color = System.Drawing.Color.DarkGray
		Corners1.BottomLeft = Telerik.Reporting.Charting.Styles.CornerType.Round
		Corners1.BottomRight = Telerik.Reporting.Charting.Styles.CornerType.Round
		Corners1.RoundSize = 6
		Corners1.TopLeft = Telerik.Reporting.Charting.Styles.CornerType.Round
		Corners1.TopRight = Telerik.Reporting.Charting.Styles.CornerType.Round
		Me.Chart2.PlotArea.Appearance.Corners = Corners1
		ChartMargins1.Bottom = CType(resources.GetObject("ChartMargins1.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
		ChartMargins1.Left = CType(resources.GetObject("ChartMargins1.Left"), Telerik.Reporting.Charting.Styles.Unit)
		ChartMargins1.Right = CType(resources.GetObject("ChartMargins1.Right"), Telerik.Reporting.Charting.Styles.Unit)
		ChartMargins1.Top = CType(resources.GetObject("ChartMargins1.Top"), Telerik.Reporting.Charting.Styles.Unit)
		Me.Chart2.PlotArea.Appearance.Dimensions.Margins = ChartMargins1
		Me.Chart2.PlotArea.Appearance.FillStyle.FillType = Telerik.Reporting.Charting.Styles.FillType.Solid
		Me.Chart2.PlotArea.Appearance.FillStyle.MainColor = System.Drawing.Color.White
		Me.Chart2.PlotArea.Appearance.Position.Auto = False
		Me.Chart2.PlotArea.Appearance.Position.X = 78.48!
		Me.Chart2.PlotArea.Appearance.Position.Y = 9.7!
		Me.Chart2.PlotArea.EmptySeriesMessage.Appearance.Visible = True
		Me.Chart2.PlotArea.EmptySeriesMessage.Visible = True
		Me.Chart2.PlotArea.XAxis.Appearance.MajorGridLines.Color = System.Drawing.Color.DimGray
		Me.Chart2.PlotArea.XAxis.Appearance.MajorGridLines.Width = 0.0!
		Me.Chart2.PlotArea.XAxis.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
		Me.Chart2.PlotArea.YAxis.Appearance.MajorGridLines.Color = System.Drawing.Color.Black
		Me.Chart2.PlotArea.YAxis.Appearance.MinorGridLines.Width = 0.0!
		Me.Chart2.PlotArea.YAxis.Appearance.MinorTick.Width = 0.0!
		Me.Chart2.PlotArea.YAxis.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
		Me.Chart2.PlotArea.YAxis2.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
		Me.Chart2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(17.325563430786133R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(5.144743919372559R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.Chart2.Style.BackgroundColor = System.Drawing.Color.White
		'
		'TextBox26
		'
		Me.TextBox26.Angle = 270.0R
		Me.TextBox26.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.00010011057747760788R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(7.066166877746582R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox26.Name = "TextBox26"
		Me.TextBox26.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.2498998641967773R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(5.144743919372559R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox26.Style.Color = System.Drawing.Color.DarkSlateGray
		Me.TextBox26.Style.Font.Bold = False
		Me.TextBox26.Style.Font.Italic = False
		Me.TextBox26.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
		Me.TextBox26.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
		Me.TextBox26.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
		Me.TextBox26.Value = "=CuantiaML()"
		'
		'TextBox25
		'
		Me.TextBox25.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.2502002716064453R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(12.211111068725586R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox25.Name = "TextBox25"
		Me.TextBox25.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(17.325563430786133R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.9219354391098022R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox25.Style.Color = System.Drawing.Color.DarkSlateGray
		Me.TextBox25.Style.Font.Italic = True
		Me.TextBox25.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
		Me.TextBox25.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
		Me.TextBox25.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
		Me.TextBox25.Value = "=AreaOrganizacional()"
		'
		'TextBox24
		'
		Me.TextBox24.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.2502002716064453R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(5.97819185256958R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox24.Name = "TextBox24"
		Me.TextBox24.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(17.325563430786133R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.0877751111984253R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox24.Style.Color = System.Drawing.Color.DarkSlateGray
		Me.TextBox24.Style.Font.Italic = True
		Me.TextBox24.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
		Me.TextBox24.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
		Me.TextBox24.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
		Me.TextBox24.Value = "=AreaOrganizacional()"
		'
		'TextBox23
		'
		Me.TextBox23.Angle = 270.0R
		Me.TextBox23.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.00010011057747760788R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8332477807998657R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox23.Name = "TextBox23"
		Me.TextBox23.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.2498998641967773R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(5.144743919372559R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox23.Style.Color = System.Drawing.Color.DarkSlateGray
		Me.TextBox23.Style.Font.Bold = False
		Me.TextBox23.Style.Font.Italic = False
		Me.TextBox23.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
		Me.TextBox23.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
		Me.TextBox23.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
		Me.TextBox23.Value = "=Cantidad()"
		'
		'Chart1
		'
		ChartPaddings1.Bottom = CType(resources.GetObject("ChartPaddings2.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
		Me.Chart1.Appearance.Dimensions.Paddings = ChartPaddings1
		Me.Chart1.BitmapResolution = 96.0!
		ChartMarginsTitle2.Bottom = CType(resources.GetObject("ChartMarginsTitle2.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
		ChartMarginsTitle2.Left = CType(resources.GetObject("ChartMarginsTitle2.Left"), Telerik.Reporting.Charting.Styles.Unit)
		ChartMarginsTitle2.Right = CType(resources.GetObject("ChartMarginsTitle2.Right"), Telerik.Reporting.Charting.Styles.Unit)
		ChartMarginsTitle2.Top = CType(resources.GetObject("ChartMarginsTitle2.Top"), Telerik.Reporting.Charting.Styles.Unit)
		Me.Chart1.ChartTitle.Appearance.Dimensions.Margins = ChartMarginsTitle2
		Me.Chart1.ChartTitle.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Top
		Me.Chart1.ChartTitle.Appearance.Visible = False
		Me.Chart1.ChartTitle.TextBlock.Appearance.TextProperties.Color = System.Drawing.Color.Black
		Me.Chart1.ChartTitle.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 12.0!)
		Me.Chart1.ChartTitle.Visible = False
		Me.Chart1.ImageFormat = System.Drawing.Imaging.ImageFormat.Emf
		Me.Chart1.IntelligentLabelsEnabled = True
		Me.Chart1.Legend.Appearance.Border.Color = System.Drawing.Color.Black
		Me.Chart1.Legend.Appearance.ItemTextAppearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.0!)
		Me.Chart1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.250199794769287R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8332477807998657R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.Chart1.Name = "Chart1"
		Me.Chart1.PlotArea.Appearance.Border.Color = System.Drawing.Color.DarkGray
		Corners2.BottomLeft = Telerik.Reporting.Charting.Styles.CornerType.Round
		Corners2.BottomRight = Telerik.Reporting.Charting.Styles.CornerType.Round
		Corners2.RoundSize = 6
		Corners2.TopLeft = Telerik.Reporting.Charting.Styles.CornerType.Round
		Corners2.TopRight = Telerik.Reporting.Charting.Styles.CornerType.Round
		Me.Chart1.PlotArea.Appearance.Corners = Corners2
		ChartMargins2.Bottom = CType(resources.GetObject("ChartMargins2.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
		ChartMargins2.Left = CType(resources.GetObject("ChartMargins2.Left"), Telerik.Reporting.Charting.Styles.Unit)
		ChartMargins2.Right = CType(resources.GetObject("ChartMargins2.Right"), Telerik.Reporting.Charting.Styles.Unit)
		ChartMargins2.Top = CType(resources.GetObject("ChartMargins2.Top"), Telerik.Reporting.Charting.Styles.Unit)
		Me.Chart1.PlotArea.Appearance.Dimensions.Margins = ChartMargins2
		Me.Chart1.PlotArea.Appearance.FillStyle.FillType = Telerik.Reporting.Charting.Styles.FillType.Solid
		Me.Chart1.PlotArea.Appearance.FillStyle.MainColor = System.Drawing.Color.White
		Me.Chart1.PlotArea.Appearance.Position.Auto = False
		Me.Chart1.PlotArea.Appearance.Position.X = 52.32!
		Me.Chart1.PlotArea.Appearance.Position.Y = 9.7!
		Me.Chart1.PlotArea.EmptySeriesMessage.Appearance.Visible = True
		Me.Chart1.PlotArea.EmptySeriesMessage.Visible = True
		Me.Chart1.PlotArea.XAxis.Appearance.MajorGridLines.Color = System.Drawing.Color.DimGray
		Me.Chart1.PlotArea.XAxis.Appearance.MajorGridLines.Width = 0.0!
		Me.Chart1.PlotArea.XAxis.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
		Me.Chart1.PlotArea.YAxis.Appearance.MajorGridLines.Color = System.Drawing.Color.Black
		Me.Chart1.PlotArea.YAxis.Appearance.MinorGridLines.Width = 0.0!
		Me.Chart1.PlotArea.YAxis.Appearance.MinorTick.Width = 0.0!
		Me.Chart1.PlotArea.YAxis.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
		Me.Chart1.PlotArea.YAxis2.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
		Me.Chart1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(17.325563430786133R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(5.144743919372559R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.Chart1.Style.BackgroundColor = System.Drawing.Color.White
		'
		'TextBox1
		'
		Me.TextBox1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.000200033187866R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.4323756694793701R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox1.Name = "TextBox1"
		Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.6997997760772705R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.4676247835159302R, Telerik.Reporting.Drawing.UnitType.Cm))
		Me.TextBox1.Style.Font.Bold = False
		Me.TextBox1.StyleName = "PageInfo"
		Me.TextBox1.Value = "=NOW().toString(""dd/MM/yyyy"")"
		'
		'ReporteCantCuantiaPerdidasAreaPorRango_Resumen
		'
		Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.PageHeaderSection1, Me.DetailSection1, Me.PageFooterSection1, Me.ReportHeaderSection1, Me.ReportFooterSection1})
		Me.PageSettings.Landscape = False
		Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(2.0R, Telerik.Reporting.Drawing.UnitType.Cm)
		Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(1.5R, Telerik.Reporting.Drawing.UnitType.Cm)
		Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(1.5R, Telerik.Reporting.Drawing.UnitType.Cm)
		Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(2.0R, Telerik.Reporting.Drawing.UnitType.Cm)
		Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Letter
		ReportParameter24.Name = "IdEmpresa"
		ReportParameter24.Type = Telerik.Reporting.ReportParameterType.[Integer]
		ReportParameter25.Name = "FechaDesde"
		ReportParameter25.Type = Telerik.Reporting.ReportParameterType.DateTime
		ReportParameter26.Name = "FechaHasta"
		ReportParameter26.Type = Telerik.Reporting.ReportParameterType.DateTime
		ReportParameter27.Name = "RangoDesde"
		ReportParameter27.Type = Telerik.Reporting.ReportParameterType.Float
		ReportParameter28.Name = "RangoHasta"
		ReportParameter28.Type = Telerik.Reporting.ReportParameterType.Float
		ReportParameter29.Name = "RangoCuantia"
		ReportParameter29.Type = Telerik.Reporting.ReportParameterType.[Boolean]
		Me.ReportParameters.Add(ReportParameter24)
		Me.ReportParameters.Add(ReportParameter25)
		Me.ReportParameters.Add(ReportParameter26)
		Me.ReportParameters.Add(ReportParameter27)
		Me.ReportParameters.Add(ReportParameter28)
		Me.ReportParameters.Add(ReportParameter29)
		Me.Style.BackgroundColor = System.Drawing.Color.White
		Me.Width = New Telerik.Reporting.Drawing.Unit(18.587301254272461R, Telerik.Reporting.Drawing.UnitType.Cm)
		CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

	End Sub
	Friend WithEvents TextBox43 As Telerik.Reporting.TextBox
	Friend WithEvents TextBox7 As Telerik.Reporting.TextBox
	Friend WithEvents TextBox6 As Telerik.Reporting.TextBox
	Friend WithEvents TextBox5 As Telerik.Reporting.TextBox
	Friend WithEvents TextBox4 As Telerik.Reporting.TextBox
	Friend WithEvents txtTitulo As Telerik.Reporting.TextBox
	Friend WithEvents TextBox2 As Telerik.Reporting.TextBox
	Friend WithEvents TextBox3 As Telerik.Reporting.TextBox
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
	Friend WithEvents ReportFooterSection1 As Telerik.Reporting.ReportFooterSection
	Friend WithEvents TextBox20 As Telerik.Reporting.TextBox
	Friend WithEvents txtTotalCuantia As Telerik.Reporting.TextBox
	Friend WithEvents TextBox21 As Telerik.Reporting.TextBox
	Friend WithEvents txtTotalCantidad As Telerik.Reporting.TextBox
	Friend WithEvents TextBox22 As Telerik.Reporting.TextBox
	Friend WithEvents pageInfoTextBox As Telerik.Reporting.TextBox
	Friend WithEvents Chart2 As Telerik.Reporting.Chart
	Friend WithEvents TextBox26 As Telerik.Reporting.TextBox
	Friend WithEvents TextBox25 As Telerik.Reporting.TextBox
	Friend WithEvents TextBox24 As Telerik.Reporting.TextBox
	Friend WithEvents TextBox23 As Telerik.Reporting.TextBox
	Friend WithEvents Chart1 As Telerik.Reporting.Chart
	Friend WithEvents TextBox29 As Telerik.Reporting.TextBox
	Friend WithEvents TextBox28 As Telerik.Reporting.TextBox
	Friend WithEvents TextBox27 As Telerik.Reporting.TextBox
	Friend WithEvents picLogo As Telerik.Reporting.PictureBox
	Friend WithEvents TextBox30 As Telerik.Reporting.TextBox
	Friend WithEvents txtPeriodo As Telerik.Reporting.TextBox
	Friend WithEvents TextBox1 As Telerik.Reporting.TextBox
End Class
