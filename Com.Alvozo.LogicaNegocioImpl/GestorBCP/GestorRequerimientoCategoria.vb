' Handles the weights that link BCP requirements to risk categories, through a single lazily
' created instance. The queries obtain an IDaoRequerimientoBcp from LocalizadorAccesoDatos and
' return its datasets. GuardarAsignacionDePesosACategorias inserts or updates each
' requirement-category row inside one transaction. A lookup of a single pair builds a one-row
' dataset, because the DAO's existence check takes a row rather than two ids.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Com.Alvozo.LogicaNegocio

Namespace GestorBCP
Public Class GestorRequerimientoCategoria

#Region "Atributos"

    Private Shared instance As GestorRequerimientoCategoria = Nothing

#End Region

#Region "Constructor"

    Private Sub New()
    End Sub

#End Region

#Region "Métodos"

    Public Shared Function getInstance() As GestorRequerimientoCategoria

        If IsNothing(instance) Then
            instance = New GestorRequerimientoCategoria
        End If

        Return instance
    End Function


    Public Function ConsultarCategoriasDeRiesgoSeleccionadasParaBcp(idEmpresa As Integer) As DsCategoriaBcp

        Dim DaoRequerimientoBcp As IDaoRequerimientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRequerimientoBcp)
        Return DaoRequerimientoBcp.ConsultarSeleccionDeCategoriasParaBcp(idEmpresa)
    End Function

    Public Sub GuardarAsignacionDePesosACategorias(pesosCategorias As DsRequerimientoCategoria)
        Dim dao As IDaoRequerimientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRequerimientoBcp)
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim contador As Integer
        Dim resultado As DsRequerimientoCategoria
        Try
            dataBase.BeginTran()
            ' All rows share one transaction, so either every insert and update is committed or
            ' none is.
            For Each peso As DsRequerimientoCategoria.TblRequerimientoCategoriaRow In pesosCategorias.TblRequerimientoCategoria
                ' contador starts at 0 and grows by one on each pass, so the indexed row is the
                ' same row as peso.
                resultado = dao.ConsultarExistenciaDeRelacionRequerimientoCategoria(pesosCategorias.TblRequerimientoCategoria(contador), dataBase)


                ' When no relation exists for this pair, the row is inserted; otherwise it is
                ' passed to ActulizarRelacionCategoriaRequerimiento.
                If resultado.TblRequerimientoCategoria.Count = 0 Then
                    dao.GuardarRelacionCategoriaRequerimiento(pesosCategorias.TblRequerimientoCategoria(contador), dataBase)
                Else
                    dao.ActulizarRelacionCategoriaRequerimiento(pesosCategorias.TblRequerimientoCategoria(contador), dataBase)

                End If
                contador += 1
            Next
            dataBase.CommitTran()

        Catch e As Exception
            dataBase.RollbackTran()
            Throw e
        Finally
            dataBase.Close()
        End Try
    End Sub
    Public Function ConsultarPesoCategoriaPorIdCategoriaBcpAndIdRequerimientoBCP(idRequerimientoBcp As Integer, idCategoriaBcp As Integer) As DsRequerimientoCategoria
        Dim dao As IDaoRequerimientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRequerimientoBcp)
        Dim resultado As DsRequerimientoCategoria
        Dim pesosCategorias As New DsRequerimientoCategoria
        Dim dataBase As IDataBase
        dataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try

            dataBase.BeginTran()
            ' This row is built only to carry idCategoriaBcp and idRequerimientoBcp as the lookup
            ' key, and it is never saved.
            pesosCategorias.TblRequerimientoCategoria.AddTblRequerimientoCategoriaRow(pesosCategorias.TblRequerimientoCategoria.NewTblRequerimientoCategoriaRow())
            pesosCategorias.TblRequerimientoCategoria(0).idCategoriaBcp = idCategoriaBcp
            pesosCategorias.TblRequerimientoCategoria(0).idRequerimientoBcp = idRequerimientoBcp
            resultado = dao.ConsultarExistenciaDeRelacionRequerimientoCategoria(pesosCategorias.TblRequerimientoCategoria(0), dataBase)


            dataBase.CommitTran()
        Catch e As Exception
            dataBase.RollbackTran()
            Throw e
        Finally
            dataBase.Close()
        End Try
        ' Returns the DAO's dataset, whose TblRequerimientoCategoria is empty when no relation
        ' exists, the same test GuardarAsignacionDePesosACategorias relies on.
        Return resultado
    End Function

    Public Function ConsultarPesosAsignadosARequerimientosPorCategoria(idEmpresa As Integer) As DsRequerimientoCategoria
        Dim dao As IDaoRequerimientoBcp = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRequerimientoBcp)

        Return dao.ConsultarPesosAsignadosARequerimientosPorCategoria(idEmpresa)

    End Function

#End Region

End Class

End Namespace
