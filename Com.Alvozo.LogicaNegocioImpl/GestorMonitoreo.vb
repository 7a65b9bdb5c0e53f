' Reads and saves five monitoring parameter catalogs of a company: residual risk manageability,
' risk state, treatment action effectiveness, treatment action priority and recommendation state.
' Each read goes straight to its own data access object obtained from LocalizadorAccesoDatos.
' GuardarParametrosMonitoreo takes all five catalogs at once. It first checks every row of each
' one for a description already used by another record of the same company. Only if every check
' passes does it write all rows in one transaction, so a rejected row or a failed write leaves all
' five catalogs unchanged.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR

Public Class GestorMonitoreo
    ''' <summary>
    ''' instance  de e´sta clase
    ''' </summary>
    Private Shared instance As GestorMonitoreo = Nothing

    Private Sub New()
    End Sub

    Public Shared Function getInstance() As GestorMonitoreo
        If IsNothing(instance) Then
            instance = New GestorMonitoreo
        End If
        Return instance
    End Function

    ''' <summary>
    ''' Each read method only picks the matching data access object and returns the dataset it
    ''' builds for the company, with no checks here.
    ''' </summary>
    Public Function ConsultarEfectividadAccionesTratamiento(ByVal idEmpresa As Integer) As DsEfectividadTratamiento
        Dim daoEfectividadTratamiento As IDaoEfectividadTratamiento
        daoEfectividadTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEfectividadTratamiento)
        Return daoEfectividadTratamiento.ConsultarEfectividadPorIdEmpresa(idEmpresa)

    End Function

    Public Function ConsultarEstadoRecomendacion(ByVal idEmpresa As Integer) As DsEstadoRecomendacion
        Dim daoEstadoRecomendacion As IDaoEstadoRecomendacion
        daoEstadoRecomendacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstadoRecomendacion)
        Return daoEstadoRecomendacion.ConsultarEstadoRecomendacionPorIdEmpresa(idEmpresa)

    End Function

    Public Function ConsultarEstadoRiesgo(ByVal idEmpresa As Integer) As DsEstadoRiesgo
        Dim daoEstadoRiesgo As IDaoEstadoRiesgo
        daoEstadoRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstadoRiesgo)
        Return daoEstadoRiesgo.ConsultarEstadoRiesgoPorIdEmpresa(idEmpresa)

    End Function
    ''' <summary>
    ''' Reads through ConsultarPrioridadRecomendacionPorIdEmpresa. This is the same dataset type
    ''' that GuardarParametrosMonitoreo checks by its PrioridadRecomendacion column.
    ''' </summary>
    Public Function ConsultarPrioridadAccionesTratamiento(ByVal idEmpresa As Integer) As DsPrioridadAccionTratamiento
        Dim daoPrioridadAT As IDaoPrioridadAccionTratamiento
        daoPrioridadAT = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPrioridadAccionTratamiento)
        Return daoPrioridadAT.ConsultarPrioridadRecomendacionPorIdEmpresa(idEmpresa)

    End Function

    Public Function ConsultarManejabilidadRiesgoResidual(ByVal idEmpresa As Integer) As DsManejabilidadRiesgoResidual
        Dim daoManejabilidadR As IDaoManejabilidadRiesgoResidual
        daoManejabilidadR = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoManejabilidadRiesgoResidual)
        Return daoManejabilidadR.ConsultarManejabilidadRiesgoPorIdEmpresa(idEmpresa)

    End Function
    ''' <summary>
    ''' All five datasets are required: each is iterated during validation, so passing Nothing for
    ''' any of them fails before anything is written. A dataset with no rows is skipped both in the
    ''' checks and in the updates. The order is fixed: every check for all catalogs comes first,
    ''' then all writes.
    ''' </summary>
    Public Sub GuardarParametrosMonitoreo(ByVal manejabilidadRiesgo As DsManejabilidadRiesgoResidual, ByVal estadoRiesgo As DsEstadoRiesgo, ByVal efectividadATratamiento As DsEfectividadTratamiento, ByVal prioridadRecomendacion As DsPrioridadAccionTratamiento, ByVal estadoRecomendacion As DsEstadoRecomendacion)
        Dim daoManejabilidadR As IDaoManejabilidadRiesgoResidual
        Dim daoEstadoRiesgo As IDaoEstadoRiesgo
        Dim daoEfectividadATR As IDaoEfectividadTratamiento
        Dim daoPrioridadRecomendacion As IDaoPrioridadAccionTratamiento
        Dim daoEstadoRecomendacion As IDaoEstadoRecomendacion
        Dim contTablaManejabilidadRR As Integer
        Dim contTablaEstadoRiesgo As Integer
        Dim contTablaEfectivdadATR As Integer
        Dim contTablaPrioridadRecomendacion As Integer
        Dim datos As IDataBase
        Dim contTablaEstadoRecomendacion As Integer

        daoManejabilidadR = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoManejabilidadRiesgoResidual)
        daoEstadoRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstadoRiesgo)
        daoEfectividadATR = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEfectividadTratamiento)
        daoPrioridadRecomendacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPrioridadAccionTratamiento)
        daoEstadoRecomendacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstadoRecomendacion)
        ' Each counter follows the position of the current row in its own loop. That way the
        ' indexed reads inside the loop always address the same row as the loop variable, starting
        ' at row 0.
        contTablaManejabilidadRR = 0
        contTablaEstadoRiesgo = 0
        contTablaEfectivdadATR = 0
        contTablaPrioridadRecomendacion = 0
        contTablaEstadoRecomendacion = 0
        'Validación para registro existente
        'validación manejabilidad riesgo residual
        For Each rowManejabilidadR As DsManejabilidadRiesgoResidual.TblManejabilidadRiesgoResidualRow In manejabilidadRiesgo.TblManejabilidadRiesgoResidual
            Dim datosManejabilidadR As DsManejabilidadRiesgoResidual
            ' Asks for the record of this company that already has this manageability description.
            datosManejabilidadR = daoManejabilidadR.ConsultarManejabilidadRiesgoPorIdEmpresaAndDescripcion(manejabilidadRiesgo.TblManejabilidadRiesgoResidual(contTablaManejabilidadRR).idEmpresa, manejabilidadRiesgo.TblManejabilidadRiesgoResidual(contTablaManejabilidadRR).Manejabilidad)
            ' A match with the same idManejabilidad is the row being saved and is accepted. For
            ' example, if stored row 3 of company 5 has this description, incoming row 3 passes
            ' but incoming row 4 throws with the repeated description. The first conflict ends the
            ' method before any write.
            If datosManejabilidadR.TblManejabilidadRiesgoResidual.Count > 0 AndAlso datosManejabilidadR.TblManejabilidadRiesgoResidual(0).idManejabilidad <> rowManejabilidadR.idManejabilidad Then
                Dim excepcion As New ExceptionLogicaNegocio
                Dim error1 As New ErrorLogicaNegocio
                error1.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorManejabilidadRiesgoRepetida, manejabilidadRiesgo.TblManejabilidadRiesgoResidual(contTablaManejabilidadRR).Manejabilidad)
                excepcion.agregarError(error1)
                Throw excepcion
            End If
            contTablaManejabilidadRR = contTablaManejabilidadRR + 1
        Next
        'validación estado riesgo
        For Each rowEstadoRiesgo As DsEstadoRiesgo.TblEstadoRiesgoRow In estadoRiesgo.TblEstadoRiesgo
            Dim datosEstadoRiesgo As DsEstadoRiesgo
            ' Same check for risk states, looked up by company and EstadoRiesgo text.
            datosEstadoRiesgo = daoEstadoRiesgo.ConsultarEstadoRiesgoPorIdEmpresaAndDescripcion(estadoRiesgo.TblEstadoRiesgo(contTablaEstadoRiesgo).idEmpresa, estadoRiesgo.TblEstadoRiesgo(contTablaEstadoRiesgo).EstadoRiesgo)
            ' A state text held by a different idEstadoRiesgo rejects the whole save, while the
            ' row's own stored copy passes.
            If datosEstadoRiesgo.TblEstadoRiesgo.Count > 0 AndAlso datosEstadoRiesgo.TblEstadoRiesgo(0).idEstadoRiesgo <> rowEstadoRiesgo.idEstadoRiesgo Then
                Dim excepcion As New ExceptionLogicaNegocio
                Dim error1 As New ErrorLogicaNegocio
                error1.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorEstadoRiesgoRepetido, estadoRiesgo.TblEstadoRiesgo(contTablaEstadoRiesgo).EstadoRiesgo)
                excepcion.agregarError(error1)
                Throw excepcion
            End If
            contTablaEstadoRiesgo = contTablaEstadoRiesgo + 1
        Next
        'validación efectividad:
        For Each rowEfectividad As DsEfectividadTratamiento.TblEfectividadTratamientoRow In efectividadATratamiento.TblEfectividadTratamiento
            Dim datosEfectividad As DsEfectividadTratamiento
            ' Same check for effectiveness values, keyed by company and Efectividad text.
            datosEfectividad = daoEfectividadATR.ConsultarEfectividadPorIdEmpresaAndDescripcion(efectividadATratamiento.TblEfectividadTratamiento(contTablaEfectivdadATR).idEmpresa, efectividadATratamiento.TblEfectividadTratamiento(contTablaEfectivdadATR).Efectividad)
            ' The conflict is decided by idEfectividad: a stored row with the same identifier is
            ' the one being edited.
            If datosEfectividad.TblEfectividadTratamiento.Count > 0 AndAlso datosEfectividad.TblEfectividadTratamiento(0).idEfectividad <> rowEfectividad.idEfectividad Then
                Dim excepcion As New ExceptionLogicaNegocio
                Dim error1 As New ErrorLogicaNegocio
                error1.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorEfectividadATRepetida, efectividadATratamiento.TblEfectividadTratamiento(contTablaEfectivdadATR).Efectividad)
                excepcion.agregarError(error1)
                Throw excepcion
            End If
            contTablaEfectivdadATR = contTablaEfectivdadATR + 1
        Next
        'Validación Prioridad Accion Tratamiento
        For Each rowPrioridadRecomendacion As DsPrioridadAccionTratamiento.TBLPrioridadAccionTratamientoRow In prioridadRecomendacion.TBLPrioridadAccionTratamiento
            Dim datosPrioridad As DsPrioridadAccionTratamiento
            ' Priority rows are looked up by company and their PrioridadRecomendacion text.
            datosPrioridad = daoPrioridadRecomendacion.ConsultarPrioridadRecomendacionPorIdEmpresaAndDescripcion(prioridadRecomendacion.TBLPrioridadAccionTratamiento(contTablaPrioridadRecomendacion).idEmpresa, prioridadRecomendacion.TBLPrioridadAccionTratamiento(contTablaPrioridadRecomendacion).PrioridadRecomendacion)
            ' Rejects a priority text already held by a different idPrioridad in the company.
            If datosPrioridad.TBLPrioridadAccionTratamiento.Count > 0 AndAlso datosPrioridad.TBLPrioridadAccionTratamiento(0).idPrioridad <> rowPrioridadRecomendacion.idPrioridad Then
                Dim excepcion As New ExceptionLogicaNegocio
                Dim error1 As New ErrorLogicaNegocio
                error1.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorPrioridadRecomendacionRepetida, prioridadRecomendacion.TBLPrioridadAccionTratamiento(contTablaPrioridadRecomendacion).PrioridadRecomendacion)
                excepcion.agregarError(error1)
                Throw excepcion
            End If
            contTablaPrioridadRecomendacion = contTablaPrioridadRecomendacion + 1
        Next
        'Validación estado metodo recomendacion
        For Each rowEstadoRecomendacion As DsEstadoRecomendacion.TblEstadoRecomendacionRow In estadoRecomendacion.TblEstadoRecomendacion
            Dim datosEstadorecomendacion As DsEstadoRecomendacion
            ' Recommendation states are matched by company and EstadoRecomendacion text.
            datosEstadorecomendacion = daoEstadoRecomendacion.ConsultarEstadoRecomendacionPorIdEmpresaAndDescripcion(estadoRecomendacion.TblEstadoRecomendacion(contTablaEstadoRecomendacion).idEmpresa, estadoRecomendacion.TblEstadoRecomendacion(contTablaEstadoRecomendacion).EstadoRecomendacion)
            ' Uses idEstadoAccion as the identifier that tells an edit of the same state apart
            ' from a duplicate.
            If datosEstadorecomendacion.TblEstadoRecomendacion.Count > 0 AndAlso datosEstadorecomendacion.TblEstadoRecomendacion(0).idEstadoAccion <> rowEstadoRecomendacion.idEstadoAccion Then
                Dim excepcion As New ExceptionLogicaNegocio
                Dim error1 As New ErrorLogicaNegocio
                error1.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorEstadoRecomendacionRepetido, estadoRecomendacion.TblEstadoRecomendacion(contTablaEstadoRecomendacion).EstadoRecomendacion)
                excepcion.agregarError(error1)
                Throw excepcion
            End If
            contTablaEstadoRecomendacion = contTablaEstadoRecomendacion + 1
        Next

        ' The transaction opens only after all five catalogs have passed their checks, so
        ' validation never holds a transaction open.
        datos = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            datos.BeginTran()
            ' Rows come from the first table of each dataset. Each one is passed to its update
            ' method with the shared transaction object, catalog by catalog in this fixed order.
            For Each rowManejabilidadR As DataRow In manejabilidadRiesgo.Tables(0).Rows
                daoManejabilidadR.ActualizarManejabilidadRiesgo(rowManejabilidadR, datos)
            Next

            For Each rowEstadoRiesgo As DataRow In estadoRiesgo.Tables(0).Rows
                daoEstadoRiesgo.ActualizarEstadoRiesgo(rowEstadoRiesgo, datos)
            Next
            For Each rowEfectividadAT As DataRow In efectividadATratamiento.Tables(0).Rows
                daoEfectividadATR.ActualizarEfectividadAccionTratamiento(rowEfectividadAT, datos)
            Next
            For Each rowPrioridadRecomendacion As DataRow In prioridadRecomendacion.Tables(0).Rows
                daoPrioridadRecomendacion.ActualizarPrioridadRecomendacion(rowPrioridadRecomendacion, datos)
            Next
            For Each rowEstadoRecomendacion As DataRow In estadoRecomendacion.Tables(0).Rows
                daoEstadoRecomendacion.ActualizarEstadoRecomendacion(rowEstadoRecomendacion, datos)
            Next
            ' The commit happens once, after rows of all five catalogs have been sent, so no
            ' partial set is kept.
            datos.CommitTran()
        Catch e As Exception
            datos.RollbackTran()
            Throw e
        Finally
            datos.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Looks up one recommendation state by its idEstadoAccion. The company is not a parameter
    ''' here.
    ''' </summary>
    Public Function ConsultarEstadoRecomedacionPorIdEstadoAccion(ByVal idEstadoAccion As Integer) As DsEstadoRecomendacion
        Dim daoEstadoRecomendacion As IDaoEstadoRecomendacion
        daoEstadoRecomendacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstadoRecomendacion)
        Return daoEstadoRecomendacion.ConsultarEstadoRecomedacionPorIdEstadoAccion(idEstadoAccion)

    End Function
    ''' <summary>
    ''' Finds the company's recommendation state for the given integer value and returns the dataset
    ''' the data access object builds.
    ''' </summary>
    Public Function ConsultarIdentificadorEstadoRecomendacion(ByVal idEmpresa As Integer, ByVal valorRecomendacion As Integer) As DsEstadoRecomendacion
        Dim daoEstadoRecomendacion As IDaoEstadoRecomendacion
        daoEstadoRecomendacion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstadoRecomendacion)
        Return daoEstadoRecomendacion.ConsultarIdentificadorEstadoRecomendacionPorIdEmpresaAndValorRecomendacion(idEmpresa, valorRecomendacion)

    End Function
End Class
