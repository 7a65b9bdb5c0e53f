' Reads a bulk-load sheet from an Excel workbook into memory and hands it out row by row.
' AbrirArchivo loads the whole sheet named in the table's context into a DataSet and closes the
' connection at once, so SiguienteRegistro and ObtenerRegistro work only on that copy and
' CerrarArchivo has nothing to release. The cursor starts before the first row, so
' SiguienteRegistro must be called before each ObtenerRegistro.
Imports Com.Alvozo.Core.Estructura
Imports System.Data
Imports Com.Alvozo.Core.ContenedorDatos
Imports Com.Alvozo.Core.CargaMasiva.Excepcion
Imports System.Data.OleDb

Namespace CargaMasiva
Public Class ProcesadorArchivoExcel
    Inherits ProcesadorArchivo

    Private _table As Tabla
    Private _rowIndex As Integer
    Private ds As DataSet

    Public Overrides Sub AbrirArchivo(ByVal pathArchivo As String, ByVal table As Estructura.Tabla)
        Dim cnn As New OleDbConnection
        ' HDR=YES makes the first sheet row supply the column names used as map keys, and IMEX=1
        ' asks the Jet driver to read mixed columns as text.
        Dim cadenaConexion = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & table.Ctx.PathRaiz & pathArchivo & _
                ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1;"""

        ds = New DataSet

        Try
            cnn.ConnectionString = cadenaConexion
            cnn.Open()
            Dim cmd As New OleDbCommand
            'Los nombres de hoja de Excel no admiten "]", se quita para no cerrar el identificador
            cmd.CommandText = "SELECT * FROM [" & Replace(table.Ctx.NombreHojaExcel, "]", "") & "$]"
            cmd.Connection = cnn
            Dim da = New OleDbDataAdapter()
            da.SelectCommand = cmd
            da.Fill(ds)
        Catch ex As Exception
            Dim excepcion As New ExceptionCargaMasiva()
            Dim nuevoError As New ErrorCargaMasiva()
            nuevoError.Descripcion = String.Format(My.Resources.Mensajes.NoSePuedeAbrirArchivo, ex.Message)
            excepcion.agregarError(nuevoError)
            Throw excepcion
        Finally
            If cnn.State = ConnectionState.Open Then
                cnn.Close()
            End If
        End Try

        _table = table
        _rowIndex = -1
    End Sub

    Public Overrides Sub CerrarArchivo()

    End Sub

    Public Overrides Function ObtenerRegistro() As List(Of Com.Alvozo.Core.ContenedorDatos.CampoValor)
        Dim camposTmp As New Dictionary(Of String, String)
        Dim row As DataRow = ds.Tables(0).Rows(_rowIndex)
        Dim nombreCampo As String
        Dim valorCampo As String
        'Esta bandera es para saber que la fila al menos tiene uno de los campos llenos
        'si no se encuentra un campo lleno se asume que la fila está basia
        Dim rowVacio As Boolean = False
        For Each col As DataColumn In ds.Tables(0).Columns
            nombreCampo = col.ColumnName
            If Not IsNothing(row(nombreCampo).ToString) Then
                valorCampo = row(nombreCampo).ToString
            Else
                valorCampo = ""
            End If
            If valorCampo <> "" Then
                rowVacio = True
            End If
            camposTmp.Add(nombreCampo, valorCampo)
        Next
        ' A row whose every cell reads as empty returns Nothing instead of a list, so callers must
        ' skip Nothing.
        If rowVacio Then
            Return ProcesarRegistro(camposTmp, _table)
        Else
            Return Nothing
        End If
    End Function

    Public Overrides Function SiguienteRegistro() As Boolean
        ' With 3 rows the index goes -1, 0, 1, 2, and the fourth call returns False; an empty
        ' sheet never yields a row.
        If ds.Tables.Count > 0 AndAlso _rowIndex < ds.Tables(0).Rows.Count - 1 Then
            _rowIndex += 1
            Return True
        Else
            Return False
        End If
    End Function
End Class
End Namespace
