Imports System.Linq
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>The catalogue services of Com.Alvozo.LogicaNegocioImpl over the DAOs and the DataBase of Com.Alvozo.AccesoDatosImpl, as Spring joins them.</summary>
<Collection("BaseDeDatos")>
Public Class ServiciosTests

    ''' <summary>
    ''' The service is resolved through the locator and cast. CType throws InvalidCastException if
    ''' the object returned does not implement the interface.
    ''' </summary>
    Private Shared Function Servicio() As IConfiguracionElementoSGR
        Return CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
    End Function

    ''' <summary>
    ''' This builds a one-row threat dataset for company 1 and user 1. The detail text is derived
    ''' from the description, so it changes with each name.
    ''' </summary>
    Private Shared Function NuevaAmenaza(ByVal descripcion As String, ByVal codigo As String) As DsAmenaza
        Dim ds As New DsAmenaza
        Dim fila As DsAmenaza.TblAmenazaRow = ds.TblAmenaza.NewTblAmenazaRow
        fila.idAmenaza = 0 ' as EditarAmenaza.aspx does for a new threat
        fila.idEmpresa = 1
        fila.descripcionAmenaza = descripcion
        fila.detalleAmenaza = "detalle de " & descripcion
        fila.eventoOperativo = False
        fila.codigo = codigo
        fila.idUsuario = 1
        ds.TblAmenaza.AddTblAmenazaRow(fila)
        Return ds
    End Function

    <Fact>
    Public Sub AmenazaGuardadaSeLeeDeNuevo()
        Dim nombre As String = "Amenaza " & Guid.NewGuid().ToString("N")
        ' The code is the first 8 hex characters of a fresh GUID, so each threat gets its own code
        ' while the test controls only the name.
        Dim ds As DsAmenaza = NuevaAmenaza(nombre, Guid.NewGuid().ToString("N").Substring(0, 8))
        Servicio().GuardarAmenaza(ds)
        Dim id As Integer = ds.TblAmenaza(0).idAmenaza
        ' A positive key shows the save wrote the generated key back into the row it was given.
        Assert.True(id > 0)

        Dim leida As DsAmenaza = Servicio().BuscarAmenazaPorIdentificador(id, 1)
        Assert.Equal(1, leida.TblAmenaza.Count)
        Assert.Equal(nombre, leida.TblAmenaza(0).descripcionAmenaza)
        ' The threat must appear in the company's full list, not only when looked up by its key.
        Assert.Contains(Servicio().ConsultarAmenazas(1).TblAmenaza.Rows.Cast(Of DsAmenaza.TblAmenazaRow)(), Function(r) r.idAmenaza = id)

        Servicio().EliminarAmenaza(id, 1)
        ' After deletion, the lookup by key returns an empty table rather than throwing.
        Assert.Equal(0, Servicio().BuscarAmenazaPorIdentificador(id, 1).TblAmenaza.Count)
    End Sub

    <Fact>
    Public Sub AmenazaConNombreRepetidoSeRechazaConElMensajeDelRecurso()
        Dim nombre As String = "Amenaza " & Guid.NewGuid().ToString("N")
        Dim primera As DsAmenaza = NuevaAmenaza(nombre, Guid.NewGuid().ToString("N").Substring(0, 8))
        Servicio().GuardarAmenaza(primera)
        Try
            ' The second threat repeats the description but gets a new code, so the rejection can
            ' come only from the repeated name.
            Dim ex As ExceptionLogicaNegocio = Assert.Throws(Of ExceptionLogicaNegocio)(Sub() Servicio().GuardarAmenaza(NuevaAmenaza(nombre, Guid.NewGuid().ToString("N").Substring(0, 8))))
            ' The text of DescripcionErrores.AmenazaExistePorConsultarAmenazaPoridEmpresaAnddescripcionAmenaza (the .resx of Com.Alvozo.LogicaNegocioImpl).
            Assert.Equal("Ya existe amenaza con el valor " & nombre & ".", CType(ex.getListaErrores()(0), ErrorLogicaNegocio).Descripcion)
            ' Exactly one row with that name shows that the rejected save wrote nothing.
            Assert.Equal(1, Servicio().BuscarAmenazaPorDescripcion(1, nombre).TblAmenaza.Count)
        Finally
            ' Only the first threat was stored, so only it is removed, even when an assertion
            ' fails.
            Servicio().EliminarAmenaza(primera.TblAmenaza(0).idAmenaza, 1)
        End Try
    End Sub

End Class
