' Builds a threat-by-threat inherent risk report for one study, with a probability-by-impact
' matrix whose cells list threat ids and are colored by criticality. Setting IdEmpresa and
' IdEstudio stores each id and copies it into the matching report parameter; both must be set
' before rendering, because the NeedDataSource handler reads them. That handler loads the threat
' rows into a table named "Table", then fills the matrix and the company logo. The matrix is a 3x3
' grid when the company's method code is "MECI" and a 5x5 grid otherwise. In both cases the header
' values are written first, because the color and value steps read them back from those text
' boxes. The shared functions return localized labels, company or study names and a license line.
Imports Com.Alvozo.LogicaNegocio
Partial Public Class ReporteRiesgoInherentePorAmenaza
    Inherits Telerik.Reporting.Report
#Region "Atributos"
    ''' <summary>
    ''' Backing value for IdEmpresa; every service and DAO query below uses it to choose company
    ''' configuration, logo and criticality colors.
    ''' </summary>
    Dim _idEmpresa As Integer
    ''' <summary>
    ''' Backing value for IdEstudio; it filters the threat queries both for the detail rows and for
    ''' each matrix cell.
    ''' </summary>
    Dim _idEstudio As Integer
#End Region
#Region "Constructores"
    Public Sub New()
        Me.InitializeComponent()
        ' With DataSource left as Nothing, Telerik raises NeedDataSource at processing time, so
        ' the data is always loaded by the handler below rather than at design time.
        Me.DataSource = Nothing
    End Sub
#End Region

#Region "Propiedades"
    Public Property IdEmpresa() As Integer

        Get
            Return Me._idEmpresa
        End Get

        Set(ByVal value As Integer)
            ' The report parameter is updated before the field, so both hold the same id once the
            ' setter returns.
            Me.InicializarEmpresa(value)
            Me._idEmpresa = value
        End Set

    End Property

    ''' <summary>
    ''' Fails if the report definition has no parameter named "IdEmpresa".
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

#End Region

