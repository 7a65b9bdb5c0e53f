' Defines a Telerik report listing the scenarios and control objectives of one study. The caller
' sets IdEmpresa, IdEstudio and optionally Modulo, and each setter copies its value into the
' report parameter of the same name. When the report renders, NeedDataSource reads these
' properties to pick one of two data queries. It binds the rows to a table named "Table" and loads
' the company logo. The shared functions give report expressions localized captions and company,
' study or licence text.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatosImpl
Imports Com.Alvozo.LogicaNegocio

Public Partial Class ReporteEscenariosObjetivosControl
    Inherits Telerik.Reporting.Report

    Public Sub New()

        ' Required for telerik Reporting designer support
        InitializeComponent()

        ' Leaving DataSource empty makes Telerik raise NeedDataSource at render time, where the
        ' data is actually loaded.
        Me.DataSource = Nothing

    End Sub
    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The parameter is updated before the field, so report expressions bound to the
            ' "IdEmpresa" parameter see the same value as the property.
            InicializarEmpresa(value)
            Me._idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(IdEmpresa As Integer)
        Dim paramIdEmpresa As Telerik.Reporting.ReportParameter = Me.ReportParameters("IdEmpresa")
        paramIdEmpresa.Value = IdEmpresa

    End Sub
    ''' <summary>
    ''' Returns Object because no return type is declared. It reads only the first company row, so
    ''' it expects the company to exist.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim LSConfiguracionEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim DsEmpresa As DsEmpresa = LSConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        Return DsEmpresa.tblEmpresa(0).nombreEmpresa
    End Function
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
    Private _idEstudio As Integer
    Public Property IdEstudio() As Integer
        Get
            Return Me._idEstudio
        End Get
        Set(ByVal value As Integer)
            InicializarEstudio(value)
            Me._idEstudio = value
        End Set
    End Property

    Protected Sub InicializarEstudio(IdEstudio As Integer)
        Dim paramIdEstudio As Telerik.Reporting.ReportParameter = Me.ReportParameters("IdEstudio")
        paramIdEstudio.Value = IdEstudio

    End Sub
    Private _Modulo As String
    Public Property Modulo() As String
        Get
            Return Me._Modulo
        End Get
        Set(ByVal value As String)
            InicializarModulo(value)
            Me._Modulo = value
        End Set
    End Property

    Protected Sub InicializarModulo(Modulo As String)
        Dim paramModulo As Telerik.Reporting.ReportParameter = Me.ReportParameters("Modulo")
        paramModulo.Value = Modulo

    End Sub
    ''' <summary>
    ''' Like NombreEmpresaActual, this reads only the first study row and returns it untyped.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim DsEstudio As DsEstudio
        Dim LSEtapaUno As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        DsEstudio = LSEtapaUno.CargarEstudio(IdEstudio)
        Return DsEstudio.TblEstudio(0).nombreEstudio
    End Function
    Public Shared Function ReporteEscenariosObjetivosControl() As String
        Return My.Resources.Idioma.ReporteEscenariosObjetivosControl
    End Function
    Public Shared Function Aplicable() As String
        Return My.Resources.Idioma.Aplicable
    End Function

    Public Shared Function Si() As String
        Return My.Resources.Idioma.Si
    End Function

    Public Shared Function No() As String
        Return My.Resources.Idioma.No
    End Function

    Private Sub ReporteEscenariosObjetivosControl_NeedDataSource(sender As Object, e As EventArgs) Handles Me.NeedDataSource
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim tableTemp As New DataTable("Table")
        ' In Visual Basic an unset Modulo (Nothing) compares equal to "", so a caller that never
        ' sets Modulo takes this branch and queries by study alone.
        If (Modulo = "") Then
            Dim tblDataSet As DataSet
            ' This branch builds the DAO directly and passes only IdEstudio. The other branch gets
            ' its DAO from the locator and filters by both company and study.
            Dim DaoEscenarioObjetivoEstudio As New AccesoDatosImpl.SistemaGestionRiesgos.DaoEscenarioObjetivoEstudio()
            tblDataSet = DaoEscenarioObjetivoEstudio.ReporteEscenarioObjetivo(IdEstudio)
            ' Merge copies the rows of the first result table into tableTemp, whose name "Table"
            ' must match the DataMember set below.
            tableTemp.Merge(tblDataSet.Tables(0))
        Else
            Dim bd As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim dao As IDaoEscenarioObjetivoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEscenarioObjetivoEstudio)
            tableTemp.Merge(dao.ReporteEscenariosObjetivosControl(IdEmpresa, IdEstudio).Tables(0))
        End If

        processingReport.DataMember = "Table"
        ' The binding goes on the processing instance passed as sender, not on the report
        ' definition, so DataSource stays Nothing.
        processingReport.DataSource = tableTemp

        Dim LSConfiguracionEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim DsEmpresa As DsEmpresa = LSConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        ' The logo comes from the first row of the company data set and is set on each data
        ' request, alongside the rows.
        Me.picLogo.Value = DsEmpresa.tblEmpresa(0).logo
    End Sub

    Public Shared Function de() As String
        ' The caption is padded on both sides so a page footer joins into text such as "1 de 3"
        ' without extra spaces in the expression.
        Return " " + My.Resources.Idioma.de + " "
    End Function
    Public Shared Function Escenario() As String
        Return My.Resources.Idioma.Escenario
    End Function
    Public Shared Function ObjetivoControl() As String
        Return My.Resources.Idioma.Objetivo
    End Function

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim LSConfiguracionEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim DaoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ds As DataSet = DaoEmpresa.LicenciaAdquirida(IdEmpresa)
        ' The title is a fixed brand prefix plus the localized licence word. The company name
        ' comes from the first row of the licence query.
        Dim titulo As String = "ControlRisk®, " + My.Resources.Idioma.Licencia + " "
        Return titulo & ds.Tables(0).Rows(0)("nombreEmpresa")
    End Function
End Class
