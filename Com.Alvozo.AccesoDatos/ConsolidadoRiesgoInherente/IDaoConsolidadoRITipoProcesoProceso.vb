' Declares one read: the process-level consolidado for a tipo proceso and empresa, returned as
' DsEstudio.
Imports Com.Alvozo.LogicaNegocio
Namespace ConsolidadoRiesgoInherente
Public Interface IDaoConsolidadoRITipoProcesoProceso

    Function ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorProceso(ByVal idTipoProceso As Integer, ByVal idEmpresa As Integer) As DsEstudio

End Interface
End Namespace
