Option Strict On
Option Explicit On


Partial Public Class ReporteResumenPEyRRCategoriasAgrupadosPorEscenariosDetalle
End Class
