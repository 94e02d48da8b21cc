Option Strict On
Option Explicit On

Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.LanteVia.inicioCentral
        End Sub

    End Class

End Namespace
