' Builds the control-scope reports for a risk-management study and moves the study's steps through
' the state machine. The scope queries by scenario, by area and by study each read a list of
' controls and several per-control count tables from the DAO that LocalizadorAccesoDatos supplies.
' They copy the controls into a new DsAlcanceControles with every count at zero, then overlay each
' count by matching idControl. The detail and specification methods pass straight through to the
' same DAOs. The Actualizar* methods and the state-handling query open a transaction on a located
' IDataBase, decide from the study's data whether a step is Iniciado or Terminado, write that
' through ProcesadorMaquinaDeEstados, and commit, rolling back and rethrowing on an exception and
' closing the connection in a Finally block.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocioImpl.GestorSGR
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.Core.MaquinaDeEstados
''' <summary>
''' Callers reach this class only through getInstance. It holds no data besides that instance, and
''' each method locates its DAOs and database again on every call, so calls do not depend on each
''' other's order.
''' </summary>
Public Class GestorAlcanceDeControles
    ''' <summary>
    ''' Private, so getInstance is the only way to obtain an object of this class.
    ''' </summary>
    Private Sub New()

    End Sub

    ''' <summary>
    ''' Stays Nothing until the first getInstance call creates the shared object.
    ''' </summary>
    Private Shared instance As GestorAlcanceDeControles = Nothing


    ''' <summary>
    ''' Creates the instance on the first call and returns that same object on every later call.
    ''' </summary>
    Public Shared Function getInstance() As GestorAlcanceDeControles
        If IsNothing(instance) Then
            instance = New GestorAlcanceDeControles
        End If
        Return instance
    End Function

