Option Strict On
Option Explicit On


Partial Public Class ReporteAlcanceControlesPorAreaOrganizacionalYAmenazas
End Class
