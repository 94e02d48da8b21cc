' Opens one shared ODBC connection from a DSN's registry settings and runs SQL and audit inserts
' on it. CrearConexion must run first, because it fills CONN and every other method uses CONN
' without opening it. Most methods show failures in a message box instead of throwing, so
' ExecuteTransaction's return value is the only success signal callers get. The two overloads that
' take an OdbcTransaction let errors escape so the caller can roll back. Log inserts bind values
' by position through AgregoParametros and take the host from vclass_login.HostUsuario.
Imports Microsoft.Data.Odbc
Imports System.Windows.Forms

Module class_ConexionODBC

Public CONN_PROCESO As New OdbcConnection()

''' <summary>
''' Shared by every command here and Nothing until CrearConexion assigns it.
''' </summary>
Public CONN As OdbcConnection
Public COMM As OdbcCommand
Public CONN_STRING As String

Dim vdsn As String
Public vuid As String
Public vpwd As String
Public vsrv As String
Dim vhost As String

Public vdb As String
Dim vconected As Boolean

Public Sub CrearConexion()
      '################# CONEXION DE LA BASE DE DATOS.

      isConnected = False

      vdsn = vsistema_DSN

      ' Each value comes from the DSN's key under HKLM ODBC.INI. A missing value returns Nothing,
      ' which concatenates as an empty string.
      vuid = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\ODBC\ODBC.INI\" & vsistema_DSN, "UID", Nothing)
      vpwd = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\ODBC\ODBC.INI\" & vsistema_DSN, "PWD", Nothing)
      vsrv = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\ODBC\ODBC.INI\" & vsistema_DSN, "SERVER", Nothing)
      vdb = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\ODBC\ODBC.INI\" & vsistema_DSN, "DATABASE", Nothing)

      'Comienza la conexion utilizando el DSN creado en el registro de windows
      CONN = New OdbcConnection("dsn=" & vdsn & ";uid=" & vuid & _
                                ";pwd=" & vpwd & ";SERVER=" & vsrv & ";DATABASE=" & vdb & _
                                ";OPTION=" & 74481848)

      ' Takes whatever ConnectionString returns and appends the password to it.
      CONN_STRING = CONN.ConnectionString & ";pwd=" & vpwd

      ' Only OdbcException is caught and shown. Any other exception from Open reaches the caller,
      ' and in both cases isConnected stays False.
      Try
         CONN.Open()
         isConnected = True
      Catch err As OdbcException
         MsgBox("Se produjo el siguiente error al intentar conectar con la Base de Datos: " & vbCrLf _
             & vbCrLf & _
                err.Message & vbCrLf _
             & vbCrLf & _
                "Codigo Error:AB4432-" & vsistema_DSN.ToString(), MsgBoxStyle.Critical, "PARAMETROS DE CONEXION INCORRECTOS")
      Finally
      End Try

End Sub

''' <summary>
''' Stores a Boolean behind a String type, so reads give "True" or "False" by implicit conversion.
''' Setting text that is not a Boolean throws InvalidCastException.
''' </summary>
Public Property isConnected() As String
   Get
      Return vconected
   End Get

   Set(ByVal value As String)
      vconected = value
   End Set
End Property

Public Function DatosDeConexion() As String
      Return "Conectado a " & vsrv & " / " & vdb _
             & " / Host: " & Environment.MachineName
End Function


Public Function DatosBaseDatos() As String
      Return vsrv & ": " & vdb
End Function


''' <summary>
''' Returns True and shows a success box after the commit. On any exception it shows the error,
''' returns False and tries a rollback whose own failure is ignored. BeginTransaction sits outside
''' the Try, so its exceptions, such as on a closed CONN, reach the caller.
''' </summary>
Public Function ExecuteTransaction(ByVal unSQL As String) As Boolean

      Dim vComm As New OdbcCommand
      ExecuteTransaction = False
      vComm.Connection = CONN

      ' Elegir transacción 
      Dim tran As OdbcTransaction = CONN.BeginTransaction

      Try
         vComm.Connection = CONN
         vComm.Transaction = tran
         vComm.CommandText = unSQL
         vComm.ExecuteNonQuery()
         tran.Commit()

         ExecuteTransaction = True
         MsgBox("La operación fue realizada correctamente", MsgBoxStyle.Information, vsistema_nombre)

      Catch err As Exception
         MsgBox("Se produjo el siguiente error: " & vbCrLf _
                & vbCrLf & _
                   err.Message, MsgBoxStyle.Critical, "ATENCION")
         ExecuteTransaction = False

         Try
            tran.Rollback()
         Catch
         End Try

      End Try

