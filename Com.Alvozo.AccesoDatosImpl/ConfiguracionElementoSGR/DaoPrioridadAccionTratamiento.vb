' Reads and renames the treatment-action priorities of a company. Each PrioridadAccionTratamiento
' row points through idDescripcion to its text in DescripcionModificada. The queries join the two
' tables and merge the result into the typed DsPrioridadAccionTratamiento. The update changes only
' that shared text, not the priority row.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR

Namespace ConfiguracionElementoSGR
Public Class DaoPrioridadAccionTratamiento
    Implements IDaoPrioridadAccionTratamiento

    Public Function ConsultarPrioridadRecomendacionPorIdEmpresa(ByVal idEmpresa As Integer) As DsPrioridadAccionTratamiento Implements AccesoDatos.ConfiguracionElementoSGR.IDaoPrioridadAccionTratamiento.ConsultarPrioridadRecomendacionPorIdEmpresa
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' Uses an implicit inner join, so a priority with no matching description row is left out.
        ' The text is aliased PrioridadRecomendacion so it merges into the typed column of that
        ' name.
        Dim sqlCmd As String = "SELECT at.idPrioridad, at.idDescripcion, d.texto AS PrioridadRecomendacion FROM PrioridadAccionTratamiento at, DescripcionModificada d WHERE at.idEmpresa = @idEmpresa AND at.idDescripcion = d.idDescripcion"
        Dim tblPrioridadAccionTratamiento As New DsPrioridadAccionTratamiento
        Dim prioridadAccionTratamiento As DataSet = New DataSet
        db.ExecuteQuery(prioridadAccionTratamiento, sqlCmd, CommandType.Text, New CmdParameter("@idEmpresa", idEmpresa))
        tblPrioridadAccionTratamiento.TBLPrioridadAccionTratamiento.Merge(prioridadAccionTratamiento.Tables(0))
        Return tblPrioridadAccionTratamiento
    End Function
    Public Function ConsultarPrioridadRecomendacionPorIdEmpresaAndDescripcion(ByVal idEmpresa As Integer, ByVal descripcion As String) As DsPrioridadAccionTratamiento Implements AccesoDatos.ConfiguracionElementoSGR.IDaoPrioridadAccionTratamiento.ConsultarPrioridadRecomendacionPorIdEmpresaAndDescripcion
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' Matches the text exactly. d.texto is selected without the PrioridadRecomendacion alias,
        ' so after the merge the PrioridadRecomendacion column stays empty and only idPrioridad is
        ' filled. An empty table means the company has no priority with that text.
        Dim sqlCmd As String = "SELECT at.idPrioridad, d.texto FROM PrioridadAccionTratamiento at, DescripcionModificada d WHERE at.idEmpresa = @idEmpresa AND at.idDescripcion = d.idDescripcion AND d.texto = @PrioridadRecomendacion"
        Dim tblPrioridadAccionTratamiento As New DsPrioridadAccionTratamiento
        Dim prioridadAccionTratamiento As DataSet = New DataSet

        db.ExecuteQuery(prioridadAccionTratamiento, sqlCmd, CommandType.Text, New CmdParameter("@idEmpresa", idEmpresa), _
                        New CmdParameter("@PrioridadRecomendacion", descripcion))
        tblPrioridadAccionTratamiento.TBLPrioridadAccionTratamiento.Merge(prioridadAccionTratamiento.Tables(0))
        Return tblPrioridadAccionTratamiento
    End Function

    ''' <summary>
    ''' Every row that shares this idDescripcion sees the new text. The same row object is returned,
    ''' typed as Object. The caller's IDataBase is used.
    ''' </summary>
    Public Function ActualizarPrioridadRecomendacion(ByVal fila As DsPrioridadAccionTratamiento.TBLPrioridadAccionTratamientoRow, ByVal db As AccesoDatos.IDataBase) As Object Implements AccesoDatos.ConfiguracionElementoSGR.IDaoPrioridadAccionTratamiento.ActualizarPrioridadRecomendacion
        Dim sqlCmd As String = "UPDATE DescripcionModificada SET texto = @texto WHERE idDescripcion = @idDescripcion"
        Dim parameters(1) As CmdParameter
        parameters(0) = New CmdParameter("@idDescripcion", fila.idDescripcion)
        parameters(1) = New CmdParameter("@texto", fila.PrioridadRecomendacion)
        db.ExecuteCommand(sqlCmd, CommandType.Text, parameters)

        Return fila
    End Function


End Class
End Namespace
