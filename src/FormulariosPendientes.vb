' Pantallas que el menu y otras pantallas abren y que aun no estan escritas. Cada una queda como un
' Form vacio con los miembros que usan sus llamadores, hasta que se escriba la pantalla real.

Public Class Productos_EXPORT : Inherits Form : End Class
Public Class Productos_IMPORT_INV : Inherits Form : End Class
Public Class Productos_INF_STOCK : Inherits Form : End Class
Public Class Productos_LIST_BARRAS : Inherits Form : End Class
Public Class Productos_LIST_PRECIOS : Inherits Form : End Class
Public Class Productos_LIST_VALORIZADO : Inherits Form : End Class
Public Class Productos_MOD : Inherits Form : End Class

Public Class Productos_GESTION_ETIQUETAS
    Inherits Form
    Public Sub EjecutoConsulta()
    End Sub
End Class