End Function

''' <summary>
''' Runs without a transaction. Errors are shown and swallowed, so the caller cannot tell success
''' from failure.
''' </summary>
Public Sub ExecuteSimple(ByVal unSQL As String)

      Dim vComm As New OdbcCommand
      vComm.Connection = CONN
      Try
         vComm.Connection = CONN
         vComm.CommandText = unSQL
         vComm.ExecuteNonQuery()

      Catch err As Exception
         MsgBox("Se produjo el siguiente error: " & vbCrLf _
                & vbCrLf & _
                   err.Message, MsgBoxStyle.Critical, "ATENCION")
      End Try

End Sub

''' <summary>
''' ODBC binds "?" markers by position, so values must arrive in placeholder order. Nothing binds as
''' an empty string: (Nothing, 5) binds "" then 5.
''' </summary>
Private Sub AgregoParametros(ByVal unComm As OdbcCommand, ByVal ParamArray valores() As Object)
      For Each valor As Object In valores
         unComm.Parameters.Add(New OdbcParameter("?", If(valor, String.Empty)))
      Next
End Sub

Private Sub ExecuteConParametros(ByVal unSQL As String, ByVal ParamArray valores() As Object)

      Dim vComm As New OdbcCommand
      vComm.Connection = CONN
      Try
         vComm.CommandText = unSQL
         AgregoParametros(vComm, valores)
         vComm.ExecuteNonQuery()

      Catch err As Exception
         MsgBox("Se produjo el siguiente error: " & vbCrLf _
                & vbCrLf & _
                   err.Message, MsgBoxStyle.Critical, "ATENCION")
      End Try

End Sub

Public Sub CargoEventoLog(ByVal unTipo As String, ByVal unDetalle As String)
      Dim vQuery As String
      ' log_query is a literal empty string, so four values fill the four markers.
      vQuery = "INSERT INTO logs " & _
               "(log_usu, log_tipo, log_detalle, log_query, log_host) " & _
               " VALUES (?, ?, ?, '', ? ) "
      ExecuteConParametros(vQuery, vclass_login.NombreUsuario, unTipo, unDetalle, vclass_login.HostUsuario)
End Sub

