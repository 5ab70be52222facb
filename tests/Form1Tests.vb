' Drives Form1 as its user does: the buttons are clicked and the windows they open (the folder
' browser, the message box) are answered. Bloquear and Desbloquear need stubs/ first on PATH.
Public Class Form1Tests
    ''' <summary>
    ''' Suffix the tests expect Bloquear to append to the folder name and Procurar to strip again.
    ''' The folder name after blocking is always the path plus this string.
    ''' </summary>
    Private Const GUID = ".{2559a1f2-21d7-11d4-bdaf-00c04f60b9f0}"

    <Fact>
    Public Sub A_partida_abre_o_Form1_como_janela_principal()
        Dim aberta As Form = Nothing
        ' Main does not return until its form closes, so this timer closes the first open form
        ' from inside the message loop after 200 ms, and keeps a reference to check its type.
        Dim relogio As New Timer With {.Interval = 200}
        AddHandler relogio.Tick, Sub()
                                     relogio.Stop()
                                     aberta = Application.OpenForms(0)
                                     aberta.Close()
                                 End Sub
        relogio.Start()
        ' Runs the program's entry point with an empty argument array, exactly as a launch without
        ' arguments would.
        GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
        Assert.IsType(Of Form1)(aberta)
    End Sub

    <Fact>
    Public Sub Procurar_preenche_o_caminho_e_o_nome_sem_o_sufixo()
        Dim pasta = PastaDeTeste()
        Using janela As New Form1
            janela.Show()
            janela.fbd1.SelectedPath = pasta
            Clicar(janela.btnProcurar)
            Assert.Equal(pasta, janela.txtPastaDestino.Text)
            Assert.Equal("Pasta", janela.txtNomePasta.Text)

            ' Renames the folder to its blocked name and selects that path; Procurar must still
            ' show the path and name without the suffix.
            IO.Directory.Move(pasta, pasta & GUID)
            janela.fbd1.SelectedPath = pasta & GUID
            Clicar(janela.btnProcurar)
            Assert.Equal(pasta, janela.txtPastaDestino.Text)
            Assert.Equal("Pasta", janela.txtNomePasta.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Sair_fecha_a_janela()
        Dim janela As New Form1
        janela.Show()
        janela.btnSair.PerformClick()
        ' Closing a form shown with Show (not ShowDialog) disposes it, so IsDisposed confirms the
        ' window really closed.
        Assert.True(janela.IsDisposed)
    End Sub

    <Fact>
    Public Sub Bloquear_renomeia_e_marca_a_pasta_e_o_que_ela_tem()
        Dim pasta = PastaDeTeste(3000)
        Dim bloqueada = pasta & GUID
        Using janela = Preenchida(pasta)
            Assert.Equal("Pasta Bloqueada com sucesso.", Clicar(janela.btnBloquear))
        End Using
        Assert.All(Itens(bloqueada), Sub(p) Assert.Equal("SH", Atributos(p)))
        ' Each item stores the two letters "SH", and the recursive read concatenates them. With
        ' 3000 extra files plus the 4 named items this is (3000 + 4) * 2 = 6008 characters.
        Assert.Equal((3000 + Itens(bloqueada).Length) * 2, Atributos(bloqueada, "-R ").Length)
        Assert.False(IO.Directory.Exists(pasta))
        ' The sibling folder must carry no attribute value at all.
        Assert.Equal("", Atributos(IO.Path.GetDirectoryName(pasta) & "/Outra"))
    End Sub

    <Fact>
    Public Sub Desbloquear_devolve_o_nome_e_limpa_as_marcas()
        Dim pasta = PastaDeTeste(3000)
        Using janela = Preenchida(pasta)
            Clicar(janela.btnBloquear)
            Assert.Equal("Pasta Desbloqueada com sucesso.", Clicar(janela.btnDesbloquear))
        End Using
        Assert.False(IO.Directory.Exists(pasta & GUID))
        ' After unblocking, the recursive read over the restored folder must yield nothing for any
        ' item.
        Assert.Equal("", Atributos(pasta, "-R "))
    End Sub

    <Fact>
    Public Sub Bloquear_com_campos_vazios_avisa_e_nada_muda()
        Dim pasta = PastaDeTeste()
        Using janela = Preenchida(pasta)
            janela.txtPastaDestino.Text = ""
            janela.txtNomePasta.Text = ""
            ' Any message other than the success text counts as the warning.
            Dim aviso = Clicar(janela.btnBloquear)
            Assert.NotNull(aviso)
            Assert.NotEqual("Pasta Bloqueada com sucesso.", aviso)
        End Using
        Assert.True(IO.Directory.Exists(pasta))
        Assert.Equal("", Atributos(pasta))
    End Sub

    ' A folder "Pasta" holding a.txt, Sub/b.txt and as many more files as asked (enough to keep attrib
    ' busy for seconds), with a folder "Outra" beside it.
    Private Function PastaDeTeste(Optional mais As Integer = 0) As String
        ' A random directory under the temp path keeps each test's folders apart. They are not
        ' removed afterwards.
        Dim raiz = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(raiz & "/Pasta/Sub")
        IO.Directory.CreateDirectory(raiz & "/Outra")
        IO.File.WriteAllText(raiz & "/Pasta/a.txt", "a")
        IO.File.WriteAllText(raiz & "/Pasta/Sub/b.txt", "b")
        ' Adds empty files 1.txt to mais.txt; with the default 0 the loop does not run.
        For i = 1 To mais
            IO.File.WriteAllText(raiz & "/Pasta/" & i & ".txt", "")
        Next
        Return raiz & "/Pasta"
    End Function

    ' The folder and the items PastaDeTeste names in it.
    Private Function Itens(pasta As String) As String()
        Return {pasta, pasta & "/a.txt", pasta & "/Sub", pasta & "/Sub/b.txt"}
    End Function

    Private Function Preenchida(pasta As String) As Form1
        Dim janela As New Form1
        janela.Show()
        janela.txtPastaDestino.Text = pasta
        janela.txtNomePasta.Text = "Pasta"
        Return janela
    End Function

    ' Clicks the button and answers the window it opens with its default button; gives the message shown.
    Private Function Clicar(botao As Button) As String
        Dim mensagem As String = Nothing
        ' PerformClick blocks while the clicked handler shows a modal window. This timer polls
        ' every 200 ms from inside that modal loop, finds the modal form and answers it. Ticks
        ' with no modal form return without stopping the timer.
        Dim relogio As New Timer With {.Interval = 200}
        AddHandler relogio.Tick, Sub()
                                     Dim aberta = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal)
                                     If aberta Is Nothing Then Return
                                     relogio.Stop()
                                     ' Reads the message box's private text field by reflection.
                                     ' The null-conditional yields Nothing when the modal form has
                                     ' no such field.
                                     mensagem = aberta.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(aberta)
                                     ' Pressing the form's AcceptButton answers with the default
                                     ' choice and ends the modal loop, so PerformClick can return.
                                     CType(aberta.AcceptButton, Button).PerformClick()
                                 End Sub
        relogio.Start()
        botao.PerformClick()
        relogio.Dispose()
        Return mensagem
    End Function

    ' The letters that stubs/attrib keeps for the path, as getfattr reads them; with "-R " those of
    ' the folder and all it holds, one after another.
    Private Function Atributos(caminho As String, Optional opcoes As String = "") As String
        ' --only-values prints raw values without names, and -m selects only user.attrib. opcoes
        ' goes before the quoted path, so "-R " turns this into a recursive read.
        Dim info As New ProcessStartInfo("getfattr", "--only-values -m user.attrib " & opcoes & """" & caminho & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Using getfattr = Process.Start(info)
            ' Output is read to the end before WaitForExit, so a long recursive listing cannot
            ' fill the pipe and stall the child while the test waits.
            Dim letras = getfattr.StandardOutput.ReadToEnd()
            getfattr.WaitForExit()
            Return letras
        End Using
    End Function
End Class
