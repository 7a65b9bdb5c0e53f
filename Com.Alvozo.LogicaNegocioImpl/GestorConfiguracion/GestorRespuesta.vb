' Reads and saves a company's response entries, each with a description and an abbreviation,
' through the IDaoRespuesta from LocalizadorAccesoDatos, behind one shared instance from
' getInstance. GuardarRespuesta first checks every incoming row's description, then every row's
' abbreviation, against stored data and throws a business exception at the first clash. Only when
' both passes finish does it open a transaction and update each row, rolling back and rethrowing
' on any failure.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.GestorConfiguracionElementosSGR
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR

Namespace GestorConfiguracion
Public Class GestorRespuesta
    Private Shared instance As GestorRespuesta = Nothing

    Private Sub New()

    End Sub

    Public Shared Function getInstance() As GestorRespuesta
        If IsNothing(instance) Then
            instance = New GestorRespuesta
        End If
        Return instance
    End Function

    Public Function ConsultarRespuesta(ByVal idEmpresa As Integer) As DsRespuesta
        Dim daoRespuesta As IDaoRespuesta = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRespuesta)
        Dim dsRespuesta As DsRespuesta
        dsRespuesta = daoRespuesta.ConsultarRespuesta(idEmpresa)
        Return dsRespuesta
    End Function

    ''' <summary>
    ''' No database handle is taken until both validation passes succeed, so a rejected save leaves
    ''' no transaction open.
    ''' </summary>
    Public Sub GuardarRespuesta(ByVal dsRespuesta As DsRespuesta)
        Dim daoRespuesta As IDaoRespuesta = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRespuesta)
        Dim db As IDataBase
        Dim dsR As DsRespuesta
        Dim drRespuesta As DsRespuesta.TblRespuestaRow
        Dim indice = 0
        Dim ex As ExceptionLogicaNegocio
        Dim er As ErrorLogicaNegocio
        Dim indice2 = 0
        ' indice advances with the For Each, so TblRespuesta(indice) is the same row as
        ' drRespuesta.
        For Each drRespuesta In dsRespuesta.TblRespuesta
            dsR = daoRespuesta.ConsultarRespuestaPordescripcionAndidEmpresa(dsRespuesta.TblRespuesta(indice).idEmpresa, dsRespuesta.TblRespuesta(indice).descripcion)
            ' A stored match counts as repeated only when it belongs to another
            ' idRespuestaEmpresa; a row matching its own stored description passes.
            If dsR.TblRespuesta.Count > 0 AndAlso dsR.TblRespuesta(0).idRespuestaEmpresa <> drRespuesta.idRespuestaEmpresa Then
                ex = New ExceptionLogicaNegocio()
                er = New ErrorLogicaNegocio()
                er.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorRespuestaRepetida, dsRespuesta.TblRespuesta(indice).descripcion)
                ex.agregarError(er)
                Throw ex
            Else
                indice += 1
            End If
        Next
        ' Same rule for abbreviations, read from descripcionA, with indice2 tracking the loop
        ' position.
        For Each drRespuesta In dsRespuesta.TblRespuesta
            dsR = daoRespuesta.ConsultarRespuestaPorabreviaturaAndidEmpresa(dsRespuesta.TblRespuesta(indice2).idEmpresa, dsRespuesta.TblRespuesta(indice2).descripcionA)
            If dsR.TblRespuesta.Count > 0 AndAlso dsR.TblRespuesta(0).idRespuestaEmpresa <> drRespuesta.idRespuestaEmpresa Then
                ex = New ExceptionLogicaNegocio()
                er = New ErrorLogicaNegocio()
                er.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorAbreviaturaRepetida, dsRespuesta.TblRespuesta(indice2).descripcionA)
                ex.agregarError(er)
                Throw ex
            Else
                indice2 += 1
            End If
        Next
        db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            db.BeginTran()
            Dim indice3 = 0
            ' The description and abbreviation updates for every row share one transaction, so a
            ' failure on any row undoes all of them.
            For Each drR As DataRow In dsRespuesta.Tables(0).Rows
                daoRespuesta.ActualizarRespuesta(drR, db)
                daoRespuesta.ActualizarRespuestaAbreviatura(drR, db)
                indice3 += 1
            Next
            db.CommitTran()
        Catch exc As Exception
            db.RollbackTran()
            Throw exc
        Finally
            db.Close()
        End Try
    End Sub

    Public Function ConsultarRespuestaPorIdRespuestaEmpresa(ByVal idRespuestaEmpresa As Integer) As DsRespuesta
        Dim daoRespuesta As IDaoRespuesta = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRespuesta)
        Dim dsRespuesta As DsRespuesta
        dsRespuesta = daoRespuesta.ConsultarRespuestaPorIdRespuestaEmpresa(idRespuestaEmpresa)
        Return dsRespuesta
    End Function

End Class
End Namespace
