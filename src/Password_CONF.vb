''' <summary>
''' A password confirmation dialog: pressing Enter in tpas1 passes the typed text to
''' Recupero_USER_NAME_ADMIN and flags success if a non-empty name comes back. Callers read
''' ConfirmacionCorrecta and RecuperoUsuario after the form closes.
''' </summary>
Public Class Password_CONF
    Dim vclave As Boolean
    Dim vusuario As String

    Public Sub New()
        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        vclave = False
    End Sub

    Private Sub PasswordConf_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UsuarioLabel.Text = vclass_login.DatosUsuario
    End Sub


    Private Sub tpas1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tpas1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            vusuario = Recupero_USER_NAME_ADMIN(tpas1.Text)
            If vusuario <> "" Then
                vclave = True
            Else
            End If
            ' The form closes whether or not the lookup matched, so one entry ends the dialog.
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The Boolean widens to Double, so True comes back as -1 and False as 0.
    ''' </summary>
    Public Function ConfirmacionCorrecta() As Double
        Return vclave
    End Function

    Public Function RecuperoUsuario() As String
        Return vusuario
    End Function

End Class
