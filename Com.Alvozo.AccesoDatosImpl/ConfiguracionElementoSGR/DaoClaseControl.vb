' Reads the control classes (ClaseControl) of a company and changes their numeric value. The two
' reads that need a text join each class to its text in DescripcionModificada. Each query result
' is merged into a new typed DsClaseControl. The update writes only valorClase, through an
' IDataBase supplied by the caller, while the reads get their own from LocalizadorAccesoDatos.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR
Public Class DaoClaseControl
    Implements IDaoClaseControl

#Region "Métodos Consultar"

    ''' <summary>
    ''' Lists the company's classes with their text, highest valorClase first. The join is inner, so
    ''' a class whose idDescripcion has no DescripcionModificada row is left out.
    ''' </summary>
    Public Function ConsultarClaseControl(ByVal idEmpresa As Integer) As DsClaseControl _
                                                Implements IDaoClaseControl.ConsultarClaseControl
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sqlCommand As String = "SELECT cc.idClase, d.texto, cc.valorClase FROM " & _
        " DescripcionModificada d, ClaseControl cc WHERE(cc.idDescripcion = d.idDescripcion) AND cc.idEmpresa = @idEmpresa " & _
        "ORDER BY cc.valorClase DESC"
        Dim tblClaseControl As New DsClaseControl
        Dim dataSet As New DataSet
        Dim paramArr(0) As CmdParameter
        paramArr(0) = New CmdParameter("@idEmpresa", idEmpresa)
        db.ExecuteQuery(dataSet, sqlCommand, CommandType.Text, paramArr)
        tblClaseControl.TblClaseControl.Merge(dataSet.Tables(0))
        Return tblClaseControl
    End Function

    ''' <summary>
    ''' Returns every ClaseControl column plus the text for a single class id; an unknown id yields
    ''' zero rows.
    ''' </summary>
    Public Function ConsultarClaseControlPoridClase(ByVal idClase As Integer) As DsClaseControl _
                                         Implements IDaoClaseControl.ConsultarClaseControlPoridClase
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sqlCommand As String = "SELECT cc.*, d.texto FROM " & _
         " DescripcionModificada d, ClaseControl cc WHERE(cc.idDescripcion = d.idDescripcion) AND cc.idClase = @idClase"
        Dim tblClaseControl As New DsClaseControl
        Dim dataSet As New DataSet
        Dim paramArr(0) As CmdParameter
        paramArr(0) = New CmdParameter("@idClase", idClase)
        db.ExecuteQuery(dataSet, sqlCommand, CommandType.Text, paramArr)
        tblClaseControl.TblClaseControl.Merge(dataSet.Tables(0))
        Return tblClaseControl
    End Function

    ''' <summary>
    ''' Exact decimal comparison within one company, with no join. Example: valor 0.5 finds a class
    ''' stored as 0.50 but not one stored as 0.51. The texto column is not selected here.
    ''' </summary>
    Public Function ConsultarClaseControlPorvalorClaseControlAndidEmpresa(ByVal idEmpresa As Integer, ByVal valor As Decimal) As DsClaseControl Implements IDaoClaseControl.ConsultarClaseControlPorvalorClaseControlAndidEmpresa
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim sqlCommand As String = "select cc.* from ClaseControl cc " & _
                                    "Where cc.idEmpresa = @idEmpresa and valorClase = @valorClase "
        Dim tblClaseControl As New DsClaseControl
        Dim dataSet As New DataSet
        Dim paramArr(1) As CmdParameter
        paramArr(0) = New CmdParameter("@idEmpresa", idEmpresa)
        paramArr(1) = New CmdParameter("@valorClase", valor)
        db.ExecuteQuery(dataSet, sqlCommand, CommandType.Text, paramArr)
        tblClaseControl.TblClaseControl.Merge(dataSet.Tables(0))
        Return tblClaseControl
    End Function

#End Region

#Region "Métodos Guardar"

    ''' <summary>
    ''' Only valorClase is written, keyed by idClase, so any other change made to the row in memory
    ''' is not saved. The same row object is returned without being read back from the database.
    ''' </summary>
    Public Function ActualizarClaseControl(ByVal fila As DsClaseControl.TblClaseControlRow, ByVal db As IDataBase) As Object Implements IDaoClaseControl.ActualizarClaseControl
        Dim sqlCommand As String = "UPDATE ClaseControl SET " & _
        "valorClase = @valorClase WHERE idClase = @idClase"
        Dim paramArr(1) As CmdParameter
        paramArr(0) = New CmdParameter("@idClase", fila.idClase)
        paramArr(1) = New CmdParameter("@valorClase", fila.valorClase)
        db.ExecuteCommand(sqlCommand, CommandType.Text, paramArr)
        Return fila

    End Function

#End Region

End Class
End Namespace
