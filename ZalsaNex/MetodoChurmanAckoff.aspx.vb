Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Web.UI.WebControls

Public Class MetodoChurmanAckoff
    Inherits BasePage

#Region "Variables"

    ''' <summary>
    ''' Page fields are not kept between requests. Page_Load fills them on each request, first from
    ''' the query string and then from the hidden labels, so they are only valid after Page_Load has
    ''' run.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer
    Private numeroParticipantes As Integer

#End Region

#Region "Métodos"

    ''' <summary>
    ''' On the first request the query string values are copied into labels, which persist across
    ''' postbacks. Every later request reads the ids and participant count back from those labels.
    ''' When a participant count is known, the rating grid is rebuilt so its dynamically added text
    ''' boxes exist again before the button handlers read them.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, _
                            ByVal e As System.EventArgs) _
                            Handles Me.Load

        ' Si no es un PostBack
        If Not IsPostBack Then

            ' LOS VALORES SELECCIONADOS EN EL MENU A LA PAGINA SGR.aspx
            ' ¿Obtiene empresa?
            If Not IsNothing(Request("IdEmpresa")) Then
                ' Request values are implicitly converted to Integer here, so a non-numeric query
                ' value throws an InvalidCastException instead of being ignored.
                idEmpresa = Request("IdEmpresa")
            End If

            ' ¿Obtiene estudio?
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = Request("IdEstudio")
                ' Fills the company and study name labels and the participant text box from the
                ' stored study.
                obtenerNombreEmpresaAndEstudio(idEstudio)
            End If

            ' ¿Obtiene numero participantes?
            If Not IsNothing(Request("numeroParticipantes")) Then
                numeroParticipantes = Request("numeroParticipantes")
            End If

            ' SE ENVIAN AL LABEL LOS VALORES OBTENIDOS
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudio.Text = Request("IdEstudio")
            lblNumParticipantes.Text = Request("numeroParticipantes")

            ' Carga la informacion de la tabla (si no esta vacia).
            CargaPriorizacion()

        End If

        ' LOS VALORES DEL ESTUDIO Y DE LA EMPRESA SON LOS QUE ESTAN EN EL LABEL
        If lblIdEmpresa.Text <> "" Then

            idEmpresa = lblIdEmpresa.Text
        End If

        If lblIdEstudio.Text <> "" Then
            idEstudio = lblIdEstudio.Text
        End If

        ' The grid is only created once a participant count is known, either from the query string
        ' or after btnAceptar_Click stores it in the label.
        If lblNumParticipantes.Text <> "" Then
            numeroParticipantes = lblNumParticipantes.Text

            ' Crear los controles
            CrearControles()
        End If
    End Sub

    ''' <summary>
    ''' Reads the first row of the study data set, so the study must exist. A null participant count
    ''' is shown as 0, so the user starts from that value.
    ''' </summary>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)

        Dim ISGR As ISistemaGestionRiesgosEtapaUno = _
                 LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)

        Dim dsDatosEstudio As DsEstudio = ISGR.CargarEstudio(idEstudio)

        lblNombreEstudio.Text = dsDatosEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsDatosEstudio.TblEstudio(0).nombreEmpresa
        If dsDatosEstudio.TblEstudio(0).IsnumeroParticipanteNull Then
            txtNumeroParticipantes.Text = "0"
        Else
            txtNumeroParticipantes.Text = dsDatosEstudio.TblEstudio(0).numeroParticipante
        End If


    End Sub

    ''' <summary>
    ''' Accepts only odd whole numbers of at least 3. If the parse fails, the message ends with
    ''' strEntero. The parity test halves the value and checks for a fraction. For 5, 5 / 2 = 2.5
    ''' and 2.5 Mod 1 = 0.5, so it is odd and valid. For 4, 2.0 Mod 1 = 0, so it is rejected with
    ''' strImpar. For 1, 0.5 is odd but below 3, so it is rejected with strMayorTres.
    ''' </summary>
    Protected Sub cvNumeroParticipantes_ServerValidate(ByVal source As Object, _
                                        ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) _
                                        Handles cvNumeroParticipantes.ServerValidate

        Dim valor As Integer

        Dim parsed As Boolean = Integer.TryParse(txtNumeroParticipantes.Text, valor)

        If parsed Then
            'Si el numero ingresado es par
            valor = args.Value
            Dim par As Double = valor / 2

            If par Mod 1 <> 0 Then

                If valor > 3 Or valor = 3 Then
                    args.IsValid = True
                Else

                    cvNumeroParticipantes.ErrorMessage = _
                        String.Format(Me.GetLocalResourceObject("cvNumeroParticipantes") & _
                        Me.GetLocalResourceObject("strMayorTres"))
                    args.IsValid = False

                End If
            Else
                cvNumeroParticipantes.ErrorMessage = _
                        String.Format(Me.GetLocalResourceObject("cvNumeroParticipantes") & _
                        Me.GetLocalResourceObject("strImpar"))
                args.IsValid = False
            End If
        Else
            cvNumeroParticipantes.ErrorMessage = _
                    String.Format(Me.GetLocalResourceObject("cvNumeroParticipantes") & _
                    Me.GetLocalResourceObject("strEntero"))
            args.IsValid = False
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the rating grid for the current study. Each row is a risk category of the study and
    ''' each extra column is an impact of the company. Impact cells hold three controls in a fixed
    ''' order: a TextBox for the vote count at index 0, a hidden Label with idImpacto at index 1,
    ''' and a hidden Label with valorImpacto at index 2. CargaPriorizacion, btnAceptar_Click and
    ''' GuardarCalificacion all read the cells by these indexes.
    ''' </summary>
    Private Sub CrearControles()

        Dim ISGRET2 As ISistemaGestionRiesgosEtapaDos = _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        Dim dsCategorias As DsEstudioCategoria = ISGRET2.ConsultarCategoriasPorEstudio(idEstudio)

        Dim IConfigGestionRiesgos As IConfiguracionElementoSGR = _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        Dim dsImpactos As DsImpacto = IConfigGestionRiesgos.ConsultarImpacto(idEmpresa)

        Dim dtCategorias As New DataTable
        Dim fila As DataRow

        Dim ctlCelda As TableCell

        ' Se generan las columnas con impactos

        Dim tipoInt32 As Type
        tipoInt32 = System.Type.GetType("System.Int32")
        Dim tipoString As Type
        tipoString = System.Type.GetType("System.String")

        ' The visible id and category column names come from the global Idioma resources, so the
        ' table's column names depend on the current language.
        Dim columnaId As String = String.Format(Me.GetGlobalResourceObject("Idioma", "lblId"))
        Dim nombreColumna As String = String.Format(Me.GetGlobalResourceObject("Idioma", "lblCategoria"))

        ' The first column holds idEstudioCategoria and is hidden in the grid. Its cell text is
        ' read back later as the key for saving and looking up votes.
        dtCategorias.Columns.Add("idEstudioCategoria", tipoInt32)
        dtCategorias.Columns.Add(columnaId, tipoInt32)
        dtCategorias.Columns.Add(nombreColumna, tipoString)

        Dim idxcelda As Integer = 0

        ' Impact text becomes a column name, so two impacts with the same text, or an impact text
        ' equal to another column name, make Columns.Add throw a DuplicateNameException.
        For Each impacto As DsImpacto.TblImpactoRow In dsImpactos.TblImpacto

            ' Se genera la columna de impacto
            dtCategorias.Columns.Add(impacto.texto, tipoString)
        Next

        ' Only the three fixed columns are filled. Impact columns stay empty and are replaced by
        ' input controls after binding.
        For Each fila_Categoria As DsEstudioCategoria.TblEstudioCategoriaRow In dsCategorias.TblEstudioCategoria

            fila = dtCategorias.NewRow
            fila("idEstudioCategoria") = fila_Categoria.idEstudioCategoria
            fila(columnaId) = fila_Categoria.idCategoriaRiesgo
            fila(nombreColumna) = fila_Categoria.descripcionCategoria
            dtCategorias.Rows.Add(fila)

        Next

        gvCategoriaSeleccionada.DataSource = dtCategorias
        gvCategoriaSeleccionada.DataBind()

        gvCategoriaSeleccionada.HeaderRow.Cells(0).Visible = False

        gvCategoriaSeleccionada.HeaderRow.Cells(2).Width = CInt("500")

        ' Grid cells follow the table columns by position. Cells 0 to 2 are the fixed columns, and
        ' cell n from 3 on belongs to impact n - 3. For example, with three impacts, cell 4 gets
        ' the ids of TblImpacto(1).
        For Each fila_grid As GridViewRow In gvCategoriaSeleccionada.Rows

            If fila_grid.RowType = DataControlRowType.DataRow Then

                fila_grid.Cells(0).Visible = False

                For idxcelda = 3 To fila_grid.Cells.Count - 1

                    ctlCelda = fila_grid.Cells(idxcelda)

                    Dim nuevaletraImpacto As New TextBox

                    nuevaletraImpacto.Width = 30
                    nuevaletraImpacto.Height = 17
                    nuevaletraImpacto.MaxLength = 3

                    ctlCelda.Controls.Add(nuevaletraImpacto)

                    'Label

                    Dim nuevoLblId As New Label

                    nuevoLblId.Text = dsImpactos.TblImpacto(idxcelda - 3).idImpacto
                    ' Hidden labels are not rendered, but they keep the impact id and value on the
                    ' server for this request, so the save and load loops need no second impact
                    ' query.
                    nuevoLblId.Visible = False

                    ctlCelda.Controls.Add(nuevoLblId)

                    Dim nuevoLblvalor As New Label

                    nuevoLblvalor.Text = dsImpactos.TblImpacto(idxcelda - 3).valorImpacto
                    nuevoLblvalor.Visible = False

                    ctlCelda.Controls.Add(nuevoLblvalor)

                Next
                ' Inicializar el contador de columnas, para tomar el primer TextBox insertado

                idxcelda = 3

            End If

        Next

    End Sub

    ''' <summary>
    ''' Runs only on the first load. If the study already has saved Churman ratings, it builds the
    ''' grid and puts each saved vote count into its text box. It also shows the participant count
    ''' and binds the result grid with scores.
    ''' </summary>
    Private Sub CargaPriorizacion()

        Dim ISGRET2 As ISistemaGestionRiesgosEtapaDos = _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        Dim idxcelda, idxIdEstudioCategoria, idxIdCategoriaRiesgo, idxIdImpacto, valorVoto, idxvalorImpacto As Integer
        Dim ctlCelda As TableCell
        Dim letraImpacto As TextBox
        Dim numParticipantes As Integer = 0


        Dim lblIdImpacto As Label
        Dim lblvalorImpacto As Label

        Dim dsCalificacionChurman As DsCalificacion = ISGRET2.ConsultarCalificacionChurmanPoridEstudio(idEstudio)
        'Solo se llena si hay informacion
        If dsCalificacionChurman.Tables(0).Rows.Count > 0 Then
            'Se crean controles
            CrearControles()
            'se llena los controles
            'gvCategoriaSeleccionada

            For Each fila_grid As GridViewRow In gvCategoriaSeleccionada.Rows

                If fila_grid.RowType = DataControlRowType.DataRow Then
                    ' Cell text is implicitly converted to Integer. This relies on cell 0 holding
                    ' idEstudioCategoria as CrearControles bound it.
                    idxIdEstudioCategoria = fila_grid.Cells(0).Text
                    idxIdCategoriaRiesgo = fila_grid.Cells(1).Text

                    ' The sum restarts for each row, so after the loop it holds the last row's
                    ' total only. Saving requires each row to add up to the participant count, so
                    ' for 7 participants a last row of 3, 2 and 2 gives 7.
                    numParticipantes = 0

                    For idxcelda = 3 To fila_grid.Cells.Count - 1

                        ctlCelda = fila_grid.Cells(idxcelda)

                        ' The controls are cast by index, which depends on the order in which
                        ' CrearControles adds them.
                        lblIdImpacto = ctlCelda.Controls(1)
                        lblvalorImpacto = ctlCelda.Controls(2)

                        idxIdImpacto = lblIdImpacto.Text
                        idxvalorImpacto = lblvalorImpacto.Text

                        letraImpacto = ctlCelda.Controls(0)
                        valorVoto = ObtenerVotos(dsCalificacionChurman, idxIdEstudioCategoria, idxIdImpacto)
                        letraImpacto.Text = valorVoto

                        numParticipantes = numParticipantes + valorVoto

                    Next

                End If

            Next

            ' Writes the vote total worked out above into the participant count text box.
            txtNumeroParticipantes.Text = numParticipantes

            'buscar valores en ds calificacion
            'gvCalificacion
            Dim DaoCategoriaRiesgoEstudio As Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoCategoriaRiesgoEstudio = _
               Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoCategoriaRiesgoEstudio)

            ' The new data set is replaced by the one returned from the data access call on the
            ' next line.
            Dim dsCategoriaRiesgoEstudio As New DsEstudioCategoria
            dsCategoriaRiesgoEstudio = DaoCategoriaRiesgoEstudio.ConsultarCategoriaRiesgoPorIdEstudio(idEstudio)

            gvCategoriaSeleccionada.HeaderRow.Cells(0).Visible = False
            gvCategoriaSeleccionada.HeaderRow.Cells(2).Width = CInt("400")

            ' gvCalificacion lists the study's categories, and AdicionarPuntaje then fills each
            ' row's score label.
            gvCalificacion.DataSource = dsCategoriaRiesgoEstudio
            gvCalificacion.DataBind()

            gvCalificacion.Visible = True

            AdicionarPuntaje(idEstudio)

            ' Copies the header and row heights from the rating grid so the two grids line up row
            ' by row.
            gvCalificacion.HeaderRow.Height = gvCategoriaSeleccionada.HeaderRow.Height
            gvCalificacion.RowStyle.Height = gvCategoriaSeleccionada.RowStyle.Height

        End If

    End Sub

    ''' <summary>
    ''' Runs only when the page validators pass, including the odd, at least 3 participant rule. It
    ''' stores the count, swaps the buttons so saving and going back become possible, rebuilds the
    ''' grid, and reloads any votes already saved.
    ''' </summary>
    Protected Sub btnAceptar_Click(ByVal sender As Object, _
                               ByVal e As System.EventArgs) _
                               Handles btnAceptar.Click

        If Page.IsValid Then

            Dim ISGRET2 As ISistemaGestionRiesgosEtapaDos = _
                LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

            ' Keeping the count in the label makes Page_Load recreate the grid on later postbacks,
            ' such as a click on btnGuardar.
            lblNumParticipantes.Text = txtNumeroParticipantes.Text
            lblIdEstudio.Text = CStr(idEstudio)

            ISGRET2.AdicionarNumeroParticipante(idEstudio, lblNumParticipantes.Text)

            btnGuardar.Visible = True
            btnVolver.Visible = True
            btnAceptar.Visible = False

            CrearControles()

            Dim ISGRET2a As ISistemaGestionRiesgosEtapaDos = _
                LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

            Dim dsCalificacionChurman As DsCalificacion

            Dim idxcelda, idxIdEstudioCategoria, idxIdCategoriaRiesgo, idxIdImpacto, valorVoto, idxvalorImpacto As Integer
            Dim ctlCelda As TableCell
            Dim letraImpacto As TextBox


            Dim lblIdImpacto As Label
            Dim lblvalorImpacto As Label


            dsCalificacionChurman = ISGRET2a.ConsultarCalificacionChurmanPoridEstudio(idEstudio)

            ' Same fill as in CargaPriorizacion, but without summing, so the accepted participant
            ' count in the text box is kept.
            For Each fila_grid As GridViewRow In gvCategoriaSeleccionada.Rows

                If fila_grid.RowType = DataControlRowType.DataRow Then
                    idxIdEstudioCategoria = fila_grid.Cells(0).Text
                    idxIdCategoriaRiesgo = fila_grid.Cells(1).Text

                    For idxcelda = 3 To fila_grid.Cells.Count - 1

                        ctlCelda = fila_grid.Cells(idxcelda)

                        lblIdImpacto = ctlCelda.Controls(1)
                        lblvalorImpacto = ctlCelda.Controls(2)

                        idxIdImpacto = lblIdImpacto.Text
                        idxvalorImpacto = lblvalorImpacto.Text

                        letraImpacto = ctlCelda.Controls(0)
                        valorVoto = ObtenerVotos(dsCalificacionChurman, idxIdEstudioCategoria, idxIdImpacto)
                        letraImpacto.Text = valorVoto

                    Next

                End If

            Next

        End If

    End Sub

    ''' <summary>
    ''' Linear scan for the first rating row with both the impact id and the study category id. It
    ''' returns 0 when none is found, so cells with no saved rating show 0.
    ''' </summary>
    Private Function ObtenerVotos(ByVal calificacion As DsCalificacion, ByVal idEstudioCategoria As Integer, ByVal idImpacto As Integer) As Integer

        For Each fila_calificacion As DsCalificacion.TblCalificacionRow In calificacion.TblCalificacion
            If fila_calificacion.idImpacto = idImpacto And _
                fila_calificacion.idEstudioCategoria = idEstudioCategoria Then
                Return fila_calificacion.numeroVoto
            End If
        Next
        Return 0
    End Function

    Private Function ObtenerIdImpacto(ByVal dsImpactos As DsImpacto, ByVal nombre As String)

        For Each impacto As DsImpacto.TblImpactoRow In dsImpactos.TblImpacto
            If impacto.texto = nombre Then
                Return impacto.texto
            End If
        Next

        Return 0
    End Function

    ''' <summary>
    ''' Reads every impact cell of the grid into a new ratings data set. All row errors are
    ''' collected into one business exception and thrown together, so the user sees every faulty row
    ''' at once. Nothing is saved if any error exists. On success the saved categories are bound to
    ''' gvCalificacion with their scores.
    ''' </summary>
    Private Sub GuardarCalificacion()

        Dim dsCalificacionChurman As DsCalificacion
        dsCalificacionChurman = New DsCalificacion

        Dim idxFila, idxcelda, idEstudioCategriaTemp, idCategoriaRiesgoTemp, idxIdImpactoTemp, idxValorImpactoTemp, idx As Integer
        idx = 0


        Dim ctlCelda As TableCell
        Dim letraImpacto As TextBox

        Dim lblIdImpacto As Label
        Dim lblvalor As Label

        Dim valorLeido As Integer
        Dim valor1 As Integer
        Dim valor As Integer

        Dim parsed As Boolean

        'Crear el ds de Calificación Churman
        'Recorre las filas de la Grilla a la cantidad de Filas en el estudio 
        'gvCategoriaSeleccionada
        'Recorrer las columnas a la cantidad de Columnas

        Dim excepcionLN As New ExceptionLogicaNegocio

        For Each fila_grid As GridViewRow In gvCategoriaSeleccionada.Rows

            If fila_grid.RowType = DataControlRowType.DataRow Then
                ' RowIndex is zero-based, and the error messages get idxFila + 1 so rows are
                ' numbered from 1.
                idxFila = fila_grid.RowIndex

                valor1 = 0

                idEstudioCategriaTemp = CInt(fila_grid.Cells(0).Text)
                idCategoriaRiesgoTemp = CInt(fila_grid.Cells(1).Text)

                For idxcelda = 3 To fila_grid.Cells.Count - 1

                    ctlCelda = fila_grid.Cells(idxcelda)
                    lblIdImpacto = ctlCelda.Controls(1)
                    idxIdImpactoTemp = lblIdImpacto.Text

                    ctlCelda = fila_grid.Cells(idxcelda)
                    lblvalor = ctlCelda.Controls(2)
                    idxValorImpactoTemp = lblvalor.Text

                    letraImpacto = ctlCelda.Controls(0)

                    parsed = Integer.TryParse(letraImpacto.Text, valorLeido)

                    ' An empty text box counts as zero votes. Text that is not an integer only
                    ' adds an error carrying the row number.
                    If parsed Or letraImpacto.Text = "" Then
                        If letraImpacto.Text <> "" Then
                            valor = letraImpacto.Text
                        Else
                            valor = 0
                        End If
                    Else
                        Dim errLN As New ErrorLogicaNegocio

                        errLN.Descripcion = String.Format(Me.GetLocalResourceObject("errNoEsNumero"), idxFila + 1)
                        excepcionLN.agregarError(errLN)

                    End If

                    ' valor1 collects the row's vote total, which is checked against the
                    ' participant count after the cell loop.
                    valor1 = valor1 + valor

                    ' The table starts empty and gets one row per cell, so idx always points at
                    ' the row just added. idCalificacion is set to 0 for every new rating.
                    dsCalificacionChurman.TblCalificacion.AddTblCalificacionRow(dsCalificacionChurman.TblCalificacion.NewTblCalificacionRow)

                    dsCalificacionChurman.TblCalificacion(idx).idCalificacion = 0
                    dsCalificacionChurman.TblCalificacion(idx).idEstudioCategoria = idEstudioCategriaTemp
                    dsCalificacionChurman.TblCalificacion(idx).idCategoriaRiesgo = idCategoriaRiesgoTemp
                    dsCalificacionChurman.TblCalificacion(idx).idImpacto = idxIdImpactoTemp
                    dsCalificacionChurman.TblCalificacion(idx).valorImpacto = idxValorImpactoTemp
                    dsCalificacionChurman.TblCalificacion(idx).numeroVoto = valor
                    dsCalificacionChurman.TblCalificacion(idx).idEstudio = idEstudio
                    dsCalificacionChurman.TblCalificacion(idx).idEmpresa = idEmpresa

                    idx = idx + 1
                Next

                ' Each category row must total exactly the participant count. For 5 participants,
                ' votes of 2, 1 and 1 give 4, which is below 5, so errNumMenorVotos is reported
                ' for that row. A total above 5 gives errNumMayorVotos.
                If valor1 <> txtNumeroParticipantes.Text Then
                    Dim errLN As New ErrorLogicaNegocio
                    If valor1 < txtNumeroParticipantes.Text Then
                        errLN.Descripcion = String.Format(Me.GetLocalResourceObject("errNumMenorVotos"), idxFila + 1)
                    Else
                        errLN.Descripcion = String.Format(Me.GetLocalResourceObject("errNumMayorVotos"), idxFila + 1)
                    End If
                    excepcionLN.agregarError(errLN)

                End If

            End If

        Next

        'Generar execpcion de lógica de negocio
        If excepcionLN.getListaErrores.Count > 0 Then
            Throw excepcionLN
        End If

        Dim ISGRET2 As ISistemaGestionRiesgosEtapaDos = _
                LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        Dim dsCategoriaEstudio As DsEstudioCategoria

        ' The save call returns the study's category data that the result grid is bound to.
        dsCategoriaEstudio = ISGRET2.GuardarCalificacionChurman(dsCalificacionChurman)

        gvCategoriaSeleccionada.HeaderRow.Cells(0).Visible = False
        gvCategoriaSeleccionada.HeaderRow.Cells(2).Width = CInt("400")

        gvCalificacion.DataSource = dsCategoriaEstudio
        gvCalificacion.DataBind()

        AdicionarPuntaje(idEstudio)

        gvCalificacion.HeaderRow.Height = gvCategoriaSeleccionada.HeaderRow.Height
        gvCalificacion.RowStyle.Height = gvCategoriaSeleccionada.RowStyle.Height

        gvCalificacion.Visible = True

    End Sub

    ''' <summary>
    ''' Fills the lblPuntaje label in the first cell of each result row with the second column of
    ''' the Churman score query. The match compares each row's data key with idEstudioCategoria, and
    ''' rows with no matching score keep their label unchanged.
    ''' </summary>
    Private Sub AdicionarPuntaje(ByVal idEstudio As Integer)
        Dim daoDaoPriorizaCategoria As New Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos.DaoPriorizaCategoria
        Dim dsPunatajeChurman As DataSet

        dsPunatajeChurman = daoDaoPriorizaCategoria.ConsultarPuntajeChurman(idEstudio)

        For Each filaCalificacion As GridViewRow In gvCalificacion.Rows

            If filaCalificacion.RowType = DataControlRowType.DataRow Then

                For Each fila_Puntaje As DataRow In dsPunatajeChurman.Tables(0).Rows

                    If fila_Puntaje.Item("idEstudioCategoria") = gvCalificacion.DataKeys(filaCalificacion.RowIndex).Value Then
                        CType(filaCalificacion.Cells(0).FindControl("lblPuntaje"), Label).Text = fila_Puntaje.Item(1)
                    End If


                Next

            End If

        Next

    End Sub

    ''' <summary>
    ''' Only the business exception thrown by GuardarCalificacion is caught and shown in the error
    ''' control. Any other exception propagates. On success, earlier errors are hidden and the
    ''' success text is shown.
    ''' </summary>
    Protected Sub btnGuardar_Click(ByVal sender As Object, _
                                   ByVal e As System.EventArgs) _
                                   Handles btnGuardar.Click

        Try

            GuardarCalificacion()

            ucErroresLN.Visible = False
            lblExito.Text = String.Format(Me.GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True

        Catch excepcionLogicaNegocio As ExceptionLogicaNegocio

            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(excepcionLogicaNegocio)
        End Try

    End Sub

    ''' <summary>
    ''' Turns the numeric impact in each result row into its impact text. The impact list is queried
    ''' again for every bound row, including header and footer rows.
    ''' </summary>
    Protected Sub gvCalificacion_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs) Handles gvCalificacion.RowDataBound

        Dim configuracionElementosGR As IConfiguracionElementoSGR = _
            LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        Dim dsImpactos As DsImpacto = configuracionElementosGR.ConsultarImpacto(idEmpresa)

        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblImpacto As Label = CType(e.Row.FindControl("lblImpacto"), Label)
            Dim lblPromedioImpacto As Label = CType(e.Row.FindControl("lblPromedioImpacto"), Label)

            If lblImpacto.Text <> "" Then
                ' CInt fails on non-numeric text and rounds decimal text to the nearest even value
                ' on ties, for example "2.5" becomes 2 and "3.5" becomes 4.
                lblPromedioImpacto.Text = ObtenerTextoImpacto(dsImpactos, CInt(lblImpacto.Text))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the text of the first impact whose valorImpacto equals the given value. It returns 0
    ''' when none matches, and that value is shown as "0" in the label.
    ''' </summary>
    Private Function ObtenerTextoImpacto(ByVal dsImpactos As DsImpacto, ByVal promedioImpacto As Integer)

        For Each impacto As DsImpacto.TblImpactoRow In dsImpactos.TblImpacto
            If impacto.valorImpacto = promedioImpacto Then
                Return impacto.texto
            End If
        Next

        Return 0
    End Function

    ''' <summary>
    ''' Goes back to the method selection page and carries the company and study ids read from the
    ''' labels in Page_Load.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, _
                                  ByVal e As System.EventArgs) _
                                  Handles btnVolver.Click

        Response.Redirect("SeleccionarMetPriorizacionCRiesgos.aspx?IdEmpresa=" + CStr(idEmpresa) + "&IdEstudio=" + CStr(idEstudio))

    End Sub

#End Region
End Class
