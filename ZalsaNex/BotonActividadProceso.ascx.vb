' Shows one process activity as a status label, an image and a link, all set from a state catalog
' entry. FijarEstado loads the entry's image, destination and destination name, sets the label
' text and enabled flag from the possible state, and adds any parameters as a query string to both
' postback URLs. Habilitar turns the three controls on or off together.
Imports Telerik.Reporting
Imports Telerik.ReportViewer.WebForms
Imports Com.Alvozo.Reportes
Imports Com.Alvozo.Core
Imports Com.Alvozo.Core.MaquinaDeEstados

Public Class BotonActividadProceso
    Inherits System.Web.UI.UserControl

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Public Sub FijarEstado(ByVal NombreEstado As String, ByVal Estado As EstadoPosible, Optional ByVal parametros As Dictionary(Of String, String) = Nothing)
        Dim objEstado As Estado
        ' Exactly one parameter selects the "MonitoreoBcp" catalog. No parameters, or two or more,
        ' select "MetodologiaSistemaGestionDeRiesgos".
        If Not IsNothing(parametros) AndAlso parametros.Count = 1 Then
            objEstado = ProcesadorMaquinaDeEstados.ObtenerDatosEstado("MonitoreoBcp", NombreEstado)
        Else
            objEstado = ProcesadorMaquinaDeEstados.ObtenerDatosEstado("MetodologiaSistemaGestionDeRiesgos", NombreEstado)
        End If

        Select Case Estado
            Case EstadoPosible.Pendiente
                Habilitar(True)
                Me.lblEstadoActividad.Text = ZalsaNex.Resources.TituloPaginas.mnPendiente
            Case EstadoPosible.EnEstudio
                Habilitar(True)
                Me.lblEstadoActividad.Text = ZalsaNex.Resources.TituloPaginas.mnEstudio
            Case EstadoPosible.Terminado
                Habilitar(True)
                Me.lblEstadoActividad.Text = ZalsaNex.Resources.TituloPaginas.mnTerminado
            ' Any other state disables the controls but still shows the pending text.
            Case Else
                Habilitar(False)
                Me.lblEstadoActividad.Text = ZalsaNex.Resources.TituloPaginas.mnPendiente
        End Select

        Me.imgImagenActividad.ImageUrl = objEstado.Imagen
        Me.lnkUrlDestino.PostBackUrl = objEstado.Destino
        Me.imgImagenActividad.PostBackUrl = objEstado.Destino

        'se agregan los parametros a la URL destino
        If Not IsNothing(parametros) Then
            ' Both the link and the image get the same query string. For {a:1, b:2} the result is
            ' Destino?a=1&b=2. An empty dictionary leaves only the "?".
            Me.lnkUrlDestino.PostBackUrl &= "?"
            Me.imgImagenActividad.PostBackUrl &= "?"
            Dim i As Integer = 0
            For Each parametro As String In parametros.Keys
                Me.lnkUrlDestino.PostBackUrl &= parametro & "=" & parametros.Item(parametro)
                Me.imgImagenActividad.PostBackUrl &= parametro & "=" & parametros.Item(parametro)
                ' The index i puts "&" only between pairs, never after the last one.
                If i < parametros.Keys.Count - 1 Then
                    Me.lnkUrlDestino.PostBackUrl &= "&"
                    Me.imgImagenActividad.PostBackUrl &= "&"
                End If
                i = i + 1
            Next
        End If

        Me.lnkUrlDestino.Text = objEstado.NombreDestino
    End Sub

    Public Sub Habilitar(ByVal habilitado As Boolean)
        Me.imgImagenActividad.Enabled = habilitado
        Me.lnkUrlDestino.Enabled = habilitado
        Me.lblEstadoActividad.Enabled = habilitado
    End Sub
End Class
