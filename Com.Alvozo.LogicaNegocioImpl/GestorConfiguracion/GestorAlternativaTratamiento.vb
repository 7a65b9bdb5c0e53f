Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.AccesoDatos

Namespace GestorConfiguracion
''' <summary>
''' Business rules for the risk-treatment alternatives of each company. It is reached only through
''' getInstance, because the constructor is private.
''' </summary>
Public Class GestorAlternativaTratamiento

    ''' <summary>
    ''' Instancia al gestor de alternativa tratamiento
    ''' </summary>
    Private Shared instance As GestorAlternativaTratamiento = Nothing


    ''' <summary>
    ''' Methodo Constructor
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Retorna la instancia actual del gestor
    ''' </summary>
    ''' <returns>instancia al gestor</returns>
    Public Shared Function getInstance() As GestorAlternativaTratamiento
        If IsNothing(instance) Then
            instance = New GestorAlternativaTratamiento()
        End If
        Return instance
    End Function

    ''' <summary>
    ''' Retornar la lista de alternativas de tratamiento acordes al riesgo
    ''' </summary>
    ''' <returns>Alternativa Tratamiento</returns>
    Public Function ConsultarAlternativaTratamiento(ByVal idEmpresa As Integer) As DsAlternativaTratamiento
        Dim daoAlternativaTratamiento As IDaoAlternativaTratamiento = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAlternativaTratamiento), IDaoAlternativaTratamiento)
        Return daoAlternativaTratamiento.ConsultarAlternativaTratamiento(idEmpresa)
    End Function

    ''' <summary>
    ''' Almacena la parametrización de la alternativa de tratamiento entrante con el
    ''' factor de riesgo acorde a su magnitud
    ''' </summary>
    ''' <param name="dsAlternativa">Alternativa de tratamiento a actualizar con referencia al factor de riesgo</param>
    Public Sub GuardarParametrizacionAlternativaTratamientoRiesgo(ByVal dsAlternativa As DsAlternativaTratamiento)

        Dim daoAlternativa As IDaoAlternativaTratamiento = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAlternativaTratamiento), IDaoAlternativaTratamiento)
        Dim i As Integer = 0
        ' Every row is validated before any write. One duplicate aborts the whole batch with
        ' nothing saved.
        For Each alternativaTratamientoRow As DsAlternativaTratamiento.TblAlternativaTratamientoRow In dsAlternativa.TblAlternativaTratamiento
            ' The counter i advances with the For Each, so row i is the current row. For example,
            ' the third row is read with i = 2.
            Dim obtenerAlternativa = daoAlternativa.ConsultarAlternativaTratamientoPordescripcionAlternativaTratamientoAndidEmpresa(dsAlternativa.TblAlternativaTratamiento(i).idEmpresa, dsAlternativa.TblAlternativaTratamiento(i).Alternativa)
            If obtenerAlternativa.TblAlternativaTratamiento.Count > 0 Then
                ' A match with the same idAlternativa is the row being updated. Any other id means
                ' the description is taken in that company.
                If obtenerAlternativa.TblAlternativaTratamiento(0).idAlternativa <> alternativaTratamientoRow.idAlternativa Then
                    Dim exceptionLogicaNegocio As New ExceptionLogicaNegocio
                    Dim errorLogicaNegocio As New ErrorLogicaNegocio
                    errorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorAlternativaTratamientoRepetida, dsAlternativa.TblAlternativaTratamiento(i).Alternativa)
                    exceptionLogicaNegocio.agregarError(errorLogicaNegocio)
                    Throw exceptionLogicaNegocio
                End If
            End If
            i = i + 1
        Next

        Dim dataBase As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Try
            ' All rows are updated in one transaction, so a failure on any row rolls back the rows
            ' already updated.
            dataBase.BeginTran()
            Dim j As Integer = 0
            For Each drAlternativa As DataRow In dsAlternativa.Tables(0).Rows
                ' The cast expects every row of the first table to be a
                ' TblAlternativaTratamientoRow.
                daoAlternativa.ActualizarAlternativaTratamiento(CType(drAlternativa, DsAlternativaTratamiento.TblAlternativaTratamientoRow), dataBase)
                j = j + 1
            Next
            dataBase.CommitTran()
        Catch ex As Exception
            dataBase.RollbackTran()
            Throw ex
        Finally
            dataBase.Close()
        End Try
    End Sub

End Class
End Namespace
