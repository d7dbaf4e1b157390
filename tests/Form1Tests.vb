' Drives the real Form1 as the program shows it: fills its boxes, clicks its button and closes
' each MessageBox from a timer that ticks inside the dialog's modal loop.
Public Class Form1Tests

    ''' <summary>
    ''' Returns the caption of each extra form closed while the button's click runs, in closing
    ''' order; the form's own window is skipped, so only dialogs it opens are counted.
    ''' </summary>
    Private Shared Function Click(destino As String, texto As String) As List(Of String)
        Dim captions As New List(Of String)
        Using form As New _1_PDF_WF_Simples.Form1(), timer As New Timer() With {.Interval = 100}
            form.Show()
            form.Controls("txtDestino").Text = destino
            form.Controls("txtTexto").Text = texto
            AddHandler timer.Tick, Sub()
                                       ' ToList takes a snapshot first, because closing a dialog
                                       ' changes Application.OpenForms while it is being walked.
                                       For Each dialog As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot form).ToList()
                                           captions.Add(dialog.Text)
                                           dialog.Close()
                                       Next
                                   End Sub
            ' The timer starts before the click because PerformClick blocks inside the modal
            ' MessageBox loop until a tick closes it.
            timer.Start()
            CType(form.Controls("btnGerarPDF"), Button).PerformClick()
        End Using
        Return captions
    End Function

    <Fact>
    Public Sub ClickWritesOnePagePdfDrawnInRedWithTheText()
        Dim destino = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".pdf")
        Dim captions = Click(destino, "Texto do teste")
        Assert.Equal("Alerta", captions(0))
        ' Import mode is enough to read the page contents and resources checked below.
        Using doc = PdfReader.Open(destino, PdfDocumentOpenMode.Import)
            Assert.Equal(1, doc.PageCount)
            Dim page = doc.Pages(0)
            ' "1 0 0 RG" is the PDF operator that sets the stroke colour to pure red.
            Dim content = Text.Encoding.ASCII.GetString(page.Contents.CreateSingleContent().Stream.UnfilteredValue)
            Assert.Contains("1 0 0 RG", content)
            Assert.NotEmpty(page.Resources.Elements.GetDictionary("/Font").Elements)
        End Using
        File.Delete(destino)
    End Sub

    <Fact>
    Public Sub ClickRefusesMissingTextDestinationOrFolder()
        ' GetTempFileName creates an empty file, so a length of zero afterwards shows the form
        ' wrote nothing.
        Dim destino = Path.GetTempFileName()
        Assert.Equal({"Alerta"}, Click(destino, ""))
        Assert.Equal(0, New FileInfo(destino).Length)
        Assert.Equal({"Alerta"}, Click("", "Texto"))
        File.Delete(destino)
        ' The file was just deleted, so this path points into a folder that does not exist.
        destino = Path.Combine(destino, "novo.pdf")
        Assert.Equal({"Alerta"}, Click(destino, "Texto"))
        Assert.False(File.Exists(destino))
    End Sub

    <Fact>
    Public Sub ClickReportsErrorWhenDestinationCannotBeWritten()
        Dim destino = Path.GetTempFileName()
        ' FileShare.None keeps the file locked, which makes the form's write fail and report
        ' "Erro".
        Using held As New FileStream(destino, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            Assert.Equal({"Erro"}, Click(destino, "Texto"))
            Assert.Equal(0, held.Length)
        End Using
        File.Delete(destino)
    End Sub

    <Fact>
    Public Sub ProgramStartsAndKeepsItsWindowOpen()
        Dim exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "1PDFWFSimples.exe")
        Using program = Process.Start("mono", """" & exe & """")
            ' A process still running after three seconds is taken to mean its window stayed open.
            Threading.Thread.Sleep(3000)
            Assert.False(program.HasExited)
            program.Kill()
        End Using
    End Sub

End Class
