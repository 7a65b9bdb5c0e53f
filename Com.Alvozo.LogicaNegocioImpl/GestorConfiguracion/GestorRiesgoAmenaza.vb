Imports Com.Alvozo.LogicaNegocio.GestorConfiguracionElementosSGR
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.LogicaNegocio
Namespace GestorConfiguracion
''' <summary>
''' Singleton manager for links between a risk category and a threat.
''' </summary>
Public Class GestorRiesgoAmenaza
    ''' <summary>
    ''' Holds the one shared instance; it starts as Nothing and is set on the first getInstance
    ''' call. The class keeps no other state, as each method fetches its DAO or database from
    ''' LocalizadorAccesoDatos per call.
    ''' </summary>
    Private Shared instance As GestorRiesgoAmenaza = Nothing

    ''' <summary>
    ''' Being private, the constructor makes getInstance the only way to get an object of this
    ''' class.
    ''' </summary>
    Private Sub New()

    End Sub

    Public Shared Function getInstance() As GestorRiesgoAmenaza
        ' The instance is built on the first call, and every later call returns that same object.
        If IsNothing(instance) Then
            instance = New GestorRiesgoAmenaza
        End If
        Return instance
    End Function


    ''' <summary>
    ''' Only the first row is checked. Any existing link with the same category and threat is
    ''' rejected whatever its id, so an existing link cannot be re-saved through this call.
    ''' </summary>
    Public Sub GuardarRiesgoAmenaza(ByVal riesgoAmenaza As DsRiesgoAmenaza)

        Dim daoRiesgoAmenaza As IDaoRiesgoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRiesgoAmenaza)
        Dim db As IDataBase
        Dim existeRiesgoAmenaza As DsRiesgoAmenaza
        ' The lookup uses the category and threat of row 0 only. The whole dataset, with any
        ' further rows, is still handed to the DAO save below.
        existeRiesgoAmenaza = daoRiesgoAmenaza.ConsultarRiesgoAmenazaPoridCategoriaRiesgoAndidAmenaza(riesgoAmenaza.TblRiesgoAmenaza(0).idCategoriaRiesgo, riesgoAmenaza.TblRiesgoAmenaza(0).idAmenaza)
        ' A single matching row is enough to raise the error. Only an empty result lets the save
        ' go ahead.
        If (existeRiesgoAmenaza.TblRiesgoAmenaza.Count > 0) Then
            Dim ex As ExceptionLogicaNegocio = New ExceptionLogicaNegocio()
            Dim er As ErrorLogicaNegocio = New ErrorLogicaNegocio()
            ' With no format arguments, String.Format returns the resource text as it is.
            er.Descripcion = String.Format(My.Resources.DescripcionErrores.RelacionYaExiste)
            ex.agregarError(er)
            Throw ex
        Else
            ' The transaction opens only after the duplicate check has passed.
            db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                ' The same db object is passed to the DAO, so the insert runs inside this
                ' transaction. Any exception rolls it back and is thrown again to the caller.
                db.BeginTran()
                Dim resultado As Long
                ' The value returned by the DAO is stored here but not read again in this method.
                resultado = daoRiesgoAmenaza.GuardarRiesgoAmenaza(riesgoAmenaza, db)
                db.CommitTran()

            Catch ex As Exception
                db.RollbackTran()
                Throw ex
            Finally
                ' The Finally block closes the connection on both paths, after the commit or after
                ' the rollback.
                db.Close()
            End Try

        End If
    End Sub

    Public Function ConsultarRiesgoAmenazaPoridRiesgoAmenaza(ByVal idRiesgoAmenaza As Integer) As DsRiesgoAmenaza
        ' Read-only lookups like this one open no transaction. They pass the arguments straight to
        ' the DAO and return its dataset.
        Dim daoRiesgoAmenaza As IDaoRiesgoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRiesgoAmenaza)
        Dim dsRiesgoAmenaza As DsRiesgoAmenaza
        dsRiesgoAmenaza = daoRiesgoAmenaza.ConsultarRiesgoAmenazaPoridRiesgoAmenaza(idRiesgoAmenaza)

        Return dsRiesgoAmenaza
    End Function

    Public Function ConsultarRiesgoAmenazaPoridCategoriaRiesgoAndidAmenaza(ByVal idCategoriaRiesgo As Integer, ByVal idAmenaza As Integer) As DsRiesgoAmenaza
        Dim daoRiesgoAmenaza As IDaoRiesgoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRiesgoAmenaza)
        Dim resultado As DsRiesgoAmenaza
        resultado = daoRiesgoAmenaza.ConsultarRiesgoAmenazaPoridCategoriaRiesgoAndidAmenaza(idCategoriaRiesgo, idAmenaza)

        Return resultado
    End Function

    ''' <summary>
    ''' A link used by any study cannot be deleted. The usage count is checked before the
    ''' transaction opens.
    ''' </summary>
    Public Sub EliminarRiesgoAmenaza(ByVal id As Integer)
        Dim daoRiesgoAmenaza As IDaoRiesgoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRiesgoAmenaza)
        ' Counts how many study links use this id. Only a count above zero blocks the deletion, so
        ' zero lets it go ahead.
        Dim count As Integer = daoRiesgoAmenaza.ContarRiesgoAmenazaEnRiesgoAmenazaEstudio(id)
        If count > 0 Then
            Dim ex As ExceptionLogicaNegocio = New ExceptionLogicaNegocio()
            Dim er As ErrorLogicaNegocio = New ErrorLogicaNegocio()
            ' The id fills the placeholder in the resource text, so the message names the link
            ' that is still in use.
            er.Descripcion = String.Format(My.Resources.DescripcionErrores.RelacionExisteEnEstudio, id)
            ex.agregarError(er)
            Throw ex
        End If
        Dim db As IDataBase

        db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            ' The deletion follows the same begin, commit or rollback, and close pattern as the
            ' save, using one db object for the whole transaction.
            db.BeginTran()
            daoRiesgoAmenaza.EliminarRiesgoAmenaza(id, db)
            db.CommitTran()

        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try
    End Sub

    Public Function ConsultarRiesgoAmenazaPoridCategoriaRiesgo(ByVal idCategoriaRiesgo As Integer) As DsRiesgoAmenaza
        Dim daoRiesgoAmenaza As IDaoRiesgoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRiesgoAmenaza)
        Dim resultado As DsRiesgoAmenaza
        ' Returns all links for the category, without the study filter that the next method
        ' applies.
        resultado = daoRiesgoAmenaza.ConsultarRiesgoAmenazaPoridCategoriaRiesgo(idCategoriaRiesgo)

        Return resultado
    End Function

    ''' <summary>
    ''' Filtering by idEstudio is done entirely inside the DAO call.
    ''' </summary>
    Public Function ConsultarRiesgoAmenazaPoridCategoriaRiesgoYNoEstudio(ByVal idCategoriaRiesgo As Integer, ByVal idEstudio As Integer) As DsRiesgoAmenaza
        Dim daoRiesgoAmenaza As IDaoRiesgoAmenaza = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRiesgoAmenaza)
        Dim resultado As DsRiesgoAmenaza
        resultado = daoRiesgoAmenaza.ConsultarRiesgoAmenazaPoridCategoriaRiesgoYNoEstudio(idCategoriaRiesgo, idEstudio)

        Return resultado
    End Function

End Class
End Namespace
