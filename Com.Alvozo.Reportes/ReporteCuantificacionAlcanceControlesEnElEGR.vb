' Builds a Telerik report that lists, for each control of a study, how many threats, control
' objectives, risk categories and scenarios it reaches. Setting IdEmpresa or IdEstudio stores the
' value and also writes it into the report parameter of the same name, so both should be set
' before the report renders. When the report asks for data through NeedDataSource, the handler
' calls ConsultarAlcanceControlesPorEstudio with the stored study id, copies the merged table into
' a DataTable named "Table" and binds it. The shared functions return localized captions plus
' company, study and license text that report expressions can call.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion


'''<summary>
'''Clase que se utiliza para la asignación de valores de reporte ReporteCuantificacionAlcanceControlesEnElEGR.
'''</summary>
Partial Public Class ReporteCuantificacionAlcanceControlesEnElEGR
    Inherits Telerik.Reporting.Report
#Region "Constructor"
    ''' <summary>
    ''' Constructor
    ''' </summary>
    Sub New()
        InitializeComponent()
        ' Telerik raises NeedDataSource only while DataSource is Nothing, so clearing it here
        ' leaves the handler below to supply the rows.
        Me.DataSource = Nothing
    End Sub
#End Region
#Region "MetodosEstáticos"
#Region "Empresa"
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)

        ' Called from the IdEmpresa setter so the report parameter and the property carry the same
        ' value.
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    ''' <summary>
    ''' Nombre de la empresa actual
    ''' </summary>
    ''' <param name="IdEmpresa">Identificador de empresa</param>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = servicio.CargarEmpresa(IdEmpresa)
        ' Reads only the first row of the loaded company table, so an id that loads no rows makes
        ' this index fail.
        Return ds.tblEmpresa(0).nombreEmpresa
    End Function
    ''' <summary>
    ''' Indica la palabra que se utilizara para las paginas del reporte
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    ''' <summary>
    ''' Indica el nombre de la empresa
    ''' </summary>
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

#End Region
#Region "Estudio"
    ''' <summary>
    ''' Toma el nombre del estudio
    ''' </summary>
    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function
    ''' <summary>
    ''' Toma el nombre completo del estudio
    ''' </summary>
    Public Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function

    ''' <summary>
    ''' Inicializador de parametros del reporte
    ''' </summary>
    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)

        ' Called from the IdEstudio setter so the report parameter and the property carry the same
        ' value.
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)

        Dim servicio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim ds As DsEstudio = servicio.CargarEstudio(IdEstudio)
        ' Reads only the first row of the loaded study table, so an id that loads no rows makes
        ' this index fail.
        Return ds.TblEstudio(0).nombreEstudio
    End Function
#End Region
#End Region

#Region "Propiedades"
#Region "Empresa"
    Private _idEmpresa As Integer
    ''' <summary>
    ''' Gets and Sets Identificador de la emprea
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The parameter is written before the field, so after the setter both hold the new id.
            Me.InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property
