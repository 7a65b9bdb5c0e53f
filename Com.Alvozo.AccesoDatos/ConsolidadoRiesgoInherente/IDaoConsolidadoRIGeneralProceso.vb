' Declares the process-first consolidado of riesgo inherente. Most levels are keyed by a single
' id: empresa to DsEstudio, estudio to DsCategoriaRiesgo, and estudio-categoria to
' DsEstudioAmenaza.
Imports Com.Alvozo.LogicaNegocio
Namespace ConsolidadoRiesgoInherente
Public Interface IDaoConsolidadoRIGeneralProceso

    Function ConsultarConsolidadoGeneralDeRiesgoInherentePorProceso(ByVal idEmpresa As Integer) As DsEstudio
    Function ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoria(ByVal idEstudio As Integer) As DsCategoriaRiesgo
    Function ConsultarConsolidadoGeneralDeRiesgoInherentePorProcesoYCategoriaYAmenazas(ByVal idEstudioCategoria As Integer) As DsEstudioAmenaza
    ''' <summary>
    ''' Keyed by the rango, nivel and estudio ids together.
    ''' </summary>
    Function ConsultarAmenazasAsociadasARangoPerdidaYNivelYProceso(ByVal idRango As Integer, ByVal idNivel As Integer, ByVal idEstudio As Integer) As DsEstudioAmenaza

End Interface
End Namespace
