' Prioritises a study's risk categories in two ways: Churman ratings and a Delphy evaluation. Each
' save runs in one database transaction. It marks the study's "PriorizarClasesRiesgo"
' state-machine step as in study, writes the data, records the method used in the study's
' evaluacionDelphy flag, marks the step finished and commits. State corrections through DaoProceso
' run only after the commit. The Churman path then averages impact per category and numbers the
' categories, while the Delphy path rebuilds five equal-width impact ranges and places each
' category in the range holding its score.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos
Imports Com.Alvozo.Core.MaquinaDeEstados
Imports Com.Alvozo.Core.MaquinaDeEstados.Dao
Imports Com.Alvozo.LogicaNegocio

Namespace GestorSGR
''' <summary>
''' Apart from the singleton field it holds no state, because every method fetches its DAOs again
''' from LocalizadorAccesoDatos, so the shared instance carries no per-study data between calls.
''' </summary>
Public Class GestorPriorizaCategoria
    ''' <summary>
    ''' Lazily created shared instance; the private constructor leaves getInstance as the only way
    ''' to obtain one.
    ''' </summary>
    Private Shared instance As GestorPriorizaCategoria = Nothing

    Private Sub New()
    End Sub

    Public Shared Function getInstance() As GestorPriorizaCategoria
        ' The first call creates the instance and every later call returns that same object.
        If IsNothing(instance) Then
            instance = New GestorPriorizaCategoria
        End If
        Return instance
    End Function

    'Metodo para guardar calificaciones churman
    Public Function GuardarCalificacionChurman(ByVal calificacion As DsCalificacion) As DsEstudioCategoria

        ' Replaces all Churman ratings of a study and returns its categories with fresh averages
        ' and positions. The study id comes from the first rating row, so the dataset needs at
        ' least one row; an empty table throws inside the Try and the transaction is rolled back.
        Dim daoPriorizaCategoria As IDaoPriorizaCategoria
        daoPriorizaCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPriorizaCategoria)

        ' One IDataBase is passed to every write below, so they commit or roll back together.
        Dim db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), AccesoDatos.IDataBase)

        Try
            db.BeginTran()

            Dim procesoDao As DaoProceso
            Dim menu As Integer

            Dim idestudio As Integer = calificacion.TblCalificacion(0).idEstudio
            ' The step is set to EnEstudio first; if a later step fails, the rollback also undoes
            ' this change.
            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idestudio, "MetodologiaSistemaGestionDeRiesgos", "PriorizarClasesRiesgo", EstadoPosible.EnEstudio, db)
            ' Existing ratings are deleted before the new rows are inserted, so saving again
            ' replaces the ratings instead of adding to them.
            daoPriorizaCategoria.EliminarCalificacionChurman(calificacion, db)
            For Each registroCalificacion As DsCalificacion.TblCalificacionRow In calificacion.TblCalificacion
                Dim total As Integer = 0
                ' A row's total is its impact value times its vote count, e.g. valorImpacto 3 with
                ' 4 votes stores 12; AsignarCriticidad later sums these totals.
                total = registroCalificacion.valorImpacto * registroCalificacion.numeroVoto
                registroCalificacion.total = total
                Dim id_calificacion As Long
                id_calificacion = daoPriorizaCategoria.GuardarCalificacionChurman(registroCalificacion, db)
                ' Sets the study's evaluacionDelphy flag to False, recording that the Churman
                ' method was used; it runs once per row with the same value.
                ActualizarCampoEvaluacionDelphy(idestudio, False, db)
            Next

            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idestudio, "MetodologiaSistemaGestionDeRiesgos", "PriorizarClasesRiesgo", EstadoPosible.Terminado, db)

            db.CommitTran()

            ' CorregirEstados runs after the commit on the menu id looked up by step name, so its
            ' work is not part of the transaction above.
            procesoDao = New DaoProceso
            menu = procesoDao.ObtenerMenu("PriorizarClasesRiesgo")

            procesoDao.CorregirEstados(idestudio, "MetodologiaSistemaGestionDeRiesgos", menu, 1, 3)

        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            ' The connection is closed whether the save succeeded or not.
            db.Close()
        End Try

        ' Averages and ranking are computed after the connection is closed, through DAO calls that
        ' receive no db, so they fall outside the transaction.
        Return AsignarCriticidad(calificacion)
    End Function

    ''' <summary>
    ''' Computes one average impact per category of the study and then numbers the categories. For
    ''' each category it sums the stored totals and votes of its Churman ratings and divides points
    ''' by votes; the company's method name decides how that quotient is rounded.
    ''' </summary>
    Private Function AsignarCriticidad(ByVal calificacion As DsCalificacion) As DsEstudioCategoria
        Dim totalRegistros As Integer
        Dim totalvotos As Integer
        Dim totalpuntajeObtenido As Integer
        Dim promedio As Integer
        Dim vpunt As Decimal
        Dim vvot As Decimal
        Dim tpromedio As Decimal
        Dim posicion As Integer
        Dim metodo As String
        Dim empresa As String = "MECI"
        Dim daoCategoriaRiesgoArea As DaoCategoriaRiesgoEstudio
        Dim resultadoEvaluacion As DsEstudioCategoria
        Dim totalChurman As DsCalificacion
        ' The company id is read from the first rating row, the same row that supplies the study
        ' id.
        metodo = ObtenerMetodoEmpresa(CInt(calificacion.TblCalificacion(0).idEmpresa))

        Dim daoPriorizaCategoria As IDaoPriorizaCategoria
        daoPriorizaCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPriorizaCategoria)
        Dim DaoCategoriaRiesgoEstudio = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoEstudio), IDaoCategoriaRiesgoEstudio)
        Dim ds = DaoCategoriaRiesgoEstudio.ConsultarCategoriaRiesgoPorIdEstudio(calificacion.TblCalificacion(0).idEstudio)
        For Each registrocategoria As DsEstudioCategoria.TblEstudioCategoriaRow In ds.TblEstudioCategoria
            ' Totals are read back from storage, so the just-committed ratings are used rather
            ' than the rows passed in.
            totalChurman = daoPriorizaCategoria.ConsultarTotalChurmanPorIdEstudioAndPorIdEstudioCategoria(calificacion.TblCalificacion(0).idEstudio, registrocategoria.idEstudioCategoria)
            totalpuntajeObtenido = 0
            totalRegistros = 0
            totalvotos = 0
            vpunt = 0
            vvot = 0
            tpromedio = 0
            For Each regChurman As DsCalificacion.TblCalificacionRow In totalChurman.TblCalificacion
                'Calcular Total
                Dim punt As Integer = regChurman.total
                totalpuntajeObtenido = totalpuntajeObtenido + punt

                Dim vot As Integer = regChurman.numeroVoto
                totalvotos = totalvotos + vot

                ' These decimal copies are refreshed on every row, so after the loop they hold the
                ' category's full sums; a category with no ratings leaves both at 0 and the
                ' division below throws DivideByZeroException.
                vpunt = Convert.ToDecimal(totalpuntajeObtenido)
                vvot = Convert.ToDecimal(totalvotos)
            Next
            ' Decimal.Round rounds halves to even, so an average of 2.5 would give 2 and 4.5 would
            ' give 4; those two cases get one added to give 3 and 5. Other averages round as
            ' usual, e.g. 30 points over 8 votes is 3.75 and stores 4, and 3.5 already rounds up
            ' to 4.
            If (metodo <> empresa) Then
                tpromedio = vpunt / vvot
                If (tpromedio = 2.5 Or tpromedio = 4.5) Then
                    totalRegistros = CInt(Decimal.Add(decimal.Round(vpunt / vvot), 1))
                Else
                    totalRegistros = CInt(decimal.Round(vpunt / vvot))
                End If
            Else
                ' When the method name equals "MECI", CInt rounds the quotient (also half to even)
                ' and the integer is mapped to three levels: up to 7 gives 5, 8 to 14 gives 10, 15
                ' or more gives 20. For example, 45 points over 5 votes is 9 and stores 10.
                totalRegistros = CInt(vpunt / vvot)

                If totalRegistros < (7.49) Then
                    totalRegistros = 5

                ElseIf (7.5 <= totalRegistros) And (totalRegistros < 15) Then
                    totalRegistros = 10

                ElseIf 15 <= totalRegistros Then
                    totalRegistros = 20

                End If
            End If
            ' The rounded or mapped value is stored as the category's average impact, which the
            ' ordering query below reads.
            DaoCategoriaRiesgoEstudio.ColocarPromedioImpacto(registrocategoria.idEstudioCategoria, totalRegistros)


        Next

        'Ordenamiento
        daoCategoriaRiesgoArea = New DaoCategoriaRiesgoEstudio
        ' Positions follow the row order of this query, starting at 1 and rising by one, so three
        ' categories get 1, 2 and 3.
        resultadoEvaluacion = daoCategoriaRiesgoArea.ConsultarCategoriaRiesgoOrdenadoPorPromedioPuntaje(calificacion.TblCalificacion(0).idEstudio)
        posicion = 1
        For Each registro As DsEstudioCategoria.TblEstudioCategoriaRow In resultadoEvaluacion.TblEstudioCategoria
            DaoCategoriaRiesgoEstudio.AsignarPosicion(registro.idEstudioCategoria, posicion)
            posicion = posicion + 1
        Next

        ' Categories are read again so the result carries the averages and positions just written.
        Return DaoCategoriaRiesgoEstudio.ConsultarCategoriaRiesgoPorIdEstudio(calificacion.TblCalificacion(0).idEstudio)
    End Function

    ''' <summary>
    ''' Plain read of the study's stored Churman ratings.
    ''' </summary>
    Public Function ConsultarCalificacionChurmanPoridEstudio(ByVal idEstudio As Integer) As DsCalificacion
        Dim daoPriorizaCategoria As IDaoPriorizaCategoria
        daoPriorizaCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPriorizaCategoria)
        Return daoPriorizaCategoria.ConsultarCalificacionChurmanPoridEstudio(idEstudio)
    End Function

    ''' <summary>
    ''' Returns the method name from the company's first row, which AsignarCriticidad compares with
    ''' "MECI"; a company with no row throws.
    ''' </summary>
    Private Function ObtenerMetodoEmpresa(ByVal idEmpresa As Integer)

        Dim daoEmpresa As AccesoDatos.ConfiguracionEmpresa.IDaoEmpresa
        daoEmpresa = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEmpresa)
        Dim DsEmpresa As DsEmpresa
        DsEmpresa = daoEmpresa.ObtenerNombreMetodoPorIdEmpresa(idEmpresa)
        Dim nombreMetodo As String
        nombreMetodo = DsEmpresa.tblEmpresa(0).nombreMetodo
        Return nombreMetodo
    End Function

    ''' <summary>
    ''' Saves a Delphy evaluation and rebuilds the study's impact ranges in one transaction. The
    ''' order matters: the ranges must be saved before UbicarCategoriaEnRangoImpacto reads them back
    ''' through the same db, and the scores it places come from the rows passed in, not from
    ''' storage.
    ''' </summary>
    Public Function GuardarDelphy(ByVal delphy As DsDelphy) As Integer
        '+++++++++++++++++++ Evaluacion delphy ++++++++++++++++++++++++++++++++++++++'
        Dim daoPriorizaCategoria As IDaoPriorizaCategoria
        daoPriorizaCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPriorizaCategoria)

        Dim db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), AccesoDatos.IDataBase)

        Try
            db.BeginTran()
            Dim procesoDao As DaoProceso
            Dim menu As Integer

            Dim idestudio As Integer = delphy.TblDelphy(0).idEstudio
            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idestudio, "MetodologiaSistemaGestionDeRiesgos", "PriorizarClasesRiesgo", EstadoPosible.EnEstudio, db)

            daoPriorizaCategoria.GuardarDelphy(delphy, db)
            CalculoDeRangosImpactoParaPriorizar(delphy, db)
            UbicarCategoriaEnRangoImpacto(delphy, db)
            ' True here and False in the Churman save, so the flag records which method saved
            ' last.
            ActualizarCampoEvaluacionDelphy(idestudio, True, db)

            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idestudio, "MetodologiaSistemaGestionDeRiesgos", "PriorizarClasesRiesgo", EstadoPosible.Terminado, db)

            db.CommitTran()
            ' As in the Churman save, state correction runs only after the commit.
            procesoDao = New DaoProceso
            menu = procesoDao.ObtenerMenu("PriorizarClasesRiesgo")
            procesoDao.CorregirEstados(idestudio, "MetodologiaSistemaGestionDeRiesgos", menu, 1, 3)
        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try

    End Function

    Public Function ConsultarDelphy(ByVal idEstudio As Integer) As DsDelphy
        Dim daoPriorizaCategoria As IDaoPriorizaCategoria
        daoPriorizaCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPriorizaCategoria)
        Return daoPriorizaCategoria.ConsultarDelphy(idEstudio)
    End Function

    ''' <summary>
    ''' Replaces the study's five impact ranges. The full scale is (number of categories minus 1)
    ''' times participants, split into five equal parts. With 6 categories and 10 participants the
    ''' total is 50 and the ranges are 0–10, 10.01–20, 20.01–30, 30.01–40 and 40.01–50.
    ''' </summary>
    Private Sub CalculoDeRangosImpactoParaPriorizar(ByVal delphy As DsDelphy, ByVal db As AccesoDatos.IDataBase)
        Dim idEstudio As Integer = delphy.TblDelphy(0).idEstudio
        Dim DaoCategoriaRiesgoEstudio = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoEstudio), IDaoCategoriaRiesgoEstudio)
        ' Every category is unlinked first (range id 0), so none still points at a range deleted
        ' just below.
        For Each registroEstudioCategoria As DsDelphy.TblEstudioCategoriaRow In delphy.TblEstudioCategoria.Rows
            DaoCategoriaRiesgoEstudio.ActualizarConIdRangoImpactoUnEstudioCategoria(registroEstudioCategoria.idEstudioCategoria, 0, db)
        Next

        'Eliminar Rangos impacto
        Dim DaoRangoImpacto = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoImpacto), AccesoDatos.ConfiguracionElementoSGR.IDaoImpacto)
        DaoRangoImpacto.EliminarRangosImpacto(idEstudio, db)
        Dim daoEstudio = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio), IDaoEstudio)
        Dim ds As DsEstudio
        ds = daoEstudio.ConsultarEstudioPoridEstudio(idEstudio)
        Dim numeroPart As Integer = ds.TblEstudio(0).numeroParticipante
        ' Impact categories are taken by position: the first five rows of this result map in order
        ' to the five ranges, so fewer than five rows throws.
        Dim Impacto As DsImpacto = DaoRangoImpacto.consultarImpactoCategoria()
        Dim RangoImpacto As New DsRangoImpacto()
        Dim totalPuntaje As Decimal = (delphy.TblEstudioCategoria.Count - 1) * numeroPart
        Dim DivisionPuntaje As Decimal = totalPuntaje / 5
        ' A single row object is reused; each guardarRangoImpacto call saves its current values,
        ' which are then overwritten for the next range.
        RangoImpacto.TblRangoImpacto.AddTblRangoImpactoRow(RangoImpacto.TblRangoImpacto.NewTblRangoImpactoRow)
        RangoImpacto.TblRangoImpacto(0).valorDe = 0
        RangoImpacto.TblRangoImpacto(0).valorHasta = DivisionPuntaje
        RangoImpacto.TblRangoImpacto(0).idEstudio = idEstudio
        RangoImpacto.TblRangoImpacto(0).idImpactoCategoria = Impacto.TblImpacto(0).idImpactoCategoria
        DaoRangoImpacto.guardarRangoImpacto(RangoImpacto.TblRangoImpacto(0), db)
        ' Each lower bound starts 0.01 above the previous upper bound.
        RangoImpacto.TblRangoImpacto(0).valorDe = DivisionPuntaje + 0.01
        RangoImpacto.TblRangoImpacto(0).valorHasta = DivisionPuntaje * 2
        RangoImpacto.TblRangoImpacto(0).idEstudio = idEstudio
        RangoImpacto.TblRangoImpacto(0).idImpactoCategoria = Impacto.TblImpacto(1).idImpactoCategoria
        DaoRangoImpacto.guardarRangoImpacto(RangoImpacto.TblRangoImpacto(0), db)
        RangoImpacto.TblRangoImpacto(0).valorDe = DivisionPuntaje * 2 + 0.01
        RangoImpacto.TblRangoImpacto(0).valorHasta = DivisionPuntaje * 3
        RangoImpacto.TblRangoImpacto(0).idEstudio = idEstudio
        RangoImpacto.TblRangoImpacto(0).idImpactoCategoria = Impacto.TblImpacto(2).idImpactoCategoria
        DaoRangoImpacto.guardarRangoImpacto(RangoImpacto.TblRangoImpacto(0), db)
        RangoImpacto.TblRangoImpacto(0).valorDe = DivisionPuntaje * 3 + 0.01
        RangoImpacto.TblRangoImpacto(0).valorHasta = DivisionPuntaje * 4
        RangoImpacto.TblRangoImpacto(0).idEstudio = idEstudio
        RangoImpacto.TblRangoImpacto(0).idImpactoCategoria = Impacto.TblImpacto(3).idImpactoCategoria
        DaoRangoImpacto.guardarRangoImpacto(RangoImpacto.TblRangoImpacto(0), db)
        RangoImpacto.TblRangoImpacto(0).valorDe = DivisionPuntaje * 4 + 0.01
        RangoImpacto.TblRangoImpacto(0).valorHasta = DivisionPuntaje * 5
        RangoImpacto.TblRangoImpacto(0).idEstudio = idEstudio
        RangoImpacto.TblRangoImpacto(0).idImpactoCategoria = Impacto.TblImpacto(4).idImpactoCategoria
        DaoRangoImpacto.guardarRangoImpacto(RangoImpacto.TblRangoImpacto(0), db)

    End Sub

    ''' <summary>
    ''' Links each category to the first of the study's stored ranges whose bounds, both inclusive,
    ''' contain its puntajeObtenido. Ranges are tested in the order
    ''' ConsultarRangosImpactoPorIdEstudio returns them, read through the same db so the ranges
    ''' inserted in this transaction are visible. A score that fits no range, such as 10.005 in the
    ''' example above or one past the last bound, leaves the category at the range id 0 set earlier.
    ''' </summary>
    Private Sub UbicarCategoriaEnRangoImpacto(ByVal delphy As DsDelphy, ByVal db As AccesoDatos.IDataBase)
        'Ubicar la categoria en el RangoImpacto correspondiente
        Dim DaoRangoImpacto = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoImpacto), AccesoDatos.ConfiguracionElementoSGR.IDaoImpacto)
        Dim RangoEstudio = DaoRangoImpacto.ConsultarRangosImpactoPorIdEstudio(delphy.TblDelphy(0).idEstudio, db)
        Dim DaoCategoriaRiesgoEstudio = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoEstudio), IDaoCategoriaRiesgoEstudio)
        For Each registro As DsDelphy.TblEstudioCategoriaRow In delphy.TblEstudioCategoria.Rows

            If (RangoEstudio.TblRangoImpacto(0).valorDe = registro.puntajeObtenido Or RangoEstudio.TblRangoImpacto(0).valorDe < registro.puntajeObtenido) And (registro.puntajeObtenido < RangoEstudio.TblRangoImpacto(0).valorHasta Or registro.puntajeObtenido = RangoEstudio.TblRangoImpacto(0).valorHasta) Then
                DaoCategoriaRiesgoEstudio.ActualizarConIdRangoImpactoUnEstudioCategoria(registro.idEstudioCategoria, RangoEstudio.TblRangoImpacto(0).idRangoImpacto, db)

            ElseIf (RangoEstudio.TblRangoImpacto(1).valorDe = registro.puntajeObtenido Or RangoEstudio.TblRangoImpacto(1).valorDe < registro.puntajeObtenido) And (registro.puntajeObtenido < RangoEstudio.TblRangoImpacto(1).valorHasta Or registro.puntajeObtenido = RangoEstudio.TblRangoImpacto(1).valorHasta) Then
                DaoCategoriaRiesgoEstudio.ActualizarConIdRangoImpactoUnEstudioCategoria(registro.idEstudioCategoria, RangoEstudio.TblRangoImpacto(1).idRangoImpacto, db)
            ElseIf (RangoEstudio.TblRangoImpacto(2).valorDe = registro.puntajeObtenido Or RangoEstudio.TblRangoImpacto(2).valorDe < registro.puntajeObtenido) And (registro.puntajeObtenido < RangoEstudio.TblRangoImpacto(2).valorHasta Or registro.puntajeObtenido = RangoEstudio.TblRangoImpacto(2).valorHasta) Then
                DaoCategoriaRiesgoEstudio.ActualizarConIdRangoImpactoUnEstudioCategoria(registro.idEstudioCategoria, RangoEstudio.TblRangoImpacto(2).idRangoImpacto, db)
            ElseIf (RangoEstudio.TblRangoImpacto(3).valorDe = registro.puntajeObtenido Or RangoEstudio.TblRangoImpacto(3).valorDe < registro.puntajeObtenido) And (registro.puntajeObtenido < RangoEstudio.TblRangoImpacto(3).valorHasta Or registro.puntajeObtenido = RangoEstudio.TblRangoImpacto(3).valorHasta) Then
                DaoCategoriaRiesgoEstudio.ActualizarConIdRangoImpactoUnEstudioCategoria(registro.idEstudioCategoria, RangoEstudio.TblRangoImpacto(3).idRangoImpacto, db)
            ElseIf (RangoEstudio.TblRangoImpacto(4).valorDe = registro.puntajeObtenido Or RangoEstudio.TblRangoImpacto(4).valorDe < registro.puntajeObtenido) And (registro.puntajeObtenido < RangoEstudio.TblRangoImpacto(4).valorHasta Or registro.puntajeObtenido = RangoEstudio.TblRangoImpacto(4).valorHasta) Then
                DaoCategoriaRiesgoEstudio.ActualizarConIdRangoImpactoUnEstudioCategoria(registro.idEstudioCategoria, RangoEstudio.TblRangoImpacto(4).idRangoImpacto, db)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Read-only; returns the study's stored ranges through the impact DAO.
    ''' </summary>
    Public Function ConsultaRangosDeEvaluacion(ByVal idEstudio As Integer) As DsRangoImpacto
        Dim daoRangosImpacto As AccesoDatos.ConfiguracionElementoSGR.IDaoImpacto

        daoRangosImpacto = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoImpacto)
        Return daoRangosImpacto.ConsultaRangosDeEvaluacion(idEstudio)
    End Function

    ''' <summary>
    ''' Reads the evaluation result from the category DAO as a DsDelphy.
    ''' </summary>
    Public Function ConsultaResultadoDeEvaluacion(ByVal idEstudio As Integer) As DsDelphy
        Dim daoResultadoEvaluacion As IDaoCategoriaRiesgoEstudio

        daoResultadoEvaluacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoEstudio)
        Return daoResultadoEvaluacion.ConsultaRangosDeEvaluacion(idEstudio)
    End Function

    ''' <summary>
    ''' Writes the study's evaluacionDelphy flag through the caller's db, so the change joins the
    ''' caller's transaction.
    ''' </summary>
    Private Sub ActualizarCampoEvaluacionDelphy(ByVal idEstudio As Integer, ByVal evaluacionDelphy As Boolean, ByVal db As AccesoDatos.IDataBase)
        Dim daoEstudio As IDaoEstudio
        daoEstudio = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudio)
        daoEstudio.ActualizarCampoEvaluacionDelphy(idEstudio, evaluacionDelphy, db)
    End Sub

End Class
End Namespace