Public Sub CargoEventoLogQuery(ByVal unTipo As String, ByVal unDetalle As String, ByVal unaQuery As String)

         ' Quotes become backticks and backslashes become slashes. The double backslash is
         ' replaced first, so "a\\b" becomes "a/b" rather than "a//b".
         unaQuery = Replace(unaQuery, "'", "`")
         unaQuery = Replace(unaQuery, "\\", "/")
         unaQuery = Replace(unaQuery, "\", "/")

         unTipo = Replace(unTipo, "'", "`")
         unTipo = Replace(unTipo, "\", "/")

         unDetalle = Replace(unDetalle, "'", "`")
         unDetalle = Replace(unDetalle, "\", "/")

      Dim vQuery As String
      vQuery = "INSERT INTO logs " & _
               "(log_usu, log_tipo, log_detalle, log_query, log_host) " & _
               " VALUES (?, ?, ?, ?, ? ) "
      ExecuteConParametros(vQuery, vclass_login.NombreUsuario, unTipo, unDetalle, unaQuery, vclass_login.HostUsuario)
End Sub

''' <summary>
''' Runs inside the caller's transaction with no error handling, so a failure throws and the caller
''' can roll back. CStr formats with the current culture, so 12.5 becomes "12,5" where comma is the
''' decimal separator.
''' </summary>
Public Sub CargoLogProductoHistorico(ByVal unProd As String, ByVal unaForma As String, ByVal unStock_ant As Double, ByVal unStock_nue As Double, ByVal unUsuario As String, ByVal tran As OdbcTransaction)

      Dim vComm As New OdbcCommand
      vComm.Connection = CONN
      vComm.Transaction = tran

      Dim vQ As String
      vQ = "INSERT INTO productos_hist " & _
            "( prod_id, forma_act, stock_ant,stock_nue, usuario, host) " & _
            " VALUES (?, ?, ?, ?, ?, ? ) "

      vComm.CommandText = vQ
      AgregoParametros(vComm, unProd, unaForma, CStr(unStock_ant), CStr(unStock_nue), unUsuario, vclass_login.HostUsuario)
      vComm.ExecuteNonQuery()

End Sub

''' <summary>
''' Unlike the overload without a transaction, only the query text is rewritten here, and errors
''' propagate.
''' </summary>
Public Sub CargoEventoLogQuery(ByVal unTipo As String, ByVal unDetalle As String, ByVal unaQuery As String, ByVal tran As OdbcTransaction)

      unaQuery = Replace(unaQuery, "'", "`")
      unaQuery = Replace(unaQuery, "\\", "/")
      unaQuery = Replace(unaQuery, "\", "/")

      Dim vComm As New OdbcCommand
      vComm.Connection = CONN
      vComm.Transaction = tran

      Dim vQuery As String
      vQuery = "INSERT INTO logs " & _
               "(log_usu, log_tipo, log_detalle, log_query, log_host) " & _
               " VALUES (?, ?, ?, ?, ? ) "
      vComm.CommandText = vQuery
      AgregoParametros(vComm, vclass_login.NombreUsuario, unTipo, unDetalle, unaQuery, vclass_login.HostUsuario)
      vComm.ExecuteNonQuery()
End Sub

Public Sub CargoEventoLogQuery_c_Usuario(ByVal unTipo As String, ByVal unDetalle As String, ByVal unaQuery As String, ByVal unUsuario As String)

      ' Replaces only quotes, and takes the user name from the caller instead of vclass_login.
      unaQuery = Replace(unaQuery, "'", "`")
      Dim vQuery As String
      vQuery = "INSERT INTO logs " & _
               "(log_usu, log_tipo, log_detalle, log_query, log_host) " & _
               " VALUES (?, ?, ?, ?, ? ) "
      ExecuteConParametros(vQuery, unUsuario, unTipo, unDetalle, unaQuery, vclass_login.HostUsuario)
End Sub
''' <summary>
''' Same insert as the transactional overload, committed on its own, with errors shown instead of
''' thrown.
''' </summary>
Public Sub CargoLogProductoHistorico(ByVal unProd As String, ByVal unaForma As String, ByVal unStock_ant As Double, ByVal unStock_nue As Double, ByVal unUsuario As String)

   Dim vQ As String
   vQ = "INSERT INTO productos_hist " & _
         "( prod_id, forma_act, stock_ant,stock_nue, usuario, host) " & _
         " VALUES (?, ?, ?, ?, ?, ? ) "

   ExecuteConParametros(vQ, unProd, unaForma, CStr(unStock_ant), CStr(unStock_nue), unUsuario, vclass_login.HostUsuario)

End Sub

Public Sub CargoLogFacturaHIST(ByVal vFactID As Double, ByVal vAccion As String)

      vAccion = Replace(vAccion, "'", "`")
      vAccion = Replace(vAccion, "\\", "/")
      vAccion = Replace(vAccion, "\", "/")

      Dim vQuery As String
      vQuery = "INSERT INTO factura_hist " & _
               "(fact_id, hst_user, hst_accion) " & _
               " VALUES(?, ?, ?)"

      ExecuteConParametros(vQuery, CStr(vFactID), vclass_login.NombreUsuario, vAccion)

End Sub


End Module
