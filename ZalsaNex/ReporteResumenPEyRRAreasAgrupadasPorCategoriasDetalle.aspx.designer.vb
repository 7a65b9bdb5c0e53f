Option Strict On
Option Explicit On


Partial Public Class ReporteResumenPEyRRAreasAgrupadasPorCategoriasDetalle
End Class
