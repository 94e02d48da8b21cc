''' <summary>
''' A user password confirmation dialog: pressing Enter in tpas1 sends the text to
''' Recupero_USER_NAME, sets the flag when a non-empty name returns, then closes. The caller reads
''' the result afterwards.
''' </summary>
Public Class Password_CONF_USER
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
            vusuario = Recupero_USER_NAME(tpas1.Text)
            If vusuario <> "" Then
                vclave = True
            Else
            End If
            ' The form closes on any Enter press, so a wrong password ends the dialog with vclave
            ' still False.
            Me.Close()
        End If
    End Sub

    Public Function ConfirmacionCorrecta() As Double
        Return vclave
    End Function

    Public Function RecuperoUsuario() As String
        ' Returns Nothing if the dialog closed without Enter being pressed.
        Return vusuario
    End Function

End Class
