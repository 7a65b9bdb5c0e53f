' Builds a Telerik report of the threats in one study, showing existing protection and residual
' risk with color-coded cells. When rendering starts, the NeedDataSource handler loads that
' study's threat rows. It then colors a fixed grid of text boxes from the company's semaphore
' configuration and sets the company logo. IdEmpresa and IdEstudio must be set before rendering:
' their setters write the report parameters, and the handler reads the backing fields. Public
' shared functions supply localized captions and lookups that report expressions can call.
Imports System.Drawing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports System.Data.SqlClient

Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatosImpl
Imports Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos
Imports System.Data

Partial Public Class ReporteProteccionExistenteYRiesgoResidualSAPEPorAmenaza
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
        ' Clearing the design-time source means the rows come only from the NeedDataSource
        ' handler, which Telerik raises only when DataSource is Nothing.
        Me.DataSource = Nothing
    End Sub

    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is updated before the field. This relies on the report defining
            ' a parameter named IdEmpresa.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
     ''' <summary>
     ''' Has no declared return type, so it returns Object. It takes the name from the first row
     ''' that CargarEmpresa returns and assumes at least one row exists.
     ''' </summary>
     Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim ServicioEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = _
                                   LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim DataSet As LogicaNegocio.DsEmpresa
        DataSet = ServicioEmpresa.CargarEmpresa(IdEmpresa)

        Return DataSet.tblEmpresa(0).nombreEmpresa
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
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    ''' <summary>
    ''' Like InicializarEmpresa, this relies on the report defining a parameter named IdEstudio.
    ''' </summary>
    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub


    ''' <summary>
    ''' Reads the study name from the first row of CargarEstudio and assumes that row exists. The
    ''' return type is undeclared, so it returns Object.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim ServicioEstudio As LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = _
                    LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim DataSet As LogicaNegocio.DsEstudio
        DataSet = ServicioEstudio.CargarEstudio(IdEstudio)

        Return DataSet.TblEstudio(0).nombreEstudio
    End Function
    Public Shared Function ReporteProteccionExistenteYRiesgoResidualSAPEPorAmenaza() As String
        Return My.Resources.Idioma.ReporteProteccionExistenteYRiesgoResidualSAPEPorAmenaza
    End Function

    Public shared Function IdAmenaza() as String
        Return My.Resources.Idioma.Id
    End Function
    Public shared Function Escenario() as String
        Return My.Resources.Idioma.Escenario
    End Function
    Public shared Function RiesgoAntesControles() as String
        ' Every space in the caption becomes a line break, so each word sits on its own line. For
        ' example, a three-word caption renders as three stacked lines.
        Dim cadena As String = My.Resources.Idioma.RiesgoAntesControles
        Dim reemplazar As String = " "
        Dim sustituir As String = vbNewLine
        RiesgoAntesControles = Replace(cadena, reemplazar, sustituir)
    End Function
    Public Shared Function ProteccionExistente() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function
    Public Shared Function RiesgoResidual() As String
        Return My.Resources.Idioma.RiesgoResidual
    End Function
    Public Shared Function NombreAmenaza() as String
        Return My.Resources.Idioma.NombreAmenaza
    End Function
  Public shared Function Valor() as String
        Return My.Resources.Idioma.Valor
  End Function
    ''' <summary>
    ''' Joins the idAmenaza values returned for the study, risk and protection into one
    ''' comma-separated string. Rows with ids 3, 7 and 9 give "3, 7, 9", and no rows give an empty
    ''' string. The function name serves as the accumulator.
    ''' </summary>
    Public Shared Function Amenazas(ByVal idRiesgo As Integer, ByVal idProteccion As integer, ByVal idEstudio As Integer) As String
        Dim daoAmenaza As New DaoEstudioAmenaza
        Dim AmenazaInherente As DataSet = daoAmenaza.ConsultarAmenazasPEyRRPorEstudio(idEstudio, idRiesgo, idProteccion)
        Amenazas = ""
        For Each dataRow As DataRow In AmenazaInherente.Tables(0).Rows
            ' The first value is written without a separator, so the result never starts with ",
            ' ".
            If Amenazas = "" Then
                Amenazas = dataRow.Item("idAmenaza")
            Else
                Amenazas = Amenazas & ", " & dataRow.Item("idAmenaza")
            End If
        Next
        Return Amenazas
    End Function
    ''' <summary>
    ''' Runs once the report needs data. It sets the data on the processing instance passed as
    ''' sender, not on this definition object.
    ''' </summary>
    Private Sub ReporteProteccionExistenteYRiesgoResidualSAPEPorAmenaza_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim dao As New DaoEstudioAmenaza
        Dim processingReport = DirectCast(sender, Telerik.Reporting.Processing.Report)
        Dim ds As DataSet
        ' Uses the same query as Amenazas, with 0 passed for the risk and protection arguments.
        processingReport.DataSource = dao.ConsultarAmenazasPEyRRPorEstudio(IdEstudio, 0, 0)

        Dim ServicioEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = _
            LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        ' The company record supplies idMetodo, which selects which semaphore configuration colors
        ' the grid.
        Dim DSEmpresa As LogicaNegocio.DsEmpresa = ServicioEmpresa.ObtenerNombreMetodoPorEmpresa(IdEmpresa)


        Dim daoSemaforo As New AccesoDatosImpl.ConfiguracionElementoSGR.DaoSemaforo
        ds = daoSemaforo.ConsultarSemaforo(DSEmpresa.tblEmpresa(0).idMetodo, 0, 0)
        ' Painting happens here, before the report body is processed, so every data row sees the
        ' grid already colored.
        PintarMatriz(ds.Tables(0))
        '----------LOGO -------------
        Dim ConfiguracionEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = _
         LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)

        ' Loads the company a second time, this time through CargarEmpresa, to read the logo from
        ' its first row.
        Dim DataSet As LogicaNegocio.DsEmpresa = ConfiguracionEmpresa.CargarEmpresa(IdEmpresa)

        Me.picLogo.Value = DataSet.tblEmpresa(0).logo
    End Sub
       ''' <summary>
       ''' Pads the localized word with spaces so it can sit between two values in a concatenated
       ''' expression.
       ''' </summary>
       Public shared function de() as String
        return " " & My.Resources.Idioma.de & " "
    End function
    ''' <summary>
    ''' Maps each semaphore row to one fixed text box. ejeX (1 to 5) picks the column suffix. ejeY
    ''' 1, 2 and 3 pick txt3_, txt2_ and txt1_, and ejeY 4 picks a TextBoxNN cell. For example,
    ''' ejeX=2, ejeY=3 with color "rojo" paints txt1_2 red. Coordinates outside these ranges match
    ''' no case and are ignored. If two rows share a cell, the later one wins.
    ''' </summary>
    Private Sub PintarMatriz(Semaforo As DataTable)
        For Each dr As DataRow In Semaforo.Rows
            ' The Item values are Objects, so each Case comparison with an integer literal is
            ' resolved at run time.
            Select Case dr.Item("ejeX")
                Case 1
                    Select Case dr.Item("ejeY")
                        Case 1

                            txt3_1.Style.BackgroundColor = ColorFondo(dr.Item("color"))

                        Case 2

                            txt2_1.Style.BackgroundColor = ColorFondo(dr.Item("color"))

                        Case 3

                            txt1_1.Style.BackgroundColor = ColorFondo(dr.Item("color"))

                        Case 4
                            TextBox19.Style.BackgroundColor = ColorFondo(dr.Item("color"))


                    End Select
                Case 2
                    Select Case dr.Item("ejeY")
                        Case 1

                            txt3_2.Style.BackgroundColor = ColorFondo(dr.Item("color"))

                        Case 2

                            txt2_2.Style.BackgroundColor = ColorFondo(dr.Item("color"))

                        Case 3

                            txt1_2.Style.BackgroundColor = ColorFondo(dr.Item("color"))

                        Case 4

                            TextBox21.Style.BackgroundColor = ColorFondo(dr.Item("color"))
                    End Select
                Case 3
                    Select Case dr.Item("ejeY")
                        Case 1

                            txt3_3.Style.BackgroundColor = ColorFondo(dr.Item("color"))

                        Case 2

                            txt2_3.Style.BackgroundColor = ColorFondo(dr.Item("color"))

                        Case 3

                            txt1_3.Style.BackgroundColor = ColorFondo(dr.Item("color"))

                        Case 4

                            TextBox24.Style.BackgroundColor = ColorFondo(dr.Item("color"))
                    End Select
                Case 4
                    Select Case dr.Item("ejeY")
                        Case 1

                            txt3_4.Style.BackgroundColor = ColorFondo(dr.Item("color"))

                        Case 2

                            txt2_4.Style.BackgroundColor = ColorFondo(dr.Item("color"))

                        Case 3

                            txt1_4.Style.BackgroundColor = ColorFondo(dr.Item("color"))

                        Case 4

                            TextBox25.Style.BackgroundColor = ColorFondo(dr.Item("color"))
                    End Select
                Case 5
                    Select Case dr.Item("ejeY")
                        Case 1

                            txt3_5.Style.BackgroundColor = ColorFondo(dr.Item("color"))

                        Case 2

                            txt2_5.Style.BackgroundColor = ColorFondo(dr.Item("color"))


                        Case 3

                            txt1_5.Style.BackgroundColor = ColorFondo(dr.Item("color"))

                        Case 4

                            TextBox26.Style.BackgroundColor = ColorFondo(dr.Item("color"))
                    End Select

            End Select

        Next
    End Sub
    ''' <summary>
    ''' Matches the exact lowercase Spanish names only. Any other text falls through without a
    ''' Return, so the function yields the default Color value.
    ''' </summary>
    Private Function ColorFondo(Fondo As String) As Color
        Select Case Fondo
            Case "amarillo"
                Return System.Drawing.Color.Yellow
            Case "rojo"
                Return System.Drawing.Color.Red
            Case "naranja"
                Return System.Drawing.Color.Orange
            Case "verde"
                Return System.Drawing.Color.Green
        End Select

    End Function
    ''' <summary>
    ''' Handles both TextBox15 and TextBox17. A bound value may carry a color tag such as "{rojo}".
    ''' The first tag found, checked in the order green, yellow, orange, red, sets the background,
    ''' and every copy of that tag is stripped from the text. For example, "Alto{rojo}" displays as
    ''' "Alto" on red.
    ''' </summary>
    Private Sub TextBox17_ItemDataBound(sender As Object, e As EventArgs) Handles TextBox15.ItemDataBound, TextBox17.ItemDataBound
        ' Only the processing-time item can be changed per row. Edits to the definition text box
        ' would apply to every row.
        Dim item = DirectCast(sender, Telerik.Reporting.Processing.TextBox)

        Dim value = CStr(item.Value)

        If value.Contains("{verde}") Then
            item.Style.BackgroundColor = Color.Green
            ' Green is the only case that also changes the text color, to yellow.
            item.Style.Color = Color.Yellow
            ' Any other tag in the same value stays in the displayed text.
            item.Value = Replace(value, "{verde}", "")
        ElseIf value.Contains("{amarillo}") Then
            item.Style.BackgroundColor = Color.Yellow
            item.Value = Replace(value, "{amarillo}", "")

        ElseIf value.Contains("{naranja}") Then
            item.Style.BackgroundColor = Color.Orange
            item.Value = Replace(value, "{naranja}", "")
        ElseIf value.Contains("{rojo}") Then
            item.Style.BackgroundColor = Color.Red
            item.Value = Replace(value, "{rojo}", "")
        End If
    End Sub
    ''' <summary>
    ''' Builds a footer from a fixed brand prefix, the localized license caption and the
    ''' nombreEmpresa column of the first LicenciaAdquirida row. The company needs at least one such
    ''' row.
    ''' </summary>
    Public Shared Function Licencia(IdEmpresa As Integer) As String
        Dim ServicioEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = _
                   LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)

        Dim daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa

        Dim ds As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & ds.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
End Class
