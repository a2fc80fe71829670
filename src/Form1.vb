Imports Microsoft.VisualBasic.FileIO
Public Class Form1

    Private Sub btnLerCSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLerCSV.Click
        ' Opening with an empty path would throw, so stop here.
        If String.IsNullOrWhiteSpace(txtArquivoCSV.Text) Then
            MessageBox.Show("Informe o caminho e nome do arquivo Texto...")
            Exit Sub
        End If

        'preparar arquivo para leitura
        Using leitor As New TextFieldParser(txtArquivoCSV.Text)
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
                        ' Fields are appended with no separator between them.
                        txtDados.Text &= String.Concat(campo)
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
