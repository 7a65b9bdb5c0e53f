' Declares access for an event's risk subcategories. It reads links for an event and category,
' inserts one row with an Integer result, and removes links by event, both writes on a caller's
' handle.
Imports Com.Alvozo.LogicaNegocio

Namespace RERO
Public Interface IDaoEventoSubcategoria
#Region "CU005 - Identificar los riesgos operativos ocurridos"
#Region "CU005-AC001_Registrar los riesgos operativos ocurridos"
#Region "Registrar un evento de riesgo operativo"
    Function ConsultarSubcategoriasAsociadasAEvento(ByVal IdEventoOperativo As Integer, _
                                                    ByVal idCategoriaRiesgo As Integer) As DsEventoSubcategoria
    Function InsertarEventoSubcategoria(ByVal fila As DsEventoSubcategoria.TblEventoSubcategoriaRow, _
                                        ByVal db As IDataBase) As Integer

    ''' <summary>
    ''' Keyed by event only, with no category, unlike the query above it.
    ''' </summary>
    Sub EliminarRelacionesEventoSubcategoria(ByVal idEventoOperativo As Integer, _
                                                  ByVal db As IDataBase)
#End Region
#End Region
#End Region
End Interface
End Namespace