#Region "CP600 -- Alcance de controles por Escenario"

    ''' <summary>
    ''' Returns one row per control of the study scenario, carrying totalAmenazas and
    ''' totalObjetivos. The counts come from two separate summary queries that are merged in by
    ''' idControl. A control that does not appear in a summary keeps the value 0.
    ''' </summary>
    Public Function ConsultarAlcanceControlesPorEscenario(ByVal idEstudioEscenario As Integer) As DsAlcanceControles
        Dim daoAlcanceDeControles = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAlcanceDeControles), IDaoAlcanceDeControles)
        Dim dsRptControlesPorEscenario As New DsAlcanceControles()

        ' The three reads are independent, so their order does not matter. Only the first result
        ' decides which controls appear in the output; the other two supply counts.
        Dim dsRptControlesEscenario = daoAlcanceDeControles.ConsultarControlesPorIdEstudioEscenario(idEstudioEscenario)
        Dim dsRptAmenazas = daoAlcanceDeControles.ConsultarTotalAmenazasPorIdEstudioEscenario(idEstudioEscenario)
        Dim dsRptObjetivos = daoAlcanceDeControles.ConsultarTotalObjetivosPorIdEstudioEscenario(idEstudioEscenario)

        Dim contadorControlesEscenario As Integer = 0

        ' The output table starts empty and each new row is appended before it is filled. That
        ' makes contadorControlesEscenario equal to the position of the row just added, so
        ' indexing by the counter writes into that new row.
        For Each rowControles As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsRptControlesEscenario.TblControlAmenazaObjetivo
            dsRptControlesPorEscenario.TblControlAmenazaObjetivo.AddTblControlAmenazaObjetivoRow(dsRptControlesPorEscenario.TblControlAmenazaObjetivo.NewTblControlAmenazaObjetivoRow)
            dsRptControlesPorEscenario.TblControlAmenazaObjetivo(contadorControlesEscenario).idControl = rowControles.idControl
            dsRptControlesPorEscenario.TblControlAmenazaObjetivo(contadorControlesEscenario).descripcionControl = rowControles.descripcionControl
            ' The counts are set to zero first so that controls missing from the summary queries
            ' still have a value rather than a null column.
            dsRptControlesPorEscenario.TblControlAmenazaObjetivo(contadorControlesEscenario).totalAmenazas = 0
            dsRptControlesPorEscenario.TblControlAmenazaObjetivo(contadorControlesEscenario).totalObjetivos = 0
            contadorControlesEscenario += 1
        Next

        ' Each summary row is matched against every output row. For example, controls 5 and 7 with
        ' a summary holding only (idControl 5, totalAmenazas 3) end as 5→3 and 7→0. If the summary
        ' held idControl 5 twice, the later row would overwrite the earlier one.
        For Each rowAmenaza As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsRptAmenazas.TblControlAmenazaObjetivo
            For Each rowControles As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsRptControlesPorEscenario.TblControlAmenazaObjetivo
                If rowControles.idControl = rowAmenaza.idControl Then
                    rowControles.totalAmenazas = rowAmenaza.totalAmenazas
                End If
            Next
        Next

        ' Same matching as for threats, but it fills totalObjetivos from the objectives summary.
        For Each rowObjetivos As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsRptObjetivos.TblControlAmenazaObjetivo
            For Each rowControles As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsRptControlesPorEscenario.TblControlAmenazaObjetivo
                If rowControles.idControl = rowObjetivos.idControl Then
                    rowControles.totalObjetivos = rowObjetivos.totalObjetivos
                End If
            Next
        Next

        Return dsRptControlesPorEscenario
    End Function

    ''' <summary>
    ''' Returns the DAO result unchanged. It lists the threat details behind one control's count in
    ''' the scenario report.
    ''' </summary>
    Public Function ConsultarDatosAmenazaPorControlAndEscenario(ByVal idEstudioEscenario As Integer, ByVal idControl As Integer) As DsAlcanceControles
        Dim daoAlcanceDeControles = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAlcanceDeControles), IDaoAlcanceDeControles)
        Dim datosAmenazasPorControlAndEscenario = daoAlcanceDeControles.ConsultarDatosAmenazaPorControlAndEscenario(idEstudioEscenario, idControl)
        Return datosAmenazasPorControlAndEscenario
    End Function

    ''' <summary>
    ''' Returns the DAO result unchanged. It lists the control-objective details behind one
    ''' control's count in the scenario report.
    ''' </summary>
    Public Function ConsultarDatosObjetivoControlPorControlAndEscenario(ByVal idEstudioEscenario As Integer, ByVal idControl As Integer) As DsAlcanceControles
        Dim daoAlcanceDeControles = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAlcanceDeControles), IDaoAlcanceDeControles)
        Dim datosObjetivoPorControlAndEscenario = daoAlcanceDeControles.ConsultarDatosObjetivoControlPorControlAndEscenario(idEstudioEscenario, idControl)
        Return datosObjetivoPorControlAndEscenario
    End Function

#End Region

#Region "CP500 -- Alcance de controles individuales por área"

    ''' <summary>
    ''' Same copy-then-overlay procedure as the scenario version, keyed by idEstudioArea. Only
    ''' idControl, descripcionControl and the two counts are filled in.
    ''' </summary>
    Public Function ConsultarAlcanceControlesPorArea(ByVal idEstudioArea As Integer) As DsAlcanceControles
        Dim daoAlcanceDeControles = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAlcanceDeControles), IDaoAlcanceDeControles)
        Dim dsRptControlesPorArea As New DsAlcanceControles()

        Dim dsRptControlesArea = daoAlcanceDeControles.ConsultarControlesPorIdEstudioArea(idEstudioArea)
        Dim dsRptAmenazas = daoAlcanceDeControles.ConsultarTotalAmenazasPorIdEstudioArea(idEstudioArea)
        Dim dsRptObjetivos = daoAlcanceDeControles.ConsultarTotalObjetivosPorIdEstudioArea(idEstudioArea)

        ' The counter keeps the scenario name, but here it indexes rows of the area output table.
        ' It relies on the same append-then-index rule.
        Dim contadorControlesEscenario As Integer = 0

        For Each rowControles As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsRptControlesArea.TblControlAmenazaObjetivo
            dsRptControlesPorArea.TblControlAmenazaObjetivo.AddTblControlAmenazaObjetivoRow(dsRptControlesPorArea.TblControlAmenazaObjetivo.NewTblControlAmenazaObjetivoRow)
            dsRptControlesPorArea.TblControlAmenazaObjetivo(contadorControlesEscenario).idControl = rowControles.idControl
            dsRptControlesPorArea.TblControlAmenazaObjetivo(contadorControlesEscenario).descripcionControl = rowControles.descripcionControl
            dsRptControlesPorArea.TblControlAmenazaObjetivo(contadorControlesEscenario).totalAmenazas = 0
            dsRptControlesPorArea.TblControlAmenazaObjetivo(contadorControlesEscenario).totalObjetivos = 0
            contadorControlesEscenario += 1
        Next

        ' A control with no row in the area threat summary keeps its zero. A matching row replaces
        ' the zero with the summary value.
        For Each rowAmenaza As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsRptAmenazas.TblControlAmenazaObjetivo
            For Each rowControles As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsRptControlesPorArea.TblControlAmenazaObjetivo
                If (rowControles.idControl = rowAmenaza.idControl) Then
                    rowControles.totalAmenazas = rowAmenaza.totalAmenazas
                End If
            Next
        Next

        ' Fills totalObjetivos by the same idControl match against the area objectives summary.
        For Each rowObjetivos As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsRptObjetivos.TblControlAmenazaObjetivo
            For Each rowControles As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsRptControlesPorArea.TblControlAmenazaObjetivo
                If (rowControles.idControl = rowObjetivos.idControl) Then
                    rowControles.totalObjetivos = rowObjetivos.totalObjetivos
                End If
            Next
        Next

        Return dsRptControlesPorArea
    End Function

    ''' <summary>
    ''' Returns the DAO result unchanged. It lists threat details for one control within one study
    ''' area.
    ''' </summary>
    Public Function ConsultarDatosAmenazaPorControlAndArea(ByVal idEstudioArea As Integer, ByVal idControl As Integer) As DsAlcanceControles
        Dim daoAlcanceDeControles = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAlcanceDeControles), IDaoAlcanceDeControles)
        Dim datosAmenazasPorControlAndArea = daoAlcanceDeControles.ConsultarDatosAmenazaPorControlAndArea(idEstudioArea, idControl)
        Return datosAmenazasPorControlAndArea
    End Function

    ''' <summary>
    ''' Returns the DAO result unchanged. It lists control-objective details for one control within
    ''' one study area.
    ''' </summary>
    Public Function ConsultarDatosObjetivoControlPorControlAndArea(ByVal idEstudioArea As Integer, ByVal idControl As Integer) As DsAlcanceControles
        Dim daoAlcanceDeControles = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAlcanceDeControles), IDaoAlcanceDeControles)
        Dim datosObjetivoPorControlAndArea = daoAlcanceDeControles.ConsultarDatosObjetivoControlPorControlAndArea(idEstudioArea, idControl)
        Return datosObjetivoPorControlAndArea
    End Function

#End Region

#Region "CP000 -- Alcance de Controles por estudio"

    ''' <summary>
    ''' Study-level variant built from five queries. Besides threats and objectives, it overlays
    ''' risk-category and scenario totals, and it also copies claseControl and idEstudioControl for
    ''' each control.
    ''' </summary>
    Public Function ConsultarAlcanceControlesPorEstudio(ByVal idEstudio As Integer) As DsAlcanceControles
        Dim daoAlcanceDeControles = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAlcanceDeControles), IDaoAlcanceDeControles)
        Dim dsptControlesPorEstudio As New DsAlcanceControles()

        ' This list defines the output rows. The other four reads only supply counts for controls
        ' that appear here.
        Dim dsRptControlesEstudio = daoAlcanceDeControles.ConsultarControlesDelEstudioPorIdEstudio(idEstudio)
        Dim dsRptAmenazas = daoAlcanceDeControles.ConsultarTotalAmenazasPorIdEstudio(idEstudio)
        Dim dsRptObjetivos = daoAlcanceDeControles.ConsultarTotalObjetivosDeControlPorIdEstudio(idEstudio)
        Dim dsRptRiesgos = daoAlcanceDeControles.ConsultarTotalCategoriasDeRiesgoPorIdEstudio(idEstudio)
        Dim dsRptEscenarios = daoAlcanceDeControles.ConsultarTotalEscenariosPorIdEstudio(idEstudio)

        Dim contadorControlesEscenario As Integer = 0

        For Each rowControles As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsRptControlesEstudio.TblControlAmenazaObjetivo
            dsptControlesPorEstudio.TblControlAmenazaObjetivo.AddTblControlAmenazaObjetivoRow(dsptControlesPorEstudio.TblControlAmenazaObjetivo.NewTblControlAmenazaObjetivoRow)
            dsptControlesPorEstudio.TblControlAmenazaObjetivo(contadorControlesEscenario).idControl = rowControles.idControl
            dsptControlesPorEstudio.TblControlAmenazaObjetivo(contadorControlesEscenario).descripcionControl = rowControles.descripcionControl
            dsptControlesPorEstudio.TblControlAmenazaObjetivo(contadorControlesEscenario).claseControl = rowControles.claseControl
            ' idEstudioControl is copied because specifications are looked up by that key and not
            ' by idControl. ConsultarEspecificacionesDelControl and
            ' consultarEstadoPasoDeficinionEspecificicaciones both take it.
            dsptControlesPorEstudio.TblControlAmenazaObjetivo(contadorControlesEscenario).idEstudioControl = rowControles.idEstudioControl
            ' All four counts start at zero, so a control absent from any one summary still
            ' reports 0 for that column.
            dsptControlesPorEstudio.TblControlAmenazaObjetivo(contadorControlesEscenario).totalRiesgos = 0
            dsptControlesPorEstudio.TblControlAmenazaObjetivo(contadorControlesEscenario).totalEscenarios = 0
            dsptControlesPorEstudio.TblControlAmenazaObjetivo(contadorControlesEscenario).totalAmenazas = 0
            dsptControlesPorEstudio.TblControlAmenazaObjetivo(contadorControlesEscenario).totalObjetivos = 0
            contadorControlesEscenario += 1
        Next

        ' Overlays totalAmenazas. Each of the four merge loops scans the whole output table once
        ' for every summary row.
        For Each rowAmenazas As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsRptAmenazas.TblControlAmenazaObjetivo
            For Each rowControles As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsptControlesPorEstudio.TblControlAmenazaObjetivo
                If (rowControles.idControl = rowAmenazas.idControl) Then
                    rowControles.totalAmenazas = rowAmenazas.totalAmenazas
                End If
            Next
        Next

        ' Overlays totalRiesgos from the risk-category summary, matched by idControl.
        For Each rowRiesgos As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsRptRiesgos.TblControlAmenazaObjetivo
            For Each rowControles As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsptControlesPorEstudio.TblControlAmenazaObjetivo
                If (rowControles.idControl = rowRiesgos.idControl) Then
                    rowControles.totalRiesgos = rowRiesgos.totalRiesgos
                End If
            Next
        Next

        ' Overlays totalEscenarios from the scenario summary, matched by idControl.
        For Each rowEscenarios As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsRptEscenarios.TblControlAmenazaObjetivo
            For Each rowControles As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsptControlesPorEstudio.TblControlAmenazaObjetivo
                If (rowControles.idControl = rowEscenarios.idControl) Then
                    rowControles.totalEscenarios = rowEscenarios.totalEscenarios
                End If
            Next
        Next

        ' Overlays totalObjetivos from the control-objective summary, matched by idControl.
        For Each rowObjetivos As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsRptObjetivos.TblControlAmenazaObjetivo
            For Each rowControles As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsptControlesPorEstudio.TblControlAmenazaObjetivo
                If (rowControles.idControl = rowObjetivos.idControl) Then
                    rowControles.totalObjetivos = rowObjetivos.totalObjetivos
                End If
            Next
        Next

        Return dsptControlesPorEstudio
    End Function

    ''' <summary>
    ''' Marks the DefinirEspecificacionesDeControles step Iniciado, then promotes it to Terminado
    ''' only when every control in the given table has at least one specification row. For example,
    ''' with three controls of which two have specifications, contEspec is 2, not 3, so the step
    ''' stays Iniciado. The result is always Nothing; the method's effect is the state writes.
    ''' </summary>
    Protected Function consultarEstadoPasoDeficinionEspecificicaciones(ByVal numeroControles As DsAlcanceControles) As Object
        Dim daoImplanta = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoImplantacionControl), IDaoImplantacionControl)
        Dim dataBase As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Try
            dataBase.BeginTran()
            ' The study id is read from the first row, so the table must contain at least one row.
            ' All rows are taken to belong to that same study.
            Dim estudio As Integer = numeroControles.TblControlAmenazaObjetivo(0).idEstudio
            'actualizar el estado 
            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(estudio, "MetodologiaSistemaGestionDeRiesgos", "DefinirEspecificacionesDeControles", Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.Iniciado, dataBase)
            ' Counts controls whose ConsultarEspecificacionesDelControl lookup returns one or more
            ' TblAreaImplantaControl rows.
            Dim contEspec As Integer = 0
            'verificar cuantos controles tiene especificaciones   
            For Each rowControles As DsAlcanceControles.TblControlAmenazaObjetivoRow In numeroControles.TblControlAmenazaObjetivo
                Dim idEstudioControl As Integer = rowControles.idEstudioControl
                Dim dsEspecificaciones = daoImplanta.ConsultarEspecificacionesDelControl(idEstudioControl)
                If (dsEspecificaciones.TblAreaImplantaControl.Count > 0) Then
                    contEspec += 1
                End If
            Next
            ' Terminado is written after Iniciado inside the same transaction, so a committed run
            ' leaves the later value in place.
            If (contEspec = numeroControles.TblControlAmenazaObjetivo.Count) Then
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(estudio, "MetodologiaSistemaGestionDeRiesgos", "DefinirEspecificacionesDeControles", Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.Terminado, dataBase)
            End If
            ' The commit makes both state writes permanent together.
            dataBase.CommitTran()
        Catch ex As Exception
            ' The rollback removes the Iniciado write as well, so a failed check never leaves the
            ' step half updated.
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try
        ' Always returns Nothing; callers cannot learn from the return value which state was
        ' written.
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the DAO result unchanged. It lists threat details for one control across the whole
    ''' study.
    ''' </summary>
    Public Function ConsultarDatosAmenazaPorIdEstudioAndIdControl(ByVal idEstudio As Integer, ByVal idControl As Integer) As DsAlcanceControles
        Dim daoAlcanceDeControles = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAlcanceDeControles), IDaoAlcanceDeControles)
        Dim dsRptControlesPorEstudio = daoAlcanceDeControles.ConsultarDatosAmenazaPorIdEstudioAndIdControl(idEstudio, idControl)
        Return dsRptControlesPorEstudio
    End Function

    ''' <summary>
    ''' Returns the DAO result unchanged. It lists risk-category details for one control in the
    ''' study.
    ''' </summary>
    Public Function ConsultarDatosCategoriasRiesgoPorIdEstudioAndIdControl(ByVal idEstudio As Integer, ByVal idControl As Integer) As DsAlcanceControles
        Dim daoAlcanceDeControles = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAlcanceDeControles), IDaoAlcanceDeControles)
        Dim dsRptControlesPorEstudio = daoAlcanceDeControles.ConsultarDatosCategoriasRiesgoPorIdEstudioAndIdControl(idEstudio, idControl)
        Return dsRptControlesPorEstudio
    End Function

    ''' <summary>
    ''' Returns the DAO result unchanged. It lists scenario details for one control in the study.
    ''' </summary>
    Public Function ConsultarDatosEscenariosPorIdEstudioAndIdControl(ByVal idEstudio As Integer, ByVal idControl As Integer) As DsAlcanceControles
        Dim daoAlcanceDeControles = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAlcanceDeControles), IDaoAlcanceDeControles)
        Dim dsRptControlesPorEstudio = daoAlcanceDeControles.ConsultarDatosEscenariosPorIdEstudioAndIdControl(idEstudio, idControl)
        Return dsRptControlesPorEstudio
    End Function

    ''' <summary>
    ''' Returns the DAO result unchanged. It lists control-objective details for one control in the
    ''' study.
    ''' </summary>
    Public Function ConsultarDatosObjetivoControlPorIdEstudioAndIdControl(ByVal idEstudio As Integer, ByVal idControl As Integer) As DsAlcanceControles
        Dim daoAlcanceDeControles = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAlcanceDeControles), IDaoAlcanceDeControles)
        Dim dsRptControlesPorEstudio = daoAlcanceDeControles.ConsultarDatosObjetivoControlPorIdEstudioAndIdControl(idEstudio, idControl)
        Return dsRptControlesPorEstudio
    End Function

    ''' <summary>
    ''' Hands the located IDataBase to the DAO together with the data. This method neither begins,
    ''' commits nor closes anything, so transaction and connection handling are left to the DAO
    ''' call.
    ''' </summary>
    Public Function GuardarEspecificacionesDeControl(ByVal especificacionesControl As DsAreaImplantaControl) As Object
        Dim daoImplanta = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoImplantacionControl), IDaoImplantacionControl)
        Dim dataBase As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Return daoImplanta.GuardarEspecificacionesDeControl(especificacionesControl, dataBase)
    End Function

    ''' <summary>
    ''' Used here and by the state methods to test whether a control has any specification rows.
    ''' </summary>
    Public Function ConsultarEspecificacionesDelControl(ByVal idEstudioControl As Integer) As DsAreaImplantaControl
        Dim daoImplanta = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoImplantacionControl), IDaoImplantacionControl)
        Return daoImplanta.ConsultarEspecificacionesDelControl(idEstudioControl)
    End Function
#End Region

#Region "Actualizar estado Maquina de estados"

    ''' <summary>
    ''' Actualiza el estado de la maquina de estados para alcance de controles por area
    ''' </summary>
    ''' <param name="idEstudio"></param>
    ''' <remarks></remarks>
    Public Sub ActualizarEstadoParaAlcanceControlesPorArea(ByVal idEstudio As Integer)
        Dim dataBase As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Try
            'Obtener estado actual de la instancia del estudio
            Dim daoProceso As New Com.Alvozo.Core.MaquinaDeEstados.Dao.DaoProceso
            ' ObtenerMenu turns the step name into the menu id that serves as this step's position
            ' in the bound check below.
            Dim idMenu As Integer = daoProceso.ObtenerMenu("ACPorArea")
            Dim estadoRegresado As Integer = daoProceso.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.Terminado, idMenu)
            ' The writes run only when UltimoEstadoTerminado returns a value no greater than this
            ' step's menu id. A study whose returned value is past that id is left untouched, and
            ' no transaction is opened.
            If (estadoRegresado <= idMenu) Then
                dataBase.BeginTran()

                ' Iniciado and Terminado are written back to back in one transaction. If the
                ' second write fails, the rollback also undoes the first.
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ACPorArea", Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.Iniciado, dataBase)
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ACPorArea", Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.Terminado, dataBase)

                dataBase.CommitTran()
            End If
        Catch ex As Exception
            ' Rolls back, then rethrows the exception so the caller sees the failure.
            dataBase.RollbackTran()
            Throw ex
        Finally
            ' Runs whether the guard passed or not, so the connection located at the start is
            ' closed in every case.
            dataBase.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same procedure as the area method but for the ACPorEscenario step. It checks the bound, then
    ''' writes Iniciado and Terminado in one transaction.
    ''' </summary>
    Public Sub ActualizarEstadoParaAlcanceControlesPorEscenario(ByVal idEstudio As Integer)
        Dim dataBase As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Try
            'Obtener estado actual de la instancia del estudio
            Dim daoProceso As New Com.Alvozo.Core.MaquinaDeEstados.Dao.DaoProceso
            ' The menu id for ACPorEscenario sets the bound for the returned state value.
            Dim idMenu As Integer = daoProceso.ObtenerMenu("ACPorEscenario")
            Dim estadoRegresado As Integer = daoProceso.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.Terminado, idMenu)
            ' When the returned value exceeds the menu id, nothing is written and only Close runs.
            If (estadoRegresado <= idMenu) Then
                dataBase.BeginTran()

                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ACPorEscenario", Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.Iniciado, dataBase)
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ACPorEscenario", Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.Terminado, dataBase)

                dataBase.CommitTran()
            End If
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same procedure for the ACPorEstudio step, used once the study-level scope has been reviewed.
    ''' </summary>
    Public Sub ActualizarEstadoParaAlcanceControlesPorEstudio(ByVal idEstudio As Integer)
        Dim dataBase As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Try
            'Obtener estado actual de la instancia del estudio
            Dim daoProceso As New Com.Alvozo.Core.MaquinaDeEstados.Dao.DaoProceso()
            ' The menu id for ACPorEstudio sets the bound for the returned state value.
            Dim idMenu As Integer = daoProceso.ObtenerMenu("ACPorEstudio")
            Dim estadoRegresado As Integer = daoProceso.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.Terminado, idMenu)
            ' Writes happen only when the returned value does not exceed the menu id.
            If (estadoRegresado <= idMenu) Then
                dataBase.BeginTran()

                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ACPorEstudio", Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.Iniciado, dataBase)
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "ACPorEstudio", Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.Terminado, dataBase)

                dataBase.CommitTran()
            End If
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sets the AnalisisBeneficioControles step from the threats of the study. Each threat flagged
    ''' terminado has its control cost total recalculated. The step becomes Terminado only when
    ''' every threat is flagged, and otherwise it becomes Iniciado.
    ''' </summary>
    Public Sub ActualizarEstadoParaAnalisisCostoBeneficioDeControlesPorEstudio(ByVal idEstudio As Integer)
        Dim dataBase As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' The helper is fetched before the transaction opens. It then receives the same dataBase
        ' object for every threat it updates.
        Dim gestorEAC As GestorEstudioAmenazaControl = GestorEstudioAmenazaControl.getInstance()
        Try
            dataBase.BeginTran()
            'traer amenazas de un estudio, cada una marcada terminada o no según el costo de sus controles
            Dim dsAmenazas As DsEstudioAmenaza = GestorEstudioAmenaza.getInstance().ConsultarAmenazasParaAnalisisCostoBeneficio(idEstudio)

            'verificar si todas las amenazas estan terminadas

            Dim contAmenTerminadas As Integer = 0
            ' Counts flagged threats and recalculates the cost total only for those. Unflagged
            ' threats are skipped.
            For Each rowAmenazaT As DsEstudioAmenaza.TblEstudioAmenazaRow In dsAmenazas.TblEstudioAmenaza
                If (rowAmenazaT.terminado) Then
                    contAmenTerminadas += 1
                    Dim idEstudioAmenazaT As Integer = rowAmenazaT.idEstudioAmenaza
                    ' Passing dataBase gives the helper the object that holds the open
                    ' transaction, so the commit or rollback below covers whatever it writes
                    ' through that object.
                    gestorEAC.ActualizarCostoTotaldeControlesPorAmenaza(idEstudioAmenazaT, dataBase)
                End If
            Next
            ' For example, 4 threats with 3 flagged gives 3 against 4, so the Else branch runs. A
            ' study with no threats gives 0 against 0 and goes down the Terminado path.
            If (contAmenTerminadas = dsAmenazas.TblEstudioAmenaza.Count) Then
                'Obtener estado actual de la instancia del estudio
                Dim daoProceso As New Com.Alvozo.Core.MaquinaDeEstados.Dao.DaoProceso
                Dim idMenu As Integer = daoProceso.ObtenerMenu("AnalisisBeneficioControles")
                Dim estadoRegresado As Integer = daoProceso.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.Terminado, idMenu)
                ' Terminado is subject to the same menu-id bound as the other steps. If the bound
                ' fails, nothing is written for the step, yet the cost recalculations above are
                ' still committed.
                If (estadoRegresado <= idMenu) Then
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "AnalisisBeneficioControles", Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.Terminado, dataBase)

                End If
            Else
                ' Iniciado is written without the bound check, so it is applied whatever the
                ' study's returned state is.
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "AnalisisBeneficioControles", Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.Iniciado, dataBase)

            End If

            
            ' One commit covers the cost-total updates and the state write together.
            dataBase.CommitTran()
        Catch ex As Exception
            dataBase.RollbackTran()

            Throw ex
        Finally
            dataBase.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Sets the AnalisisEfectividadControles step from the cost factor of each control in the
    ''' study. One control with idCosto equal to 0 is enough to keep the step Iniciado.
    ''' </summary>
    Public Sub ActualizarEstadoParaAnalisisCostoEfectividadDeControlesPorEstudio(ByVal idEstudio As Integer)
        Dim dataBase As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim daoEA As IDaoEstudioAmenaza = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenaza), IDaoEstudioAmenaza)
        Dim daoEC As IDaoEstudioControl = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioControl), IDaoEstudioControl)

        Try
            dataBase.BeginTran()

            Dim terminada As Boolean = True
            ' Each row carries the control's idCosto. The loop below only reads these rows and
            ' writes nothing for them.
            Dim controlesConFactorDeCosto As DsEstudioControl = daoEC.ConsultarControlesAndFactorDeCostoPorEstudio(idEstudio)

            For Each rowControl As DsEstudioControl.TblEstudioControlRow In controlesConFactorDeCosto.TblEstudioControl
                ' Exit For stops at the first control with idCosto 0, since one such control
                ' already decides the result.
                If (rowControl.idCosto = 0) Then
                    terminada = False
                    Exit For
                End If
            Next
            ' A study with no controls never enters the loop, so terminada stays True and the
            ' Terminado path is taken.
            If (terminada = True) Then
                'Obtener estado actual de la instancia del estudio
                Dim daoProceso As New Com.Alvozo.Core.MaquinaDeEstados.Dao.DaoProceso
                Dim idMenu As Integer = daoProceso.ObtenerMenu("AnalisisEfectividadControles")
                Dim estadoRegresado As Integer = daoProceso.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.Terminado, idMenu)
                ' As in the other steps, Terminado is written only when the returned value does
                ' not exceed the menu id.
                If (estadoRegresado <= idMenu) Then
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "AnalisisEfectividadControles", Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.Terminado, dataBase)
                End If
            Else
                ' Iniciado is written without the bound check.
                ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "AnalisisEfectividadControles", Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.Iniciado, dataBase)
            End If
            dataBase.CommitTran()
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try


    End Sub

