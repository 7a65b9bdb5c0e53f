' Lists the accepted bulk-load file formats, each with a fixed numeric code.
Namespace CargaMasiva
    Public Enum TipoArchivo
        Excel = 1
        XML = 2
    End Enum
End Namespace
