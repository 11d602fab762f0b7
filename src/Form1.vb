' Captures the primary screen into a bitmap shown in picTela, then lets the user save it as JPEG
' or clear it. A capture records horaCaptura, which later names the saved file, and enables the
' save and clear buttons; clearing disables them again.
Imports System.Drawing.Imaging

Public Class Form1

    Dim horaCaptura As Date
    Private Sub btnCapturar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCapturar.Click


        ' The form is made transparent before copying so it does not appear in the screenshot.
        Opacity = 0
        If chkContador.Checked Then
            ' ShowDialog blocks, so the capture waits until contador closes.
            contador.ShowDialog()
        End If

        ShowInTaskbar = False
        horaCaptura = Now


        Dim tela As Bitmap
        ' Only the primary monitor's bounds are used, so other screens are left out.
        With Screen.PrimaryScreen.Bounds
            tela = New Bitmap(.Width, .Height, Imaging.PixelFormat.Format32bppArgb)

            Dim GTela As Graphics = Graphics.FromImage(tela)
            GTela.CopyFromScreen(.X, .Y, 0, 0, .Size, CopyPixelOperation.SourceCopy)
            GTela.Dispose()
        End With

        ' Disposing the previous capture releases its bitmap before the reference is replaced.
        If picTela.Image IsNot Nothing Then picTela.Image.Dispose()
        picTela.Image = tela
        Opacity = 100

        ShowInTaskbar = True


        btnSalvar.Enabled = True
        btnLimpar.Enabled = True

    End Sub

    Private Sub btnSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalvar.Click
        SaveFileDialog1.Title = "Salvar tela"
        ' The default name orders the capture time as hour, minute, day, month, year.
        SaveFileDialog1.FileName = "tela_" & horaCaptura.ToString("HH-mm-dd-MM-yyyy") & ".jpg"
        SaveFileDialog1.Filter = "JPEG File|*.jpg"

        Try
            If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

                picTela.Image.Save(SaveFileDialog1.FileName, ImageFormat.Jpeg)

            End If
        Catch Err As Exception
            ' Any save failure is shown to the user instead of propagating.
            MsgBox(Err.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub btnLimpar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLimpar.Click
        ' This is reachable only after a capture, since only a capture enables this button.
        picTela.Image.Dispose()
        picTela.Image = Nothing
        btnSalvar.Enabled = False
        btnLimpar.Enabled = False
    End Sub

    Private Sub chkContador_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkContador.CheckedChanged
        If chkContador.Checked = True Then
            nupContador.Enabled = True
        ElseIf chkContador.Checked = False Then
            nupContador.Enabled = False
        End If
    End Sub

End Class