#End Region

#Region "Manejo de estados para controles"

    ''' <summary>
    ''' Tags every control of the study with a yes or no text, depending on whether it has
    ''' specification rows. When actualizarEstado is True, it also sets the DefinirEspecificaciones
    ''' step: Terminado if no control is tagged "NO", Iniciado otherwise. It returns the tagged
    ''' dataset in both cases.
    ''' </summary>
    Public Function ConsultarControlesDeEstudioManejoDeEstados(ByVal idEstudio As Integer, ByVal actualizarEstado As Boolean) As DsAlcanceControles
        Dim daoControles = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAlcanceDeControles), IDaoAlcanceDeControles)
        Dim daoImpControles = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoImplantacionControl), IDaoImplantacionControl)
        Dim dsControles As New DsAlcanceControles()
        Dim dsReturn = daoControles.ConsultarControlesDelEstudioPorIdEstudio(idEstudio)
        ' index starts at 0 and grows once per row. Because the loop walks dsReturn itself,
        ' dsReturn.TblControlAmenazaObjetivo(index) is the current rowcontrol.
        Dim index As Integer
        For Each rowcontrol As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsReturn.TblControlAmenazaObjetivo
            Dim idEstudioControl As Integer = rowcontrol.idEstudioControl
            ' A control counts as specified when the lookup by idEstudioControl returns one or
            ' more TblAreaImplantaControl rows.
            Dim dsTieneEspe = daoImpControles.ConsultarEspecificacionesDelControl(idEstudioControl)
            If dsTieneEspe.TblAreaImplantaControl.Count > 0 Then
                ' The tag texts come from the resource strings lblSi and lblNo, passed through
                ' String.Format without arguments.
                dsReturn.TblControlAmenazaObjetivo(index).estado = String.Format(My.Resources.DescripcionErrores.lblSi)
            Else
                dsReturn.TblControlAmenazaObjetivo(index).estado = String.Format(My.Resources.DescripcionErrores.lblNo)

            End If
            rowcontrol.estado = dsReturn.TblControlAmenazaObjetivo(index).estado
            index += 1
        Next
        'actualizar estado de la maquina
        Dim dataBase As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' With actualizarEstado False, the method returns the tagged rows without opening a
        ' transaction or touching the state machine.
        If (actualizarEstado) Then
            Try
                dataBase.BeginTran()
                Dim contSI As Boolean = True
                For Each rowcontrol As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsReturn.TblControlAmenazaObjetivo
                    ' The test compares against the literal "NO", and the first match ends the
                    ' scan.
                    If (rowcontrol.estado = "NO") Then
                        contSI = False
                        Exit For
                    End If
                Next
                ' A study with no controls leaves contSI True, so it takes the Terminado path,
                ' subject to the menu-id bound.
                If (contSI) Then
                    'Obtener estado actual de la instancia del estudio
                    Dim daoProceso As New Com.Alvozo.Core.MaquinaDeEstados.Dao.DaoProceso
                    Dim idMenu As Integer = daoProceso.ObtenerMenu("DefinirEspecificaciones")
                    Dim estadoRegresado As Integer = daoProceso.UltimoEstadoTerminado(idEstudio, "MetodologiaSistemaGestionDeRiesgos", Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.Terminado, idMenu)
                    ' Terminado is written only when the returned value does not exceed the
                    ' DefinirEspecificaciones menu id. If the bound fails, nothing is written, but
                    ' the commit still runs.
                    If (estadoRegresado <= idMenu) Then
                        ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "DefinirEspecificaciones", Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.Terminado, dataBase)
                    End If
                Else
                    ' Iniciado is written without the bound check whenever any control is tagged
                    ' "NO".
                    ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, "MetodologiaSistemaGestionDeRiesgos", "DefinirEspecificaciones", Com.Alvozo.Core.MaquinaDeEstados.EstadoPosible.Iniciado, dataBase)
                End If
                dataBase.CommitTran()
            Catch ex As Exception
                dataBase.RollbackTran()
                Throw ex
            Finally
                dataBase.Close()
            End Try

        End If
        ' The same dataset read from the DAO is returned, now carrying the estado column filled
        ' above.
        Return dsReturn
    End Function
