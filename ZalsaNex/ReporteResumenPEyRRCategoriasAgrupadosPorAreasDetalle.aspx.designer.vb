Option Strict On
Option Explicit On


Partial Public Class ReporteResumenPEyRRCategoriasAgrupadosPorAreasDetalle
End Class
