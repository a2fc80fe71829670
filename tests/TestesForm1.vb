''' <summary>
''' Drives Form1 through its own controls to test CSV reading end to end. LerLinhas writes lines to
''' a temporary file and passes its path to LerArquivo, which fills txtArquivoCSV, clicks btnLerCSV
''' and returns the text of txtDados. While the click runs, a Timer closes and counts the other
''' visible forms. A final test uses reflection to check which form the application starts with.
''' </summary>
Public Class TestesForm1

    ' Abre o Form1, informa o caminho e clica no botão, como o usuário faz; as caixas de
    ' mensagem que o clique abrir são fechadas por um Timer e contadas em mensagens.
    Private Function LerArquivo(ByVal caminho As String, ByRef mensagens As Integer) As String
        Dim contador As Integer = 0
        Using formulario As New Form1(), relogio As New Timer()
            formulario.Show()
            formulario.Controls("txtArquivoCSV").Text = caminho
            relogio.Interval = 100
            AddHandler relogio.Tick, Sub()
                                         ' ToList copies OpenForms first, because closing a form
                                         ' removes it from that collection while the loop runs.
                                         For Each aberto As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                             If aberto IsNot formulario AndAlso aberto.Visible Then
                                                 contador += 1
                                                 aberto.Close()
                                             End If
                                         Next
                                     End Sub
            relogio.Start()
            CType(formulario.Controls("btnLerCSV"), Button).PerformClick()
            ' This is read only after PerformClick returns, so it holds what the Timer closed
            ' during the click; contador restarts at zero on each call.
            mensagens = contador
            Return formulario.Controls("txtDados").Text
        End Using
    End Function

    ' Grava as linhas num arquivo temporário, lê esse arquivo pelo Form1 e o apaga.
    Private Function LerLinhas(ByVal linhas As String(), ByRef mensagens As Integer) As String
        Dim arquivo As String = Path.GetTempFileName()
        Try
            File.WriteAllLines(arquivo, linhas)
            Return LerArquivo(arquivo, mensagens)
        Finally
            ' Finally removes the temporary file even when LerArquivo throws.
            File.Delete(arquivo)
        End Try
    End Function

    <Fact>
    Public Sub LerCSV_ListaOsRegistrosSemCabecalhoNemComentarios()
        Dim mensagens As Integer
        Dim dados As String = LerLinhas({"Nome,Cidade", "# comentario", """Silva, Ana"",Recife", "Joao,Natal"}, mensagens)

        ' Each field ends with a tab and each record with CRLF. The header and the '#' line are
        ' absent, and the quoted comma stays inside Silva, Ana.
        Assert.Equal("Silva, Ana" & vbTab & "Recife" & vbTab & vbCrLf & "Joao" & vbTab & "Natal" & vbTab & vbCrLf, dados)
        Assert.Equal(0, mensagens)
    End Sub

    <Fact>
    Public Sub LerCSV_CaminhoVazioOuArquivoInexistenteAvisaENaoLeNada()
        Dim mensagens As Integer
        Dim dados As String = LerArquivo("", mensagens)

        Assert.Equal(1, mensagens)
        Assert.Equal("", dados)

        ' A fresh GUID name in the temp folder gives a path that does not exist.
        dados = LerArquivo(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".csv"), mensagens)

        Assert.Equal(1, mensagens)
        Assert.Equal("", dados)
    End Sub

    <Fact>
    Public Sub LerCSV_LinhaMalformadaEDescartadaEAsSeguintesSaoLidas()
        Dim mensagens As Integer
        ' The third line has text after a closing quote, so it should raise one warning while
        ' Joao,Natal is still read.
        Dim dados As String = LerLinhas({"Nome,Cidade", "Ana,Recife", """x""y,1", "Joao,Natal"}, mensagens)

        Assert.Equal(1, mensagens)
        Assert.Equal("Ana" & vbTab & "Recife" & vbTab & vbCrLf & "Joao" & vbTab & "Natal" & vbTab & vbCrLf, dados)
    End Sub

    <Fact>
    Public Sub Inicio_TemOForm1ComoFormularioPrincipal()
        Dim tipo As Type = GetType(Form1).Assembly.GetType("Usando_TextFieldParser.My.MyApplication")
        Dim aplicacao As Object = Activator.CreateInstance(tipo)
        Dim privado As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic

        ' OnCreateMainForm is called before MainForm is read because it is what assigns MainForm;
        ' Using then disposes the form it created.
        tipo.GetMethod("OnCreateMainForm", privado).Invoke(aplicacao, Nothing)
        Using principal As Form = CType(tipo.GetProperty("MainForm", privado).GetValue(aplicacao), Form)
            Assert.IsType(Of Form1)(principal)
        End Using
    End Sub

End Class