#End Region

#Region "Reportes"
    ''' <summary>
    ''' Loads the specification report data for one study control, then replaces the area and
    ''' position ids in the first row with their names. With no data it throws a business-logic
    ''' exception instead of returning an empty dataset.
    ''' </summary>
    Public Function ReporteEspecificacionesDelControl(ByVal idEstudioControl As Integer) As DsAreaImplantaControl
        Dim daoImplanta = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoImplantacionControl), IDaoImplantacionControl)
        Dim dsEstuRiesgosArea = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioArea), Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEstudioArea)
        Dim dsCargos = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCargo), Com.Alvozo.AccesoDatos.ConfiguracionEmpresa.IDaoCargo)
        ' Only row 0 is enriched below. Any further rows keep whatever the DAO returned.
        Dim dsReturn = daoImplanta.ConsultarDatosParaReporteDeEspecificacionesDeControl(idEstudioControl)
        If dsReturn.TblAreaImplantaControl.Count > 0 Then
            If (Not dsReturn.TblAreaImplantaControl(0).IsidEstudioAreaNull) Then
                ' Reads the name from the first row of the area lookup, so that lookup must return
                ' at least one row for the id.
                Dim estudioArea = dsEstuRiesgosArea.ConsultarEstudioAreaPorIdEstudioArea(dsReturn.TblAreaImplantaControl(0).idEstudioArea)
                dsReturn.TblAreaImplantaControl(0).nombreArea = estudioArea.TblEstudioArea(0).nombreArea
            Else
                ' A null idEstudioArea leaves an empty area name, so the report gets text rather
                ' than a null column.
                dsReturn.TblAreaImplantaControl(0).nombreArea = ""
            End If
            If (Not dsReturn.TblAreaImplantaControl(0).IsidCargoNull) Then
                ' Reads nombreCargo from the first TblCargo row returned for idCargo. A null
                ' idCargo gives an empty string instead.
                Dim dsCargo = dsCargos.ConsultarCargoPoridCargo(dsReturn.TblAreaImplantaControl(0).idCargo)
                dsReturn.TblAreaImplantaControl(0).cargo = dsCargo.TblCargo(0).nombreCargo
            Else
                dsReturn.TblAreaImplantaControl(0).cargo = ""
            End If
        Else
            ' The error is wrapped in ExceptionLogicaNegocio through agregarError, carrying the
            ' fixed description about missing report data.
            Dim ex As New ExceptionLogicaNegocio()
            Dim errorLn As New ErrorLogicaNegocio()
            errorLn.Descripcion = "No hay información para generar reporte"
            ex.agregarError(errorLn)
            Throw ex
        End If
        Return dsReturn
    End Function
#End Region

End Class
