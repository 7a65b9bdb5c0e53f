Imports Com.Alvozo.LogicaNegocio.Configuracion


''' <summary>
''' Holds no state of its own. Both methods hand the filter dataset, unchanged, to the instance
''' returned by GestorConsultaCambios.getInstance and return its DataSet as is.
''' </summary>
Public Class PistasAuditoria
    Implements IPistasAuditoria


    ''' <summary>
    ''' Consulta los cambios realizados en un tabla en particular durante un determinado periodo
    ''' </summary>
    ''' <param name="parametrosConsultaCambios">Filtros de consulta</param>
    ''' <returns>Retorna un dataset</returns>
    Public Function ConsultarCambiosEnTabla(ByVal parametrosConsultaCambios As Com.Alvozo.LogicaNegocio.DsConsultaCambios) As System.Data.DataSet Implements Com.Alvozo.LogicaNegocio.Configuracion.IPistasAuditoria.ConsultarCambiosEnTabla

        Dim instance As GestorConfiguracion.GestorConsultaCambios = GestorConfiguracion.GestorConsultaCambios.getInstance
        Return instance.ConsultarCambiosEnTabla(parametrosConsultaCambios)

    End Function

    ''' <summary>
    ''' Consulta los cambios realizados en un tabla en particular durante un determinado periodo
    ''' para un estudio en particular
    ''' </summary>
    ''' <param name="parametrosConsultaCambios">Filtros de consulta</param>
    ''' <returns>Retorna un dataset</returns>
    Public Function ConsultarCambiosEnTablasEstudio(ByVal parametrosConsultaCambios As Com.Alvozo.LogicaNegocio.DsConsultaCambios) As System.Data.DataSet Implements Com.Alvozo.LogicaNegocio.Configuracion.IPistasAuditoria.ConsultarCambiosEnTablasEstudio

        ' Takes the same filter type as ConsultarCambiosEnTabla. This method adds no filtering
        ' of its own; only the gestor method called differs.
        Dim instance As GestorConfiguracion.GestorConsultaCambios = GestorConfiguracion.GestorConsultaCambios.getInstance
        Return instance.ConsultarCambiosEnTablasEstudio(parametrosConsultaCambios)

    End Function


End Class
