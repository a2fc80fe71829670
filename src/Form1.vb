Imports Microsoft.VisualBasic.FileIO
Public Class Form1

    Private Sub btnLerCSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLerCSV.Click
        ' Opening with an empty path would throw, so stop here.
        If String.IsNullOrWhiteSpace(txtArquivoCSV.Text) Then
            MessageBox.Show("Informe o caminho e nome do arquivo Texto...")
            Exit Sub
        End If

        ' A file that does not exist or cannot be opened is reported instead of ending the program.
        Dim leitor As TextFieldParser
        Try
            leitor = New TextFieldParser(txtArquivoCSV.Text)
        Catch ex As Exception
            MessageBox.Show("Não foi possível abrir o arquivo: " & ex.Message)
            Exit Sub
        End Try

        'preparar arquivo para leitura
        Using leitor
            leitor.TextFieldType = FieldType.Delimited
            leitor.SetDelimiters(",")
            leitor.CommentTokens = New String() {"#"}

            ' Lets a quoted field contain commas.
            leitor.HasFieldsEnclosedInQuotes = True


            Dim campo As String
            'pular primeira linha
            leitor.ReadLine()

            Do Until leitor.EndOfData

                Try
                    Dim linhaLida As String() = leitor.ReadFields()
                    For Each campo In linhaLida
                        ' Each field is followed by a tab, so the fields stay apart.
                        txtDados.Text &= String.Concat(campo, vbTab)
                    Next
                    txtDados.Text &= vbCrLf
                Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                    ' The parser has already moved past the bad line, so the loop continues with
                    ' the next one.
                    MsgBox("A linha  " & ex.Message & " não é valida e será descartada.")
                End Try
            Loop

        End Using
    End Sub

End Class
