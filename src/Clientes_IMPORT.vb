Public Class Clientes_IMPORT

    Private Sub menuImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuImportar.Click
        ' Jet solo existe en Windows; en Mono la conexion OleDb ni siquiera se puede liberar (su
        ' finalizador termina el programa), asi que alli no se intenta.
        If Environment.OSVersion.Platform <> PlatformID.Win32NT Then
            MsgBox("La importacion de clientes lee una base Access con Microsoft Jet y requiere Windows.", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If
        Dim Msg As String = "Esta seguro de importar todos los clientes de SCC? Se reemplazaran los clientes actuales y sus saldos." & Chr(13) & _
                            "Ruta de la base de datos " & "Z:\Bd_v05.mdb"
        Dim Resp As MsgBoxResult = MessageBox.Show(Msg, vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        If Resp = MsgBoxResult.Yes Then
            ' Si la lectura falla, la importacion se deshace y avisa con un mensaje.
            IMPORTACION_CLIENTES_MDB()
        End If
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
    End Sub
End Class