#End Region
#Region "Estudio"
    Private _idEstudio As Integer
    ''' <summary>
    ''' Gets and Sets Identificador del estudio
    ''' </summary>
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            ' The parameter is written before the field; the data handler reads the field, not the
            ' parameter.
            Me.InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property
#End Region
#Region "Reporte"
    ''' <summary>
    ''' Indica el título del reporte
    ''' </summary>
    Public Shared Function ReporteCuantificacionAlcanceControlesEnElEGR() As String
        Return My.Resources.Idioma.ReporteCuantificacionAlcanceControlesEnElEGR
    End Function
    ''' <summary>
    ''' Dice la palabra control
    ''' </summary>
    Public Shared Function Control() As String
        Return My.Resources.Idioma.Control
    End Function
    ''' <summary>
    ''' Dice la palabra Objetivo
    ''' </summary>
    Public Shared Function Objetivo() As String
        Return My.Resources.Idioma.Objetivo
    End Function
    ''' <summary>
    ''' Dice la palabra amenaza
    ''' </summary>
    Public Shared Function Amenaza() As String
        Return My.Resources.Idioma.Amenaza
    End Function
    ''' <summary>
    ''' Dice la palabra Escena
    ''' </summary>
    Public Shared Function Escena() As String
        Return My.Resources.Idioma.Escena
    End Function
    ''' <summary>
    ''' Dice la palabra Riesgos
    ''' </summary>
    Public Shared Function Riesgos() As String
        Return My.Resources.Idioma.Riesgos
    End Function

    Public Sub ReporteCuantificacionAlcanceControlesEnElEGR_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        Dim ds As New DsAlcanceControles

        ' The empty dataset created above is replaced by the one built for the current study id.
        ds = ConsultarAlcanceControlesPorEstudio(Me.IdEstudio)

        ' The sender is the processing instance of the report, and binding is set on it rather
        ' than on the definition.
        Dim rpt As Telerik.Reporting.Processing.Report = sender
        Dim dt As New DataTable("Table")
        ' Merge brings the typed table's columns and rows into the untyped table, whose name
        ' matches the DataMember set next.
        dt.Merge(ds.TblControlAmenazaObjetivo)
        rpt.DataMember = "Table"
        rpt.DataSource = dt

    End Sub

#End Region
#End Region

#Region "Conultar datos"
    ''' <summary>
    ''' Builds one row per control of the study and fills its four totals from separate queries
    ''' matched on idControl.
    ''' </summary>
    Public Function ConsultarAlcanceControlesPorEstudio(ByVal idEstudio As Integer) As DsAlcanceControles

        Dim daoReporte As IDaoAlcanceDeControles = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAlcanceDeControles)
        Dim dsOrigen As New DsAlcanceControles

        'Consultar datos
        Dim dsControles As DsAlcanceControles = daoReporte.ConsultarControlesDelEstudioPorIdEstudio(idEstudio)
        ' Each of these queries returns rows that carry an idControl and one total column, read by
        ' the matching loop below.
        Dim dsAmenazas As DsAlcanceControles = daoReporte.ConsultarTotalAmenazasPorIdEstudio(idEstudio)
        Dim dsObjetivos As DsAlcanceControles = daoReporte.ConsultarTotalObjetivosDeControlPorIdEstudio(idEstudio)
        Dim dsRiesgos As DsAlcanceControles = daoReporte.ConsultarTotalCategoriasDeRiesgoPorIdEstudio(idEstudio)
        Dim dsEscenarios As DsAlcanceControles = daoReporte.ConsultarTotalEscenariosPorIdEstudio(idEstudio)

        'Crear la tabla
        Dim i As Integer = 0
        ' dsOrigen starts empty and gains one row per pass, so Item(i) is always the row just
        ' added; with three controls the rows are 0, 1 and 2.
        For Each rowControles As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsControles.TblControlAmenazaObjetivo
            dsOrigen.TblControlAmenazaObjetivo.AddTblControlAmenazaObjetivoRow(dsOrigen.TblControlAmenazaObjetivo.NewTblControlAmenazaObjetivoRow)
            dsOrigen.TblControlAmenazaObjetivo.Item(i).idControl = rowControles.idControl
            dsOrigen.TblControlAmenazaObjetivo.Item(i).descripcionControl = rowControles.descripcionControl
            dsOrigen.TblControlAmenazaObjetivo.Item(i).claseControl = rowControles.claseControl
            dsOrigen.TblControlAmenazaObjetivo.Item(i).idEstudioControl = rowControles.idEstudioControl

            ' Totals start at zero so a control that has no row in a total query still shows 0
            ' instead of a null.
            dsOrigen.TblControlAmenazaObjetivo.Item(i).totalRiesgos = 0
            dsOrigen.TblControlAmenazaObjetivo.Item(i).totalEscenarios = 0
            dsOrigen.TblControlAmenazaObjetivo.Item(i).totalAmenazas = 0
            dsOrigen.TblControlAmenazaObjetivo.Item(i).totalObjetivos = 0

            i += 1
        Next


        ' Each threat row is copied onto every built row with the same idControl; a threat row
        ' whose control is not in the list changes nothing, and if two rows share an id the later
        ' one wins. For example a row with idControl 7 and totalAmenazas 4 sets 4 on the row for
        ' control 7 while the others keep 0.
        For Each rowAmenaza As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsAmenazas.TblControlAmenazaObjetivo
            For Each rowOrigen As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsOrigen.TblControlAmenazaObjetivo
                If rowOrigen.idControl = rowAmenaza.idControl Then
                    rowOrigen.totalAmenazas = rowAmenaza.totalAmenazas
                End If
            Next
        Next

        ' Same matching for risk categories; the cost grows with the number of total rows times
        ' the number of controls.
        For Each rowRiesgos As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsRiesgos.TblControlAmenazaObjetivo
            For Each rowOrigen As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsOrigen.TblControlAmenazaObjetivo
                If rowOrigen.idControl = rowRiesgos.idControl Then
                    rowOrigen.totalRiesgos = rowRiesgos.totalRiesgos
                End If
            Next
        Next

        ' Same matching for scenarios.
        For Each rowEscenarios As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsEscenarios.TblControlAmenazaObjetivo
            For Each rowOrigen As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsOrigen.TblControlAmenazaObjetivo
                If rowOrigen.idControl = rowEscenarios.idControl Then
                    rowOrigen.totalEscenarios = rowEscenarios.totalEscenarios
                End If
            Next
        Next

        ' Same matching for control objectives.
        For Each rowObjetivos As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsObjetivos.TblControlAmenazaObjetivo
            For Each rowOrigen As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsOrigen.TblControlAmenazaObjetivo
                If rowOrigen.idControl = rowObjetivos.idControl Then
                    rowOrigen.totalObjetivos = rowObjetivos.totalObjetivos
                End If
            Next
        Next

        Return dsOrigen
    End Function
#End Region

#Region "Licencia"
    ''' <summary>
    ''' Builds the license footer: a fixed brand prefix, the localized license word and a space,
    ''' then the company name.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dao As New DaoEmpresa
        Dim texto As String
        Dim ds As DataSet = dao.LicenciaAdquirida(IdEmpresa)
        texto = "ControlRisk®, " & My.Resources.Idioma.Licencia & " "
        ' Takes nombreEmpresa from the first row of the first returned table, so a company with no
        ' license row makes this index fail.
        Return texto & ds.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
#End Region


End Class
