Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.CARTEL_ASCII.frmPrincipal
        End Sub
    End Class
End Namespace
