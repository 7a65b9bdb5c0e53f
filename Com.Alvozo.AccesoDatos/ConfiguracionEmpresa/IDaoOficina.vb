' Declares data access for oficina records. Every lookup returns DsOficina, keyed by area, zona,
' id, name or codigo, and ContarOficinaEnEstudioOficina returns an Integer. GuardarOficina and
' EliminarOficina take an IDataBase, as does ConsultarExistenciaDeOficinaFicticiaPorIdArea, so
' that check can run on the same database object as a save.
Imports Com.Alvozo.LogicaNegocio
Namespace ConfiguracionEmpresa
Public Interface IDaoOficina

    Function ConsultarOficinasPoridArea(ByVal idArea As Integer) As DsOficina

    Function GuardarOficina(ByVal oficina As DsOficina, ByVal db As IDataBase) As Integer

    ''' <summary>
    ''' This is the only lookup keyed by IdZona, and it takes the zona, the area and the name
    ''' together.
    ''' </summary>
    Function ConsultarOficinaPoridZonaAndidAreaAndnombreOficina(ByVal IdZona As Integer, ByVal idArea As Integer, _
                                                                ByVal nombreOficina As String) As DsOficina

    Function ConsultarOficinaPoridOficina(ByVal idOficina As Integer) As DsOficina

    Sub EliminarOficina(ByVal id As Integer, ByVal db As IDataBase)

    Function ConsultarOficinaPoridOficinaAndPoridArea(ByVal idOficina As Integer, ByVal idArea As Integer) As DsOficina

    Function ConsultarOficinaPornombreOficinaAndPoridArea(ByVal nombre As String, ByVal idArea As Integer) As DsOficina

    Function ConsultarOficinaPoridAreaAndCodigo(ByVal idArea As Integer, ByVal codigo As String) As DsOficina

    ''' <summary>
    ''' Reads with the caller's IDataBase, unlike ConsultarOficinasRealesYFicticiasPorIdArea, which
    ''' takes only idArea.
    ''' </summary>
    Function ConsultarExistenciaDeOficinaFicticiaPorIdArea(ByVal idArea As Integer, ByVal db As IDataBase) As DsOficina

    Function ConsultarOficinasRealesYFicticiasPorIdArea(ByVal idArea As Integer) As DsOficina

    Function ContarOficinaEnEstudioOficina(ByVal id As Integer) As Integer

    Function ConsultarDatosOficinaAndArea(ByVal idOficina As Integer) As DsOficina

End Interface
End Namespace
