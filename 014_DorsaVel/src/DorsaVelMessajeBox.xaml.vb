Partial Public Class DorsaVelMessajeBox
End Class
