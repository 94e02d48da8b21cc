Imports System.Reflection

''' <summary>
''' Lo que comparten las pruebas: el ingreso del administrador por la pantalla de inicio, y la
''' respuesta a los mensajes modales que el programa muestra mientras corre una accion.
''' </summary>
Public Module Ayuda

    Public Const Usuario As String = "admin"
    Public Const Clave As String = "admin"

    ''' <summary>Ingresa como el programa: por inicioLogin, con su boton Aceptar.</summary>
    Public Function Ingresar(ByVal unUsuario As String, ByVal unaClave As String) As List(Of String)
        Dim login As New inicioLogin
        login.Show()
        login.tusuario.Text = unUsuario
        login.tclave.Text = unaClave
        Dim mensajes = Responder(Sub() login.baceptar.PerformClick())
        If Not login.IsDisposed Then login.Hide()
        Return mensajes
    End Function

    Public Sub IngresarAdministrador()
        If Not (vclass_login.Usuario_Conectado = True And vclass_login.NombreUsuario = Usuario) Then Ingresar(Usuario, Clave)
        ' Una base nueva no tiene depositos, y las pantallas de stock eligen el primero al abrir.
        Valor("INSERT INTO negocios (descrip, prefijo, stock_env, stock_rec, stock_cont) SELECT 'Deposito de pruebas', 'NEG', 1, 1, 1 FROM dual WHERE NOT EXISTS (SELECT * FROM negocios WHERE stock_rec = 1)")
    End Sub

    ''' <summary>
    ''' Corre la accion y contesta cada cuadro de mensaje que aparezca con la respuesta dada (o con
    ''' el unico boton que tenga); devuelve los textos de los mensajes.
    ''' </summary>
    Public Function Responder(ByVal accion As Action, Optional ByVal respuesta As DialogResult = DialogResult.Yes) As List(Of String)
        Dim textos As New List(Of String)
        Dim reloj As New Timer With {.Interval = 50}
        AddHandler reloj.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If f.GetType().Name <> "MessageBoxForm" Then Continue For
                                       textos.Add(CStr(Campo(f, "msgbox_text")))
                                       Dim botones = CType(Campo(f, "buttons"), Button()).Where(Function(b) b IsNot Nothing)
                                       Dim boton = botones.FirstOrDefault(Function(b) Replace(b.Text, "&", "") = respuesta.ToString())
                                       Call If(boton, botones.First()).PerformClick()
                                   Next
                               End Sub
        reloj.Start()
        Try
            accion()
        Finally
            reloj.Stop()
            reloj.Dispose()
        End Try
        Return textos
    End Function

    '''<summary>Dispara un evento de un control como lo haria el usuario (OnCellClick, OnKeyPress...).</summary>
    Public Sub Disparar(ByVal c As Control, ByVal metodo As String, ByVal args As EventArgs)
        c.GetType().GetMethod(metodo, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {args})
    End Sub

    ''' <summary>
    ''' Corre la accion; cada ventana modal que abra (salvo los mensajes, que contesta Responder)
    ''' pasa una vez por atender. Devuelve los textos de los mensajes.
    ''' </summary>
    Public Function ConDialogos(ByVal accion As Action, ByVal atender As Action(Of Form), Optional ByVal respuesta As DialogResult = DialogResult.Yes) As List(Of String)
        Dim atendidos As New HashSet(Of Form)
        Dim reloj As New Timer With {.Interval = 100}
        AddHandler reloj.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If f.Modal AndAlso f.Visible AndAlso f.GetType().Name <> "MessageBoxForm" AndAlso atendidos.Add(f) Then atender(f)
                                   Next
                               End Sub
        reloj.Start()
        Try
            Return Responder(accion, respuesta)
        Finally
            reloj.Stop()
            reloj.Dispose()
        End Try
    End Function

    Private Function Campo(ByVal o As Object, ByVal nombre As String) As Object
        Return o.GetType().GetField(nombre, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(o)
    End Function

    ''' <summary>Un valor de la base, por la conexion del programa.</summary>
    Public Function Valor(ByVal sql As String, ByVal ParamArray parametros() As Object) As Object
        Dim cmd As New OdbcCommand(sql, class_ConexionODBC.CONN)
        For Each p In parametros
            cmd.Parameters.Add(New OdbcParameter("", p))
        Next
        Return cmd.ExecuteScalar()
    End Function

End Module
