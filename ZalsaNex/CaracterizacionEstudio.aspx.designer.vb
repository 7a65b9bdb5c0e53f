Option Strict On
Option Explicit On


Partial Public Class CaracterizacionEstudio
End Class
