''' <summary>
''' Drives printing through the File menu and checks the output of a PDF printer that writes into
''' the user's PDF folder. Preview hooks PrintPage to count the pages drawn in preview mode, and
''' queues a Desk answer that closes the preview once a page has been drawn. Print queues an answer
''' that clicks the print dialog's accept button. NewPdf polls for a file that was not in an earlier
''' listing. The tests check that previewing writes no PDF and that printing and previewing keep
''' working one after the other.
''' </summary>
Public Class PrintTests

    Private Shared ReadOnly PdfFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")

    Private Shared Function Pdfs() As String()
        Return If(Directory.Exists(PdfFolder), Directory.GetFiles(PdfFolder, "*.pdf"), {})
    End Function

    ''' <summary>Waits for the PDF printer to write a file that was not there before.</summary>
    Private Shared Function NewPdf(before As String()) As String
        ' Up to 60 polls 500 ms apart, about 30 seconds; a file is taken only once it is
        ' non-empty, so one that is still being written is skipped.
        For i = 1 To 60
            Dim made = Pdfs().Except(before).FirstOrDefault(Function(p) New FileInfo(p).Length > 0)
            If made IsNot Nothing Then Return made
            Threading.Thread.Sleep(500)
        Next
        Return Nothing
    End Function

    ''' <summary>Opens the preview and closes it once its page is drawn; gives the pages drawn for it.</summary>
    Private Shared Function Preview(desk As Desk) As Integer
        Dim pages = 0
        ' Only pages drawn by a preview controller are counted, so a real print running at the
        ' same time cannot raise the count.
        Dim count As Printing.PrintPageEventHandler = Sub()
                                                          If desk.View.PrintDocument1.PrintController.IsPreview Then pages += 1
                                                      End Sub
        AddHandler desk.View.PrintDocument1.PrintPage, count
        desk.Answer(Sub(f)
                        Dim t0 = Date.Now
                        ' Keeps pumping messages for up to 10 seconds while the Desk timer handler
                        ' runs, so that the preview can render its page before it is closed.
                        Do While pages = 0 AndAlso (Date.Now - t0).TotalSeconds < 10
                            Application.DoEvents()
                        Loop
                        f.Close()
                    End Sub)
        ' The preview is modal, so this returns only after the queued answer has closed it, and
        ' the handler is removed after that.
        desk.View.ToolStripMenuItemFilePrintPreview.PerformClick()
        RemoveHandler desk.View.PrintDocument1.PrintPage, count
        Return pages
    End Function

    Private Shared Sub Print(desk As Desk)
        desk.Answer(Sub(f) CType(f.AcceptButton, Button).PerformClick())
        desk.View.ToolStripMenuItemFilePrint.PerformClick()
    End Sub

    <Fact>
    Public Sub PreviewShowsThePageAndPrintsNothing()
        Using desk As New Desk("main.txt", "鈴木", "鈴木BPData.csv", StartTests.ThreeRecords)
            desk.Open()
            Dim before = Pdfs()
            Assert.Equal(1, Preview(desk))
            ' Waits 3 seconds so that a PDF written late would show up before the folder listing
            ' is compared.
            Threading.Thread.Sleep(3000)
            Assert.Equal(before, Pdfs())
            Assert.Empty(desk.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub PrintMakesAPdfAlsoAfterAPreviewAndThePreviewStillWorks()
        Using desk As New Desk("main.txt", "鈴木", "鈴木BPData.csv", StartTests.ThreeRecords)
            desk.Open()
            Dim before = Pdfs()
            Print(desk)
            ' The new PDF is put first so that before(0) can be checked, and the next NewPdf call
            ' will not take it as new.
            before = {NewPdf(before)}.Concat(before).ToArray()
            Assert.NotNull(before(0))
            Assert.Equal(1, Preview(desk))
            Print(desk)
            Assert.NotNull(NewPdf(before))
            Assert.Equal(1, Preview(desk))
            Assert.Empty(desk.Messages)
        End Using
    End Sub
End Class
