Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.Core.MaquinaDeEstados

''' <summary>The state machine of Com.Alvozo.Core, loaded from the seeded ME_Proceso / ME_Estado rows as Global.asax loads it.</summary>
<Collection("BaseDeDatos")>
Public Class MaquinaEstadosTests

    Private Const Metodologia As String = "MetodologiaSistemaGestionDeRiesgos"

    <Fact>
    Public Sub MaquinaCargadaDeLaBaseAvanzaAlSiguienteEstado()
        ProcesadorMaquinaDeEstados.CargarMaquinaDeEstados()

        ' The first stage of the methodology, its page and its place in the chain, as the menus read them.
        Dim marco As Estado = ProcesadorMaquinaDeEstados.ObtenerDatosEstado(Metodologia, "EstablecerMarcoReferencia")
        Assert.Equal("EstablecerMarcoReferencia.aspx", marco.Destino)
        Assert.Equal("EtapasMetodologiaGestionRiesgos", marco.Padre.Nombre)
        Assert.Equal("ValorarRiesgosPotenciales", marco.Siguiente.Nombre)

        ' A study that finishes the first stage gets the next one pending; all in one transaction that is undone.
        Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim idEstudio As Integer = -New Random().Next(1000000, Integer.MaxValue)
        db.BeginTran()
        Try
            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, Metodologia, "EstablecerMarcoReferencia", EstadoPosible.EnEstudio, db)
            Assert.Equal(EstadoPosible.EnEstudio, ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, Metodologia, "EstablecerMarcoReferencia", db))
            Assert.Equal(EstadoPosible.Indefinido, ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, Metodologia, "ValorarRiesgosPotenciales", db))

            ProcesadorMaquinaDeEstados.ActualizarEstadoInstancia(idEstudio, Metodologia, "EstablecerMarcoReferencia", EstadoPosible.Terminado, db)
            Assert.Equal(EstadoPosible.Terminado, ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, Metodologia, "EstablecerMarcoReferencia", db))
            Assert.Equal(EstadoPosible.Pendiente, ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, Metodologia, "ValorarRiesgosPotenciales", db))
            ' The root shows as pending: none of its stages is in study any more.
            Assert.Equal(EstadoPosible.Pendiente, ProcesadorMaquinaDeEstados.ObtenerEstadoInstancia(idEstudio, Metodologia, "EtapasMetodologiaGestionRiesgos", db))
        Finally
            db.RollbackTran()
            db.Close()
        End Try
    End Sub

    <Fact>
    Public Sub EstadoDesconocidoSeRechaza()
        ProcesadorMaquinaDeEstados.CargarMaquinaDeEstados()
        Dim ex As ArgumentException = Assert.Throws(Of ArgumentException)(Function() ProcesadorMaquinaDeEstados.ObtenerDatosEstado(Metodologia, "NoExiste"))
        Assert.Equal("El estado NoExiste no existe", ex.Message)
    End Sub

End Class
