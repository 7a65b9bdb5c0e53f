Option Strict On
Option Explicit On


Partial Public Class ReporteResumenEvaluacionAmenazasPorAgenteYSegmento
End Class
