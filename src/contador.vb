Public Class contador

    Dim segundos As Integer
    Private Sub contador_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        ' Shown is raised only the first time, so every ShowDialog starts the count here.
        If Visible Then
            segundos = Form1.nupContador.Value
            lblContador.Text = segundos
            tmrContador.Start()
        End If
    End Sub

    Private Sub tmrContador_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrContador.Tick
        segundos -= 1
        lblContador.Text = segundos
        If segundos = 0 Then
            tmrContador.Stop()
            ' Closing ends ShowDialog, and the capture goes on.
            Close()
        End If
    End Sub

End Class
