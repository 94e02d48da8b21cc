''' <summary>
''' Holds the logged-in user's name, personal data, permission type, password, id, machine name and
''' connected flag as read-write properties. The constructor sets the first three from its arguments
''' and takes the host from Environment.MachineName. The password starts empty and the flag starts
''' False, and IdUsuario stays 0 until set. No property checks its input.
''' </summary>
Public Class class_login
   Private usu_nombre As String
   Private usu_datos As String
   Private usu_permisos As String
   Private usu_clave As String
   Private usu_ID As Double
   Private usu_host As String
   Private usu_conectado As Boolean = False

   Public Sub New(ByVal nombre_usuario As String, _
                  ByVal nombre_apellido As String, _
                  ByVal tipo_usuario As String)

      usu_nombre = nombre_usuario
      usu_datos = nombre_apellido
      usu_permisos = tipo_usuario

      usu_host = Environment.MachineName
      usu_clave = ""
      usu_conectado = False
   End Sub

   Public Property IdUsuario() As Double
    Get
       Return usu_ID
    End Get
    Set(ByVal Value As Double)
       usu_ID = Value
    End Set
End Property

   Public Property NombreUsuario() As String
      Get
         Return usu_nombre
      End Get
      Set(ByVal Value As String)
         usu_nombre = Value
      End Set
   End Property

   Public Property DatosUsuario() As String
      Get
         Return usu_datos
      End Get
      Set(ByVal Value As String)
         usu_datos = Value
      End Set
   End Property

   Public Property PermisosUsuario() As String
      Get
         Return usu_permisos
      End Get
      Set(ByVal Value As String)
         usu_permisos = Value
      End Set
   End Property

    Public Property ClaveUsuario() As String
        Get
            Return usu_clave
        End Get
        Set(ByVal Value As String)
            usu_clave = Value
        End Set
    End Property

    Public Property HostUsuario() As String
        Get
            Return usu_host
        End Get
        Set(ByVal Value As String)
            usu_host = Value
        End Set
    End Property

    ''' <summary>
    ''' Backed by a Boolean, so reads return "True" or "False" and setting text that is not a
    ''' Boolean throws InvalidCastException.
    ''' </summary>
    Public Property Usuario_Conectado() As String
      Get
         Return usu_conectado
      End Get
      Set(ByVal Value As String)
         usu_conectado = Value
      End Set
    End Property


End Class
