<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtArquivoCSV = New System.Windows.Forms.TextBox()
        Me.txtDados = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnLerCSV = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtArquivoCSV
        '
        Me.txtArquivoCSV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtArquivoCSV.Location = New System.Drawing.Point(24, 40)
        Me.txtArquivoCSV.Name = "txtArquivoCSV"
        Me.txtArquivoCSV.Size = New System.Drawing.Size(516, 22)
        Me.txtArquivoCSV.TabIndex = 0
        Me.txtArquivoCSV.Text = "c:\dados\Clientes.csv"
        '
        'txtDados
        '
        Me.txtDados.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDados.Location = New System.Drawing.Point(24, 111)
        Me.txtDados.Multiline = True
        Me.txtDados.Name = "txtDados"
        Me.txtDados.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDados.Size = New System.Drawing.Size(516, 317)
        Me.txtDados.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(208, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Nome e caminho do arquivo texto"
        '
        'btnLerCSV
        '
        Me.btnLerCSV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLerCSV.Location = New System.Drawing.Point(24, 67)
        Me.btnLerCSV.Name = "btnLerCSV"
        Me.btnLerCSV.Size = New System.Drawing.Size(230, 38)
        Me.btnLerCSV.TabIndex = 3
        Me.btnLerCSV.Text = "Ler e realizar Parse no Arquivo"
        Me.btnLerCSV.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.ClientSize = New System.Drawing.Size(552, 449)
        Me.Controls.Add(Me.btnLerCSV)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDados)
        Me.Controls.Add(Me.txtArquivoCSV)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Acessando arquivos textos delimitados"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtArquivoCSV As System.Windows.Forms.TextBox
    Friend WithEvents txtDados As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnLerCSV As System.Windows.Forms.Button

End Class
