Option Strict On
Option Explicit On


Partial Public Class ReporteResumenPEyRRCategoriasAgrupadosPorAreas
End Class
