Partial Class ReporteMatrizCategoriasVsLineas
        Inherits Telerik.Reporting.Report

        Private Sub InitializeComponent()
            Dim ReportParameter1 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter()
            Me.PageHeaderSection1 = New Telerik.Reporting.PageHeaderSection()
            Me.DetailSection1 = New Telerik.Reporting.DetailSection()
            Me.TextBox10 = New Telerik.Reporting.TextBox()
            Me.PageFooterSection1 = New Telerik.Reporting.PageFooterSection()
            Me.pageInfoTextBox = New Telerik.Reporting.TextBox()
            Me.TextBox29 = New Telerik.Reporting.TextBox()
            Me.ReportHeaderSection1 = New Telerik.Reporting.ReportHeaderSection()
            Me.txtTitulo = New Telerik.Reporting.TextBox()
            Me.TextBox3 = New Telerik.Reporting.TextBox()
            Me.TextBox1 = New Telerik.Reporting.TextBox()
            Me.TextBox7 = New Telerik.Reporting.TextBox()
            Me.picLogo = New Telerik.Reporting.PictureBox()
            Me.TextBox2 = New Telerik.Reporting.TextBox()
            Me.TextBox20 = New Telerik.Reporting.TextBox()
            Me.TextBox4 = New Telerik.Reporting.TextBox()
            Me.TextBox21 = New Telerik.Reporting.TextBox()
            Me.txtPeriodo = New Telerik.Reporting.TextBox()
            CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
            '
            'PageHeaderSection1
            '
            Me.PageHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(0.13227513432502747R, Telerik.Reporting.Drawing.UnitType.Cm)
            Me.PageHeaderSection1.Name = "PageHeaderSection1"
            Me.PageHeaderSection1.Style.Visible = False
            '
            'DetailSection1
            '
            Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(0.5999998450279236R, Telerik.Reporting.Drawing.UnitType.Cm)
            Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox10})
            Me.DetailSection1.Name = "DetailSection1"
            '
            'TextBox10
            '
            Me.TextBox10.Name = "TextBox10"
            Me.TextBox10.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236R, Telerik.Reporting.Drawing.UnitType.Cm))
            Me.TextBox10.Value = "=Fields.idLineaOperativa + "" "" + Fields.nombreLinea"
            '
            'PageFooterSection1
            '
            Me.PageFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.7998005747795105R, Telerik.Reporting.Drawing.UnitType.Cm)
            Me.PageFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.pageInfoTextBox, Me.TextBox29})
            Me.PageFooterSection1.Name = "PageFooterSection1"
            Me.PageFooterSection1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
            '
            'pageInfoTextBox
            '
            Me.pageInfoTextBox.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(21.06316566467285R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00010011057747760788R, Telerik.Reporting.Drawing.UnitType.Cm))
            Me.pageInfoTextBox.Name = "pageInfoTextBox"
            Me.pageInfoTextBox.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.8733420372009277R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.7997002601623535R, Telerik.Reporting.Drawing.UnitType.Cm))
            Me.pageInfoTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
            Me.pageInfoTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
            Me.pageInfoTextBox.StyleName = "PageInfo"
            Me.pageInfoTextBox.Value = "=Pagina() + PageNumber"
            '
            'TextBox29
            '
            Me.TextBox29.Name = "TextBox29"
            Me.TextBox29.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(21.062965393066406R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.7998002171516418R, Telerik.Reporting.Drawing.UnitType.Cm))
            Me.TextBox29.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
            Me.TextBox29.Value = "=Licencia(Parameters.IdEmpresa)"
            '
            'ReportHeaderSection1
            '
            Me.ReportHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(5.135749816894531R, Telerik.Reporting.Drawing.UnitType.Cm)
            Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.txtTitulo, Me.TextBox3, Me.TextBox1, Me.TextBox7, Me.picLogo, Me.TextBox2, Me.TextBox20, Me.TextBox4, Me.TextBox21, Me.txtPeriodo})
            Me.ReportHeaderSection1.Name = "ReportHeaderSection1"
            Me.ReportHeaderSection1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
            Me.ReportHeaderSection1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
            Me.ReportHeaderSection1.Style.BorderWidth.Bottom = New Telerik.Reporting.Drawing.Unit(1.0R, Telerik.Reporting.Drawing.UnitType.Point)
            '
            'txtTitulo
            '
            Me.txtTitulo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.9461019039154053R, Telerik.Reporting.Drawing.UnitType.Cm))
            Me.txtTitulo.Name = "txtTitulo"
            Me.txtTitulo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(24.9364070892334R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.9503583908081055R, Telerik.Reporting.Drawing.UnitType.Cm))
            Me.txtTitulo.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Solid
            Me.txtTitulo.Style.Color = System.Drawing.Color.DarkCyan
            Me.txtTitulo.Style.Font.Bold = True
            Me.txtTitulo.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
            Me.txtTitulo.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
            Me.txtTitulo.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
            Me.txtTitulo.Value = "=ReporteMatrizCategoriasVsLineas()"
            '
            'TextBox3
            '
            Me.TextBox3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.000200033187866R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00010031241254182532R, Telerik.Reporting.Drawing.UnitType.Cm))
            Me.TextBox3.Name = "TextBox3"
            Me.TextBox3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.9997997283935547R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.9388888478279114R, Telerik.Reporting.Drawing.UnitType.Cm))
            Me.TextBox3.Style.Font.Bold = True
            Me.TextBox3.Value = "=NombreEmpresa() + "":"""
            '
            'TextBox1
            '
            Me.TextBox1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.000199317932129R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.478277325630188R, Telerik.Reporting.Drawing.UnitType.Cm))
            Me.TextBox1.Name = "TextBox1"
            Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.999800443649292R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.46762457489967346R, Telerik.Reporting.Drawing.UnitType.Cm))
            Me.TextBox1.Style.Font.Bold = False
            Me.TextBox1.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
            Me.TextBox1.StyleName = "PageInfo"
            Me.TextBox1.Value = "=NOW().toString(""dd/MM/yyyy"")"
            '
            'TextBox7
            '
            Me.TextBox7.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.4357497692108154R, Telerik.Reporting.Drawing.UnitType.Cm))
            Me.TextBox7.Name = "TextBox7"
            Me.TextBox7.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.7000000476837158R, Telerik.Reporting.Drawing.UnitType.Cm))
            Me.TextBox7.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
            '
            'picLogo
            '
            Me.picLogo.Name = "picLogo"
            Me.picLogo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.9459015130996704R, Telerik.Reporting.Drawing.UnitType.Cm))
            Me.picLogo.Sizing = Telerik.Reporting.Drawing.ImageSizeMode.ScaleProportional
            '
            'TextBox2
            '
            Me.TextBox2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.000200033187866R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.9391889572143555R, Telerik.Reporting.Drawing.UnitType.Cm))
            Me.TextBox2.Name = "TextBox2"
            Me.TextBox2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.9997997283935547R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902R, Telerik.Reporting.Drawing.UnitType.Cm))
            Me.TextBox2.Style.Font.Bold = True
            Me.TextBox2.Value = "=Modulo() + "": """
            '
            'TextBox20
            '
            Me.TextBox20.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.000199794769287R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.9391889572143555R, Telerik.Reporting.Drawing.UnitType.Cm))
            Me.TextBox20.Name = "TextBox20"
            Me.TextBox20.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(18.936206817626953R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902R, Telerik.Reporting.Drawing.UnitType.Cm))
            Me.TextBox20.Value = "=modRero()"
            '
            'TextBox4
            '
            Me.TextBox4.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.000199794769287R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00010031241254182532R, Telerik.Reporting.Drawing.UnitType.Cm))
            Me.TextBox4.Name = "TextBox4"
            Me.TextBox4.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(18.936206817626953R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.9388888478279114R, Telerik.Reporting.Drawing.UnitType.Cm))
            Me.TextBox4.Value = "=NombreEmpresaActual(Parameters.IdEmpresa)"
            '
            'TextBox21
            '
            Me.TextBox21.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.00010011057747760788R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.896660804748535R, Telerik.Reporting.Drawing.UnitType.Cm))
            Me.TextBox21.Name = "TextBox21"
            Me.TextBox21.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.9998998641967773R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902R, Telerik.Reporting.Drawing.UnitType.Cm))
            Me.TextBox21.Style.Font.Bold = True
            Me.TextBox21.Value = "=Periodo() + "": """
            '
            'txtPeriodo
            '
            Me.txtPeriodo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(4.000200271606445R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.896660804748535R, Telerik.Reporting.Drawing.UnitType.Cm))
            Me.txtPeriodo.Name = "txtPeriodo"
            Me.txtPeriodo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(8.0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902R, Telerik.Reporting.Drawing.UnitType.Cm))
            Me.txtPeriodo.Style.Font.Bold = False
            '
            'ReporteMatrizCategoriasVsLineas
            '
            Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.PageHeaderSection1, Me.DetailSection1, Me.PageFooterSection1, Me.ReportHeaderSection1})
            Me.PageSettings.Landscape = True
            Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(2.0R, Telerik.Reporting.Drawing.UnitType.Cm)
            Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(1.5R, Telerik.Reporting.Drawing.UnitType.Cm)
            Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(1.5R, Telerik.Reporting.Drawing.UnitType.Cm)
            Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(2.0R, Telerik.Reporting.Drawing.UnitType.Cm)
            Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Letter
            ReportParameter1.Name = "IdEmpresa"
            ReportParameter1.Type = Telerik.Reporting.ReportParameterType.[Integer]
            Me.ReportParameters.Add(ReportParameter1)
            Me.Style.BackgroundColor = System.Drawing.Color.White
            Me.Width = New Telerik.Reporting.Drawing.Unit(24.936508178710938R, Telerik.Reporting.Drawing.UnitType.Cm)
            CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

        End Sub

        Friend WithEvents PageHeaderSection1 As Telerik.Reporting.PageHeaderSection
        Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
        Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
        Friend WithEvents ReportHeaderSection1 As Telerik.Reporting.ReportHeaderSection
        Friend WithEvents txtTitulo As Telerik.Reporting.TextBox
        Friend WithEvents TextBox3 As Telerik.Reporting.TextBox
        Friend WithEvents TextBox1 As Telerik.Reporting.TextBox
        Friend WithEvents TextBox7 As Telerik.Reporting.TextBox
        Friend WithEvents TextBox10 As Telerik.Reporting.TextBox
        Friend WithEvents pageInfoTextBox As Telerik.Reporting.TextBox
        Friend WithEvents TextBox29 As Telerik.Reporting.TextBox
        Friend WithEvents picLogo As Telerik.Reporting.PictureBox
        Friend WithEvents TextBox2 As Telerik.Reporting.TextBox
        Friend WithEvents TextBox20 As Telerik.Reporting.TextBox
        Friend WithEvents TextBox4 As Telerik.Reporting.TextBox
        Friend WithEvents TextBox21 As Telerik.Reporting.TextBox
        Friend WithEvents txtPeriodo As Telerik.Reporting.TextBox
    End Class
