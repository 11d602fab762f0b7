Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Threading
Imports System.Windows.Forms
Imports Screen_Capture.My
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test drives Form1 through button clicks and checks the picture box, the enabled buttons and
''' the saved file. The assembly attribute above runs the tests one at a time, since they share
''' default form instances and Application.OpenForms.
''' </summary>
Public Class Form1Tests

    ' Runs a test on a thread of its own, where My.Forms gives a fresh default instance Form1,
    ' shown as the program shows it.
    Private Shared Sub NaTela(ByVal teste As Action(Of Form1))
        ' An exception thrown on the worker thread would not reach xUnit by itself, so it is kept
        ' here and rethrown once Join returns.
        Dim falha As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    Dim tela As Form1 = MyProject.Forms.Form1
                                    tela.Show()
                                    teste(tela)
                                    tela.Close()
                                Catch ex As Exception
                                    falha = ex
                                End Try
                            End Sub)
        ' Windows Forms controls and the common dialogs need a single-threaded apartment, and a
        ' new thread would otherwise be MTA.
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        t.Join()
        ' The original exception becomes InnerException, so its stack trace survives the rethrow
        ' on the test thread.
        If falha IsNot Nothing Then Throw New Exception(falha.Message, falha)
    End Sub

    ' Answers each modal window that opens while a click runs, in turn.
    Private Shared Sub Responder(ByVal ParamArray respostas As Action(Of Form)())
        Dim vistas As New List(Of Form)
        ' A Windows Forms timer ticks on this thread's message loop, and a modal dialog keeps that
        ' loop running while PerformClick is blocked. This lets the answers run inside the click.
        Dim tmr As New Windows.Forms.Timer With {.Interval = 300}
        AddHandler tmr.Tick, Sub()
                                 ' The last opened form is taken as the modal one. Form1 and
                                 ' windows already answered are skipped, so each tick waits for a
                                 ' new window.
                                 Dim aberta As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                                 If TypeOf aberta Is Form1 OrElse vistas.Contains(aberta) Then Return
                                 vistas.Add(aberta)
                                 ' The timer stops when the last expected window is seen; with two
                                 ' answers, the second window stops it just before that window is
                                 ' answered.
                                 If vistas.Count = respostas.Length Then tmr.Stop()
                                 respostas(vistas.Count - 1)(aberta)
                             End Sub
        tmr.Start()
    End Sub

    Private Shared Sub SalvarComo(ByVal dlg As Form, ByVal arquivo As String)
        ' The dialog's focused control is taken as the file name box, so filling it and pressing
        ' the accept button saves without a user.
        dlg.ActiveControl.Text = arquivo
        dlg.AcceptButton.PerformClick()
    End Sub

    Private Class Inicio
        Inherits MyApplication

        Public Function JanelaPrincipal() As Form
            ' OnCreateMainForm sets MainForm as at program start-up, so the test can compare it
            ' with the default instance without running the application.
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    <Fact>
    Public Sub Inicio_FazDeForm1AJanelaPrincipal()
        NaTela(Sub(tela) Assert.Same(tela, New Inicio().JanelaPrincipal()))
    End Sub

    <Fact>
    Public Sub Capturar_PoeATelaNaImagemEHabilitaSalvarELimpar()
        NaTela(Sub(tela)
                   tela.btnCapturar.PerformClick()
                   Assert.Equal(Screen.PrimaryScreen.Bounds.Size, tela.picTela.Image.Size)
                   Assert.True(tela.btnSalvar.Enabled)
                   Assert.True(tela.btnLimpar.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub Limpar_EsvaziaAImagemEDesabilitaSalvarELimpar()
        NaTela(Sub(tela)
                   tela.btnCapturar.PerformClick()
                   tela.btnLimpar.PerformClick()
                   Assert.Null(tela.picTela.Image)
                   Assert.False(tela.btnSalvar.Enabled)
                   Assert.False(tela.btnLimpar.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub Contador_HabilitaONumeroSoComACaixaMarcada()
        NaTela(Sub(tela)
                   tela.chkContador.Checked = True
                   Assert.True(tela.nupContador.Enabled)
                   tela.chkContador.Checked = False
                   Assert.False(tela.nupContador.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub Contador_CapturaSoDepoisQueODialogoSeFecha_ACadaVez()
        NaTela(Sub(tela)
                   tela.chkContador.Checked = True
                   tela.nupContador.Value = 2
                   For vez = 1 To 2
                       ' Clearing the image first makes the NotNull check below prove that this
                       ' pass captured again.
                       tela.picTela.Image = Nothing
                       Dim relogio = Stopwatch.StartNew()
                       tela.btnCapturar.PerformClick()
                       ' With nupContador at 2, the click must not return before two seconds. The
                       ' loop runs twice because contador restarts its count each time it becomes
                       ' visible.
                       Assert.True(relogio.Elapsed.TotalSeconds >= 2, "captura " & vez & " após " & relogio.Elapsed.TotalSeconds & " s")
                       Assert.False(MyProject.Forms.contador.Visible)
                       Assert.NotNull(tela.picTela.Image)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub Salvar_GravaJpegComONomeProposto()
        NaTela(Sub(tela)
                   Dim antes = Now
                   tela.btnCapturar.PerformClick()
                   ' The proposed name comes from the clock, so names built before and after the
                   ' click are both accepted; for example, a click from 10:59:59 to 11:00:00
                   ' yields tela_10-59-… or tela_11-00-….
                   Dim nomes = {antes, Now}.Select(Function(d) "tela_" & d.ToString("HH-mm-dd-MM-yyyy") & ".jpg")
                   Dim titulo As String = Nothing, proposto As String = Nothing
                   Dim arquivo = Path.Combine(Path.GetTempPath(), "salvar-teste.jpg")
                   ' Deleting first stops a file from an earlier run from passing the checks
                   ' below.
                   File.Delete(arquivo)
                   ' Responder must be set up before the click, because PerformClick blocks until
                   ' the save dialog closes.
                   Responder(Sub(dlg)
                                 titulo = dlg.Text
                                 proposto = dlg.ActiveControl.Text
                                 SalvarComo(dlg, arquivo)
                             End Sub)
                   tela.btnSalvar.PerformClick()
                   Assert.Equal("Salvar tela", titulo)
                   Assert.Contains(proposto, nomes)
                   Assert.Contains("*.jpg", tela.SaveFileDialog1.Filter)
                   ' Using releases the file lock that Image.FromFile holds.
                   Using salva = Image.FromFile(arquivo)
                       Assert.Equal(ImageFormat.Jpeg, salva.RawFormat)
                       Assert.Equal(tela.picTela.Image.Size, salva.Size)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub Salvar_FalhaMostraAMensagemEOProgramaSegue()
        NaTela(Sub(tela)
                   tela.btnCapturar.PerformClick()
                   ' A folder that does not exist makes the save fail after the dialog is
                   ' accepted.
                   Dim arquivo = Path.Combine(Path.GetTempPath(), "pasta-que-nao-existe", "tela.jpg")
                   Dim mensagem As Form = Nothing
                   ' Two windows are answered in order: the save dialog, then the message shown
                   ' when the save fails.
                   Responder(Sub(dlg) SalvarComo(dlg, arquivo),
                             Sub(msg)
                                 mensagem = msg
                                 msg.Close()
                             End Sub)
                   tela.btnSalvar.PerformClick()
                   Assert.NotNull(mensagem)
                   Assert.False(File.Exists(arquivo))
                   ' A failed save must leave the form open and Salvar still usable.
                   Assert.True(tela.Visible)
                   Assert.True(tela.btnSalvar.Enabled)
               End Sub)
    End Sub

End Class
