' Declares the data-access contract for the records that link a study's threats to its scenarios.
' Callers pass plain Integer ids or typed rows and get back typed datasets (mostly
' DsEstudioAmenazaEscenario), Integer results, or untyped System.Data.DataSet objects. Every
' Insertar, Eliminar and Actualizar member takes an IDataBase from the caller, and so do several
' lookups, so a read and the writes that follow it can run on one db object. The remaining members
' receive no IDataBase, so they cannot be tied to a db object the caller already holds.
Imports Com.Alvozo.LogicaNegocio

Namespace SistemaGestionRiesgos

    Public Interface IDaoEstudioAmenazaEscenario

#Region "ESTUDIO AMENAZA ESCENARIO METODOS BASICOS"

        ''' <summary>
        ''' Keyed by two ids, idEstudioAmenaza then idEstudio. Both are plain Integers, so the
        ''' signature will not catch them if they are passed in the wrong order.
        ''' </summary>
        Function ConsultarEscenariosAmenaza(ByVal idEstudioAmenaza As Integer, _
                                            ByVal idEstudio As Integer) As DsEstudioAmenazaEscenario

        ''' <summary>
        ''' The row is a reference type passed ByVal. Edits the implementation makes to its fields
        ''' reach the caller's dataset, but reassigning the parameter does not. The only value
        ''' handed back is the Integer.
        ''' </summary>
        Function InsertarEstudioAmenazaEscenario(ByVal estudioAmenazaEscenario As DsEstudioAmenazaEscenario.TblEstudioAmenazaEscenarioRow, _
                                                 ByVal db As IDataBase) As Integer

        ''' <summary>
        ''' Removal by one Integer key returns nothing, so the caller gets no row count back. It
        ''' shares the IDataBase parameter with the insert and update, so all three can run on one
        ''' db object.
        ''' </summary>
        Sub EliminarEstudioAmenazaEscenario(ByVal id As Integer, ByVal db As IDataBase)

        Function ConsultarRiesgoInherentePorEscenario(ByVal idEstudio As Integer) As DsEstudioAmenazaEscenario

        Function ConsultarDatosEscenario(ByVal idEstudio As Integer, _
                                         ByVal idEscenario As Integer) As DsEstudioAmenazaEscenario

        Function ConsultarNivelRiesgoInherentePorEscenarioAndidEmpresa(ByVal idEstudio As Integer, _
                                                                       ByVal idEscenario As Integer) As DsEstudioAmenazaEscenario

        Function ConsultarIdentificadoresDeEstudioAndEscenario(ByVal idEstudioAmenazaEscenario As Integer) As DsEstudioAmenazaEscenario

        ''' <summary>
        ''' Same two ids as
        ''' ConsultarEstudioAmenazaEscenarioPoridEstudioAmenazaAndidEstudioEscenarioConDb further
        ''' down, but with no IDataBase. Use the ConDb form when the read must run on the db object
        ''' a surrounding write already uses.
        ''' </summary>
        Function ConsultarEstudioAmenazaEscenarioPoridEstudioAmenazaAndidEstudioEscenario(ByVal idEstudioAmenaza As Integer, _
                                                                                          ByVal idEstudioEscenario As Integer) As DsEstudioAmenazaEscenario

        ''' <summary>
        ''' Filters by idEstudio, idEscenario and idNivel and returns DsRangoPerdidaAmenazas. The
        ''' next member takes the same three ids plus idRango but puts idRango and idNivel first, so
        ''' the argument orders of the two differ.
        ''' </summary>
        Function ConsultarTotalAmenazasPorRangoPerdidaAndPorEscenario(ByVal idEstudio As Integer, _
                                                                      ByVal idEscenario As Integer, _
                                                                      ByVal idNivel As Integer) As DsRangoPerdidaAmenazas

        Function ConsultarAmenazasPorRangoPerdidaAndEscenario(ByVal idRango As Integer, _
                                                              ByVal idNivel As Integer, _
                                                              ByVal idEstudio As Integer, _
                                                              ByVal idEscenario As Integer) As DsEstudioAmenazaEscenario

        ''' <summary>
        ''' Takes a whole TblEstudioAmenazaEscenarioRow and the caller's db and returns an Integer,
        ''' the same shape as the insert above.
        ''' </summary>
        Function ActualizarRiesgoInherenteEstudioEscenario(ByVal escenario As DsEstudioAmenazaEscenario.TblEstudioAmenazaEscenarioRow, _
                                                           ByVal db As IDataBase) As Integer

        Function ConsultarRelacionAmenazasEscenarioYNoRelacionObjetivo(ByVal idEstudioEscenario As Integer, _
                                                                       ByVal idEscenarioObjetivoEstudio As Integer) As DsEstudioAmenazaEscenario

        Function ConsultarAmenazasNoRelacionadasConObjetivo(ByVal idEstudioEscenario As Integer) As DsEstudioAmenazaEscenario

#End Region

        ''' <summary>
        ''' Both Contar members return a bare Integer for a single key and take no IDataBase, so
        ''' their result is not read on any db object the caller holds.
        ''' </summary>
        Function ContarIdEstudioAmenazaEnEstudioAmenazaEscenario(ByVal idEstudioAmenaza As Integer) As Integer

        Function ContarIdEstudioEscenarioEnEstudioAmenazaEscenario(ByVal idEstudioEscenario As Integer) As Integer

        Function ConsultarEstudioAmenazaEscenarioPorIdEstudioAmenazaEscenario(ByVal idEstudioAmenazaEscenario As Integer, _
                                                                              ByVal db As IDataBase) As DsEstudioAmenazaEscenario

        ''' <summary>
        ''' Returns DsEvaluacionProteccionOfrecida, the same dataset type that
        ''' IDaoEvaluacionProteccionOfrecida.GuardarEvaluacionAmenaza accepts.
        ''' </summary>
        Function ConsultarProteccionExistenteAndRiesgoResidualPorEstudioAmenaza(ByVal idEstudioAmenaza As Integer, _
                                                                                ByVal db As IDataBase) As DsEvaluacionProteccionOfrecida

        Function ContarProteccionExistenteEnEstudioAmenazaEscenario(ByVal idEstudioAmenaza As Integer, _
                                                                    ByVal idEstudioEscenario As Integer) As Integer

        Function ConsultarPEyRRDeAmenazasPorEscenarioConSeleccion(ByVal idEstudioEscenario As Integer) As DsEstudioAmenazaEscenario

        Function ConsultarEvaluacionAmenaza(ByVal idEstudioAmenaza As Integer, _
                                            ByVal idEstudioEscenario As Integer) As DsEstudioAmenazaEscenario

        Function ConsultarAmenazasPorEscenarioConSeleccionPorIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As DsEstudioAmenazaEscenario

        Function ConsultarEscenariosAsociadosAmenazaPorIdEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaEscenario

        ''' <summary>
        ''' Same lookup key as the member above; the only difference in the signature is the
        ''' caller's IDataBase.
        ''' </summary>
        Function ConsultarEscenariosAsociadosAmenazaPorIdEstudioAmenazaConDB(ByVal idEstudioAmenaza As Integer, _
                                                                         ByVal db As IDataBase) As DsEstudioAmenazaEscenario

        Function ConsultarEscenariosConProteccionDiferenteApropiadaAsociadosAmenaza(ByVal idEstudioAmenaza As Integer, _
                                                                                    ByVal idProteccionEmpresa As Integer) As DsEstudioAmenazaEscenario

        Function ConsultarObservacionesParaPlanMejoramiento(ByVal idEstudioAmenaza As Integer, _
                                                            ByVal idEstudioEscenario As Integer) As DsEstudioAmenazaEscenario

        Function ConsultarEstudioAmenazaEscenarioPoridEstudioAmenaza(ByVal idEstudioAmenaza As Integer) As DsEstudioAmenazaEscenario

        Sub ActualizarCamposDeEvaluacionPE(ByVal idEstudioAmenazaEscenario As Integer, ByVal db As IDataBase)

        Function ConsultarEstudioAmenazaEscenarioPorIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As DsEstudioAmenazaEscenario

        ''' <summary>
        ''' Db-taking twin of ConsultarEstudioAmenazaEscenarioPoridEstudioAmenaza; both take the
        ''' single idEstudioAmenaza.
        ''' </summary>
        Function ConsultarEstudioAmenazaEscenarioPoridEstudioAmenazaConDB(ByVal idEstudioAmenaza As Integer, _
                                                                          ByVal db As IDataBase) As DsEstudioAmenazaEscenario

        Function ConsultarEstudioAmenazaEscenarioPoridEstudioAmenazaAndidEstudioEscenarioConDb(ByVal idEstudioAmenaza As Integer, _
                                                                          ByVal idEstudioEscenario As Integer, _
                                                                          ByVal db As IDataBase) As DsEstudioAmenazaEscenario

        ''' <summary>
        ''' A Sub with two ids and no IDataBase. The caller cannot pass its own db object and
        ''' receives nothing back.
        ''' </summary>
        Sub RevaluarAmenaza(ByVal idEstudio As Integer, _
                            ByVal idEstudioEscenario As Integer)

        Function ConsultarEscenariosPorAmenazaYEscenario(ByVal idEstudioAmenaza As Integer, _
                                            ByVal idEstudioEscenario As Integer) As DsEstudioAmenazaEscenario

    ''' <summary>
    ''' Takes the same single idEstudioEscenario as ConsultarAmenazasNoRelacionadasConObjetivo but
    ''' returns an untyped DataSet. Like the four members after it, callers must reach tables and
    ''' columns by name or index, with no compile-time check.
    ''' </summary>
    Function AmenazasNoRelacionadasConObjetivo(ByVal idEstudioEscenario As Integer) As System.Data.DataSet

    Function EscenarioSinAmenaza(ByVal idEstudio As Integer) As System.Data.DataSet

    Function AreaOrganizacionalSinAmenaza(ByVal idEstudio As Integer) As System.Data.DataSet

    ''' <summary>
    ''' Keyed by idEstudioAmenaza then idEstudioEscenario. These are two Integers, so an order
    ''' mistake compiles silently.
    ''' </summary>
    Function ConsultarRiesgoInherenteActual(ByVal idEstudioAmenaza As Integer, ByVal idEstudioEscenario As Integer) As System.Data.DataSet

    Function ConsultarEstudioEscenario(ByVal idEstudioEscenario As Integer) As System.Data.DataSet

    End Interface

End Namespace
