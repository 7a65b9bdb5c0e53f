' Builds the monitoring views of protection extent: per office, per activity within an office, and
' per category within an office. Each summary method loads its base rows from the DAO, runs a
' further query for each row, and writes the resulting count into a total column of that same row.
' The dataset returned is the one the DAO produced, with those rows changed in place. The two
' requirement-list methods call the same DAO queries the summaries count, so for the same ids a
' row's totalRequerimientos equals the row count of the matching list call.
Imports Com.Alvozo.Comunes
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio

Public Class GestorOficinaMonitoreo

#Region "Atributos"
    ''' <summary>
    ''' Single shared instance, created on the first getInstance call; the constructor is private.
    ''' </summary>
    Private Shared instance As GestorOficinaMonitoreo = Nothing
#End Region

#Region "Metodos"
    Private Sub New()

    End Sub

    Public Shared Function getInstance() As GestorOficinaMonitoreo
        If (IsNothing(instance)) Then
            instance = New GestorOficinaMonitoreo()
        End If
        Return instance
    End Function

    ''' <summary>
    ''' For each office row, activities come from a count query, while categories are counted as the
    ''' rows of a separate result. This costs two extra queries per office.
    ''' </summary>
    Public Function ConsultarProteccionExtenteDeOficinasEnMonitoreoActual(ByVal idArea As Integer, ByVal idMonitoreoBcp As Integer) As DsOficinaMonitoreoBcp
        Dim daoOficina As IDaoOficinaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficinaMonitoreoBcp)
        Dim dsOficinasAdd As DsOficinaMonitoreoBcp
        Dim dsResultado As DsOficinaMonitoreoBcp = daoOficina.ConsultarProteccionExtenteDeOficinasEnMonitoreoActual(idArea, idMonitoreoBcp)
        Dim actividadesAdd As Integer
        Dim categoriasAdd As Integer
        Dim idOficinaAux As Integer
        For Each itemOficina As DsOficinaMonitoreoBcp.TblOficinaMonitoreoBcpRow In dsResultado.TblOficinaMonitoreoBcp
            'se consulta por oficina capturado en la tabla de monitoreo la cantidad de actividades y categorías asociadas para validaciones.
            idOficinaAux = itemOficina.idOficina
            actividadesAdd = daoOficina.ContarNumeroDeActividadesAsociadasPorOficina(idOficinaAux, idMonitoreoBcp)
            dsOficinasAdd = daoOficina.ConsultarNumeroDeCategoriasAsociadasPorOficina(idOficinaAux, idMonitoreoBcp)
            categoriasAdd = dsOficinasAdd.TblOficinaMonitoreoBcp.Count

            ' Totals are written only when non-zero, so a zero count leaves whatever the base
            ' query put in the column. For example, an office with 3 activities and no categories
            ' gets totalActividades = 3 and keeps its original totalCategorias.
            If actividadesAdd <> 0 Then
                itemOficina.totalActividades = actividadesAdd
            End If

            If categoriasAdd <> 0 Then
                itemOficina.totalCategorias = categoriasAdd
            End If
        Next

        Return dsResultado
    End Function

    ''' <summary>
    ''' For each activity row of the office, counts the requirement rows returned for that activity,
    ''' office and monitoring, and stores the count in totalRequerimientos. A count of zero leaves
    ''' the column as loaded.
    ''' </summary>
    Public Function ConsultarProteccionExtenteDeActividadesPorOficinaEnMonitoreoActual(idOficina As Integer, idMonitoreoBcp As Integer) As DsOficinaMonitoreoBcp
        Dim daoOficina As IDaoOficinaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficinaMonitoreoBcp)
        Dim dsReq As DsRequerimientoBcp
        Dim reqAdd As Integer
        Dim idActAux As Integer
        Dim dsResultado As DsOficinaMonitoreoBcp = daoOficina.ConsultarProteccionExtenteDeActividadesPorOficinaEnMonitoreoActual(idOficina, idMonitoreoBcp)
        For Each item As DsOficinaMonitoreoBcp.TblOficinaMonitoreoBcpRow In dsResultado.TblOficinaMonitoreoBcp
            idActAux = item.idActividadCritica
            'se buscan por actividad capturada en la tabla y por oficina que se capturó.
            dsReq = daoOficina.ConsultarRequerimientosAsociadosActividadPorOficina(idActAux, idOficina, idMonitoreoBcp)
            reqAdd = dsReq.TblRequerimientoBcp.Count

            If reqAdd <> 0 Then
                item.totalRequerimientos = reqAdd
            End If
        Next
        Return dsResultado
    End Function

    ''' <summary>
    ''' Returns the same requirement rows that the activity summary counts.
    ''' </summary>
    Public Function ConsultarRequerimientosAsociadosActividadAndOficinaEnMonitoreoActual(idActividadCritica As Integer, idOficina As Integer, idMonitoreoBcp As Integer) As DsRequerimientoBcp
        Dim daoOficina As IDaoOficinaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficinaMonitoreoBcp)
        Return daoOficina.ConsultarRequerimientosAsociadosActividadPorOficina(idActividadCritica, idOficina, idMonitoreoBcp)
    End Function

    ''' <summary>
    ''' Same as the activity summary but keyed by idCategoriaBcp, with one requirement query per
    ''' category row. A count of zero again leaves totalRequerimientos as loaded.
    ''' </summary>
    Public Function ConsultarProteccionExtenteDeCategoriasPorOficinaEnMonitoreoActual(idOficina As Integer, idMonitoreoBcp As Integer) As DsOficinaMonitoreoBcp
        Dim daoOficina As IDaoOficinaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficinaMonitoreoBcp)
        Dim dsReq As DsRequerimientoBcp
        Dim reqAdd As Integer
        Dim idCatAux As Integer
        Dim dsResultado As DsOficinaMonitoreoBcp = daoOficina.ConsultarProteccionExtenteDeCategoriasPorOficinaEnMonitoreoActual(idOficina, idMonitoreoBcp)
        For Each item As DsOficinaMonitoreoBcp.TblOficinaMonitoreoBcpRow In dsResultado.TblOficinaMonitoreoBcp
            'se buscan por categoria capturada en la tabla y por oficina que se capturó.
            idCatAux = item.idCategoriaBcp
            dsReq = daoOficina.ConsultarRequerimientosAsociadosCategoriaPorOficina(idCatAux, idOficina, idMonitoreoBcp)
            reqAdd = dsReq.TblRequerimientoBcp.Count

            If reqAdd <> 0 Then
                item.totalRequerimientos = reqAdd
            End If
        Next
        Return dsResultado
    End Function

    ''' <summary>
    ''' Returns the same requirement rows that the category summary counts.
    ''' </summary>
    Public Function ConsultarRequerimientosAsociadosCategoriaAndOficinaEnMonitoreoActual(idCategoriaBcp As Integer, idOficina As Integer, idMonitoreoBcp As Integer) As DsRequerimientoBcp
        Dim daoOficina As IDaoOficinaMonitoreoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoOficinaMonitoreoBcp)
        Return daoOficina.ConsultarRequerimientosAsociadosCategoriaPorOficina(idCategoriaBcp, idOficina, idMonitoreoBcp)
    End Function

#End Region

End Class
