Option Strict On
Option Explicit On


Partial Public Class ReporteResumenPEyRREscenariosAgrupadosPorCategoriasDetalle
End Class
