' Builds a one-page PDF with PdfSharp from two text boxes: two red diagonals, a centred ellipse
' and the user's text in bold Verdana at the top-left. The document is saved to the typed path and
' then opened. Every failure is reported in a message box.
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Diagnostics
Imports System.IO
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Public Class Form1

    Private Sub btnGerarPDF_Click(sender As Object, e As System.EventArgs) Handles btnGerarPDF.Click
        Try
            ' Both fields must be non-empty; text made only of spaces still passes.
            If String.IsNullOrEmpty(txtTexto.Text) = False And String.IsNullOrEmpty(txtDestino.Text) = False Then
                ' The destination's folder must exist; Save creates the file or overwrites it.
                If Directory.Exists(Path.GetDirectoryName(Path.GetFullPath(txtDestino.Text))) Then
                    Dim doc As PdfDocument = New PdfDocument()
                    Dim page As PdfPage = doc.AddPage()

                    ' Coordinates are in points from the top-left corner. The ellipse starts at
                    ' 3/10 of each dimension and spans 2/5, so on a 600-point width it runs from
                    ' 180 to 420, centred where the diagonals cross.
                    Dim xgr As XGraphics = XGraphics.FromPdfPage(page)
                    ' The same pen draws both diagonals and the ellipse.
                    Dim linha As New XPen(XColors.Red)

                    ' linhas diagonais
                    xgr.DrawLine(linha, New XPoint(0, 0), New XPoint(page.Width.Point, page.Height.Point))
                    xgr.DrawLine(linha, New XPoint(page.Width.Point, 0), New XPoint(0, page.Height.Point))

                    ' desenha elipse na pagina 
                    xgr.DrawEllipse(linha, 3 * page.Width.Point / 10, 3 * page.Height.Point / 10, 2 * page.Width.Point / 5, 2 * page.Height.Point / 5)

                    ' desenha string
                    Fonts.GlobalFontSettings.FallbackFontResolver = New Snippets.Font.FailsafeFontResolver()
                    ' The fallback resolver is a global setting, replaced on every click.
                    Dim fnt As New XFont("Verdana", 15, XFontStyleEx.Bold)
                    ' DrawString does not wrap, so long text runs past the right edge.
                    xgr.DrawString(txtTexto.Text, fnt, XBrushes.Black, New XRect(0, 0, page.Width.Point, page.Height.Point), XStringFormats.TopLeft)

                    ' A relative path resolves against the current directory, as in the folder
                    ' check.
                    doc.Save(txtDestino.Text)
                    'mensagem e abre doc gerado    
                    MessageBox.Show("Arquivo   [" & txtDestino.Text & "]   gerado com sucesso.", "Alerta", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Process.Start(txtDestino.Text)
                Else
                    'mensagem
                    MessageBox.Show("O arquivo/diretório de destino não existe...", "Alerta", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                'mensagem
                MessageBox.Show("Informe o arquivo de destino e/ou o texto do arquivo PDF...", "Alerta", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            ' If opening the file fails, the PDF is already saved.
            MessageBox.Show("Erro : " & ex.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
