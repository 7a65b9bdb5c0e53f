' Declares the data-access contract for links between a study, a risk category and a threat, held
' in TblRiesgoAmenazaEstudioRow, and for the inherent-risk figures read per category. The insert,
' delete, existence check, count and inherent-risk update take the caller's IDataBase. The
' category queries take ids only.
Imports Com.Alvozo.LogicaNegocio

Namespace SistemaGestionRiesgos

    Public Interface IDaoEstudioRiesgoAmenaza

#Region "Estudio - Riesgo - Amenaza"

        ''' <summary>
        ''' Insert from a typed row returning an Integer.
        ''' ConsultarExistenciaRelacionEstudioAmenazaCategoria takes the same row type and db, so a
        ''' check and the insert can run on one db object.
        ''' </summary>
        Function InsertarRelacionEstudioRiesgoAmenaza(ByVal fila As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow, _
                                                      ByVal db As IDataBase) As Integer

        Function ConsultarAmenazaPoridEstudioAndidCategoria(ByVal idEstudio As Integer, _
                                                            ByVal idCategoria As Integer) As DsRiesgoAmenazaEstudio

        ''' <summary>
        ''' Deletes from a whole row rather than an id, matching how the insert and the existence
        ''' check receive the row.
        ''' </summary>
        Sub EliminarRelacionEstudioRiesgoAmenaza(ByVal fila As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow, _
                                                 ByVal db As IDataBase)

        Function ConsultarRiesgoInherentePorCategoriaRiesgo(ByVal idEstudio As Integer) As DsRiesgoAmenazaEstudio

        Function ConsultarNivelRiesgoInherentePorCategoriaRiesgoAndidEmpresa(ByVal idEstudio As Integer, _
                                                                             ByVal idCategoriaRiesgo As Integer) As DsRiesgoAmenazaEstudio

        Function ConsultarDatosCategoria(ByVal idEstudio As Integer, _
                                         ByVal idCategoriaRiesgo As Integer) As DsRiesgoAmenazaEstudio

        ''' <summary>
        ''' Category counterpart of ConsultarTotalAmenazasPorRangoPerdidaAndPorEscenario. It uses
        ''' the same order (study, grouping id, idNivel) and returns DsRangoPerdidaAmenazas.
        ''' </summary>
        Function ConsultarTotalAmenazasPorRangoPerdida(ByVal idEstudio As Integer, _
                                                       ByVal idCategoriaRiesgo As Integer, _
                                                       ByVal idNivel As Integer) As DsRangoPerdidaAmenazas

        ''' <summary>
        ''' Two lookups returning the same dataset type: this one from idRiesgoAmenazaEstudio, the
        ''' next from idEstudioCategoria.
        ''' </summary>
        Function ConsultarIdentificadoresDeEstudioAndCategoriaRiesgo(ByVal idRiesgoAmenazaEstudio As Integer) As DsRiesgoAmenazaEstudio

        Function ConsultarIdentificadoresDeEstudioAndCategoriaRiesgoPoridEstudioCategoria(ByVal idEstudioCategoria As Integer) As DsRiesgoAmenazaEstudio

        ''' <summary>
        ''' Takes a generic id before idEstudio. Because both are Integers, the signature cannot
        ''' catch them passed in reverse.
        ''' </summary>
        Function ContarAmenazaEnRiesgoEstudioAmenazaPorEstudio(ByVal id As Integer, ByVal idEstudio As Integer, ByVal db As IDataBase) As Integer

        ''' <summary>
        ''' Same argument order as the scenario version: idRango, idNivel, idEstudio, then the
        ''' category.
        ''' </summary>
        Function ConsultarAmenazasPorRangoPerdidaAndCategoria(ByVal idRango As Integer, _
                                                              ByVal idNivel As Integer, _
                                                              ByVal idEstudio As Integer, _
                                                              ByVal idCategoriaRiesgo As Integer) As DsRiesgoAmenazaEstudio

        Function ActualizarRiesgoInherenteEstudioCategoria(ByVal categoria As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow, _
                                                           ByVal db As IDataBase) As Integer

        Function ConsultarEvaluacionDCAmenazasPorCategoria(ByVal idEstudioCategoria As Integer) As DsEstudioAmenaza

        ''' <summary>
        ''' Returns DsAmenaza rather than the study datasets, for one probability and impact pair
        ''' within a category.
        ''' </summary>
        Function ConsultarAmenazasDeCategoriaPorCeldaSemaforoRDC(ByVal idEstudioCategoria As Integer, _
                                                                  ByVal valorProbabilidad As Integer, _
                                                                  ByVal valorImpacto As Integer) As DsAmenaza

        Function ConsultarAmenazasSeleccionadasPorCategoriaEnEstudio(ByVal IdEstudio As Integer) As DsRiesgoAmenazaEstudio

        Function ConsultarExistenciaRelacionEstudioAmenazaCategoria(ByVal fila As DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRow, _
                                                                    ByVal db As IDataBase) As Integer

#End Region

    End Interface

End Namespace
