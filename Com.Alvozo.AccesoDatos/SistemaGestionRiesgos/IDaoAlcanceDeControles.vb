' Declares read-only queries on the reach of controls, grouped into three parallel sets keyed by
' study scenario, study area and whole study. Every member returns DsAlcanceControles, so all
' three levels fill the same typed dataset. In each set one query lists the controls, the Total
' queries return overall figures, and the Datos queries take a control id with the scope id to
' narrow the figures to that control.
Imports Com.Alvozo.LogicaNegocio
Namespace SistemaGestionRiesgos
    Public Interface IDaoAlcanceDeControles
        ''' <summary>
        ''' Scenario set, keyed by idEstudioEscenario, covering threats and control objectives.
        ''' </summary>
        Function ConsultarControlesPorIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As DsAlcanceControles
        Function ConsultarTotalAmenazasPorIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As DsAlcanceControles
        Function ConsultarTotalObjetivosPorIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As DsAlcanceControles
        Function ConsultarDatosAmenazaPorControlAndEscenario(ByVal idEstudioEscenario As Integer, ByVal idControl As Integer) As DsAlcanceControles
        Function ConsultarDatosObjetivoControlPorControlAndEscenario(ByVal idEstudioEscenario As Integer, ByVal idControl As Integer) As DsAlcanceControles

        ''' <summary>
        ''' Area set, with the same five-query shape as the scenario set but keyed by idEstudioArea.
        ''' </summary>
        Function ConsultarControlesPorIdEstudioArea(ByVal idEstudioArea As Integer) As DsAlcanceControles
        Function ConsultarTotalAmenazasPorIdEstudioArea(ByVal idEstudioArea As Integer) As DsAlcanceControles
        Function ConsultarTotalObjetivosPorIdEstudioArea(ByVal idEstudioArea As Integer) As DsAlcanceControles
        Function ConsultarDatosAmenazaPorControlAndArea(ByVal idEstudioArea As Integer, ByVal idControl As Integer) As DsAlcanceControles
        Function ConsultarDatosObjetivoControlPorControlAndArea(ByVal idEstudioArea As Integer, ByVal idControl As Integer) As DsAlcanceControles

        ''' <summary>
        ''' Study set, keyed by idEstudio; it widens the totals to risk categories and scenarios,
        ''' and its Datos queries also cover areas.
        ''' </summary>
        Function ConsultarControlesDelEstudioPorIdEstudio(ByVal idEstudio As Integer) As DsAlcanceControles
        Function ConsultarTotalAmenazasPorIdEstudio(ByVal idEstudio As Integer) As DsAlcanceControles
        Function ConsultarTotalCategoriasDeRiesgoPorIdEstudio(ByVal idEstudio As Integer) As DsAlcanceControles
        Function ConsultarTotalObjetivosDeControlPorIdEstudio(ByVal idEstudio As Integer) As DsAlcanceControles
        Function ConsultarTotalEscenariosPorIdEstudio(ByVal idEstudio As Integer) As DsAlcanceControles
        Function ConsultarDatosAmenazaPorIdEstudioAndIdControl(ByVal idEstudio As Integer, ByVal idControl As Integer) As DsAlcanceControles
        Function ConsultarDatosCategoriasRiesgoPorIdEstudioAndIdControl(ByVal idEstudio As Integer, ByVal idControl As Integer) As DsAlcanceControles
        Function ConsultarDatosEscenariosPorIdEstudioAndIdControl(ByVal idEstudio As Integer, ByVal idControl As Integer) As DsAlcanceControles
        Function ConsultarDatosObjetivoControlPorIdEstudioAndIdControl(ByVal idEstudio As Integer, ByVal idControl As Integer) As DsAlcanceControles
        Function ConsultarDatosAreasPorIdEstudioAndIdControl(ByVal idEstudio As Integer, ByVal idControl As Integer) As DsAlcanceControles


    End Interface
End Namespace