#Region "Variables Config"

    ''' <summary>
    ''' Declared without a return type, so it returns Object. It takes the name from the first
    ''' company row and fails if CargarEmpresa returns no rows.
    ''' </summary>
    Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim infoEmpresa As Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)
        Dim empresa As DsEmpresa = infoEmpresa.CargarEmpresa(IdEmpresa)

        Return empresa.tblEmpresa.Item(0).nombreEmpresa
    End Function

    Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function

    Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function

    ''' <summary>
    ''' Works like IdEmpresa: the setter pushes the id into the "IdEstudio" report parameter and
    ''' then keeps it for the data queries.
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
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' Like NombreEmpresaActual, returns Object and reads only the first study row, so an unknown
    ''' id makes the indexing fail.
    ''' </summary>
    Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim infoEstudio As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno)
        Dim estudio As DsEstudio = infoEstudio.CargarEstudio(IdEstudio)
        Return estudio.TblEstudio.Item(0).nombreEstudio
    End Function

    Shared Function Amenaza() As String
        Return My.Resources.Idioma.Amenaza
    End Function

    Shared Function Valor() As String
        Return My.Resources.Idioma.Valor
    End Function

    Shared Function Impacto() As String
        Return My.Resources.Idioma.Impacto
    End Function

    ''' <summary>
    ''' Returns the ValorRI resource, while descripcionRiesgoInherente below returns the
    ''' RiesgoInherente resource.
    ''' </summary>
    Shared Function RiesgoInherente() As String
        Return My.Resources.Idioma.ValorRI
    End Function

    Shared Function descripcionRiesgoInherente() As String
        Return My.Resources.Idioma.RiesgoInherente
    End Function

    Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function

    Shared Function Probabilidad() As String
        Return My.Resources.Idioma.Probabilidad
    End Function

    Shared Function ReporteRiesgosInherentePorAmenaza() As String
        Return My.Resources.Idioma.ReporteRiesgosInherentePorAmenaza
    End Function

#End Region

#Region "Métodos Formato Riesgo Inherente"
    ''' <summary>
    ''' Runs when the report is processed. It binds the detail data, fills the matrix, which may run
    ''' many queries, and finally sets the logo.
    ''' </summary>
    Private Sub ReporteRiesgoInherentePorAmenaza_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        Dim daoReporteRiesgoInherentePorAmenaza As New AccesoDatosImpl.SistemaGestionRiesgos.DaoEstudioAmenaza

        ' The sender is the processing-time report instance, so the data is bound there and not on
        ' the definition object.
        Dim processingReport As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)

        Dim db As AccesoDatos.IDataBase = CType(AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase), AccesoDatos.IDataBase)

        ' The table name must equal the DataMember set below. Merge copies the DAO's first table
        ' into this named table.
        Dim dt As New DataTable("Table")
        ' Zero is passed for both probability and impact here, unlike the per-cell queries in
        ' LlenarValorCelda, which pass the header values.
        dt.Merge(daoReporteRiesgoInherentePorAmenaza.ConsultarAmenazasPorEstudio(IdEstudio, 0, 0).Tables(0))

        processingReport.DataMember = "Table"
        processingReport.DataSource = dt

        ' The matrix is filled after the data source is set, but it issues its own queries and
        ' does not read dt.
        LlenarMatriz()

        ' crear una instancia de un servicio, para poder acceder a la información de la empresa.
        Dim infoEmpresa As Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)

        ' crear una instancia sobre la información de una empresa
        Dim empresa As DsEmpresa = infoEmpresa.CargarEmpresa(IdEmpresa)

        ' llenar el logo de la empresa
        Me.picLogo.Value = empresa.tblEmpresa.Item(0).logo

    End Sub

    ''' <summary>
    ''' Only the first company row is checked. The exact string "MECI" chooses the 3x3 layout; any
    ''' other code, including an empty one, chooses 5x5.
    ''' </summary>
    Private Sub LlenarMatriz()
        ' crear una instancia de un servicio, para poder acceder a la información de la empresa.
        Dim infoEmpresa As Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)

        ' crear una instancia sobre la información de una empresa
        Dim empresa As DsEmpresa = infoEmpresa.CargarEmpresa(IdEmpresa)

        If empresa.tblEmpresa.Item(0).codigoMetodo = "MECI" Then
            LlenarMetodo1()
        Else
            LlenarMetodo2()
        End If
    End Sub

    ''' <summary>
    ''' The order matters: the headers must be filled first, because LlenarColores1 and
    ''' LlenarValores1 convert those header values with CInt.
    ''' </summary>
    Private Sub LlenarMetodo1()
        ' probabilidades
        LlenarProbabilidadEImpacto1()
        LlenarColores1()
        LlenarValores1()
    End Sub

    ''' <summary>
    ''' Same order as LlenarMetodo1, covering all five probability rows and five impact columns.
    ''' </summary>
    Private Sub LlenarMetodo2()
        ' probabilidades
        LlenarProbabilidadEImpacto2()
        LlenarColores2()
        LlenarValores2()
    End Sub

    ''' <summary>
    ''' Fills cells 1_1 to 3_3 from the first three probability and impact values and hides the
    ''' fourth and fifth rows and columns. Each filled cell runs its own query, nine in all.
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
    ''' Fills all 25 cells. Cell txtR_C pairs probability header R with impact header C, so txt4_2
    ''' combines txtProbabilidad4 and txtImpacto2.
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
    ''' Queries the study's threats for one probability and impact pair and joins their idAmenaza
    ''' values with ", " in row order. For rows with ids 3, 7 and 12 the cell shows "3, 7, 12"; with
    ''' no rows it stays "".
    ''' </summary>
    Private Sub LlenarValorCelda(ByVal probabilidad As Telerik.Reporting.TextBox, ByVal impacto As Telerik.Reporting.TextBox, ByVal celda As Telerik.Reporting.TextBox)
        ' A new DAO is created on every call, so each matrix cell costs one database query.
        Dim daoReporteRiesgoInherentePorAmenaza As New AccesoDatosImpl.SistemaGestionRiesgos.DaoEstudioAmenaza
        ' CInt requires the header text boxes to already hold values that convert to integers. An
        ' empty header makes the conversion throw.
        Dim ds As DataSet = daoReporteRiesgoInherentePorAmenaza.ConsultarAmenazasPorEstudio(IdEstudio, CInt(probabilidad.Value), CInt(impacto.Value))
        celda.Value = ""
        For Each r As DataRow In ds.Tables(0).Rows
            ' An empty cell value means no id has been written yet, so the first id goes in
            ' without a leading separator.
            If Not celda.Value = "" Then
                celda.Value = celda.Value & ", " & r.Item("idAmenaza")
            Else
                celda.Value = r.Item("idAmenaza")
            End If
        Next
    End Sub

    ''' <summary>
    ''' Colors the 3x3 cells and hides columns 4 and 5 of rows 1 to 3. LlenarValores1 runs
    ''' afterwards and also hides rows 4 and 5.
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

        txt4_4.Visible = False
        txt4_5.Visible = False

        txt5_4.Visible = False
        txt5_5.Visible = False
    End Sub

    ''' <summary>
    ''' Colors every cell of the 5x5 grid, making one service call per cell.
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
    ''' Asks the service for the criticality of one probability and impact pair under this company's
    ''' configuration, then maps the level's color name to a background color.
    ''' </summary>
    Private Sub LlenarColorCelda(ByVal probabilidad As Telerik.Reporting.TextBox, ByVal impacto As Telerik.Reporting.TextBox, ByVal celda As Telerik.Reporting.TextBox)
        Dim infoCritcidadRiesgoInherente As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos)
        Dim Critcidad As DsCriticidad = infoCritcidadRiesgoInherente.ObtenerColorSemaforoRiesgoInherente(CInt(probabilidad.Value), CInt(impacto.Value), IdEmpresa)
        ' Only the first returned row is used, and the match is exact and case-sensitive. Any
        ' other name, such as "Rojo", leaves the cell's design-time background unchanged.
        Select Case Critcidad.TblCriticidad.Item(0).colorNivel
            Case "rojo"
                celda.Style.BackgroundColor = System.Drawing.Color.Red
            Case "amarillo"
                celda.Style.BackgroundColor = System.Drawing.Color.Yellow
            Case "naranja"
                celda.Style.BackgroundColor = System.Drawing.Color.Orange
            Case "verde"
                celda.Style.BackgroundColor = System.Drawing.Color.Green
        End Select
    End Sub

    ''' <summary>
    ''' Row N of each configuration table becomes header N, so both tables need at least five rows,
    ''' or the indexing fails. The headers follow the row order in which the service returns them.
    ''' </summary>
    Private Sub LlenarProbabilidadEImpacto2()
        Dim InfoElementosSGR As Configuracion.IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), Configuracion.IConfiguracionElementoSGR)
        Dim inProbabilidad As DsProbabilidad = InfoElementosSGR.ConsultarProbabilidad(IdEmpresa)
        Dim inImpacto As DsImpacto = InfoElementosSGR.ConsultarImpacto(IdEmpresa)
        ' These header values become the query keys for every cell in row 1, and likewise for rows
        ' 2 to 5.
        Me.txtProbabilidad1.Value = inProbabilidad.tblProbabilidad.Item(0).valorProbabilidad
        Me.txtProbabilidad2.Value = inProbabilidad.tblProbabilidad.Item(1).valorProbabilidad
        Me.txtProbabilidad3.Value = inProbabilidad.tblProbabilidad.Item(2).valorProbabilidad
        Me.txtProbabilidad4.Value = inProbabilidad.tblProbabilidad.Item(3).valorProbabilidad
        Me.txtProbabilidad5.Value = inProbabilidad.tblProbabilidad.Item(4).valorProbabilidad
        Me.txtImpacto1.Value = inImpacto.TblImpacto.Item(0).valorImpacto
        Me.txtImpacto2.Value = inImpacto.TblImpacto.Item(1).valorImpacto
        Me.txtImpacto3.Value = inImpacto.TblImpacto.Item(2).valorImpacto
        Me.txtImpacto4.Value = inImpacto.TblImpacto.Item(3).valorImpacto
        Me.txtImpacto5.Value = inImpacto.TblImpacto.Item(4).valorImpacto
    End Sub

    ''' <summary>
    ''' Uses only the first three probability and impact rows and hides the fourth and fifth
    ''' headers, so three rows per table are enough here.
    ''' </summary>
    Private Sub LlenarProbabilidadEImpacto1()
        Dim InfoElementosSGR As Configuracion.IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), Configuracion.IConfiguracionElementoSGR)
        Dim inProbabilidad As DsProbabilidad = InfoElementosSGR.ConsultarProbabilidad(IdEmpresa)
        Dim inImpacto As DsImpacto = InfoElementosSGR.ConsultarImpacto(IdEmpresa)
        Me.txtProbabilidad1.Value = inProbabilidad.tblProbabilidad.Item(0).valorProbabilidad
        Me.txtProbabilidad2.Value = inProbabilidad.tblProbabilidad.Item(1).valorProbabilidad
        Me.txtProbabilidad3.Value = inProbabilidad.tblProbabilidad.Item(2).valorProbabilidad
        txtProbabilidad4.Visible = False
        txtProbabilidad5.Visible = False
        Me.txtImpacto1.Value = inImpacto.TblImpacto.Item(0).valorImpacto
        Me.txtImpacto2.Value = inImpacto.TblImpacto.Item(1).valorImpacto
        Me.txtImpacto3.Value = inImpacto.TblImpacto.Item(2).valorImpacto
        txtImpacto4.Visible = False
        txtImpacto5.Visible = False
    End Sub

#End Region

    ''' <summary>
    ''' The label is padded with a space on each side so it can sit between two values without extra
    ''' spacing.
    ''' </summary>
    Shared Function de() As String
        Return " " & My.Resources.Idioma.de & " "
    End Function

    ''' <summary>
    ''' The company name comes from the first row of LicenciaAdquirida's first table. The result is
    ''' a fixed prefix, the localized license label, one space and that name.
    ''' </summary>
    Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim infoEmpresa As Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)
        Dim daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim empresa As System.Data.DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & empresa.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function

End Class
