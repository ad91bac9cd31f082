Imports System.Drawing.Printing
Imports System.IO

''' <summary>
''' The report needs a printer: the CUPS queue whose device is cups-pdf (see README).
''' </summary>
Public Class PrintTests

    ''' <summary>
    ''' Prints through a PreviewPrintController, so the pages are drawn into memory and no printer
    ''' is used; the result is the number of pages that one print produced.
    ''' </summary>
    Private Shared Function ReportPages(ByVal Main As frmMain) As Integer
        Dim Preview As New PreviewPrintController()
        Main.PrintDocument1.PrintController = Preview
        Main.PrintDocument1.Print()
        Return Preview.GetPreviewPageInfo().Length
    End Function

    <Fact>
    Public Sub TheReportHasTwoPagesWithStudsAndOneWithoutAndEachStartsAtPageOne()
        RunOnUiThread(Sub()
                          Dim Main As frmMain = ShowMain()
                          Main.txtColXDim.Text = "24"
                          Main.txtColYDim.Text = "24"
                          Main.Radio34Stud.Checked = True
                          Main.txtVuRect.Text = "250"
                          Main.btnCalc.PerformClick()
                          ' A 24 x 24 column with 3/4 studs and a shear of 250 is expected to give
                          ' a two-page report.
                          Assert.Equal(2, ReportPages(Main))

                          Main.txtVuRect.Text = "100"
                          Main.btnCalc.PerformClick()
                          Assert.Equal(1, ReportPages(Main))

                          ' Repeating the first case after a one-page run checks that page state
                          ' from an earlier print does not carry over, so each print starts again
                          ' at page one.
                          Main.txtVuRect.Text = "250"
                          Main.btnCalc.PerformClick()
                          Assert.Equal(2, ReportPages(Main))
                      End Sub)
    End Sub

    ''' <summary>
    ''' The PDFs that the print queue writes under $HOME/PDF for the steps, waiting up to 30 s.
    ''' </summary>
    Private Shared Function PdfsPrintedBy(ByVal Steps As Action) As Integer
        ' If HOME is unset, Path.Combine receives Nothing and throws before any printing is
        ' attempted.
        Dim Printed As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        Directory.CreateDirectory(Printed)
        ' Moving the start back one second gives a margin when comparing against file write times,
        ' while the filter still skips PDFs already in the folder.
        Dim Started As Date = Date.Now.AddSeconds(-1)
        Dim Written = Function() Directory.GetFiles(Printed, "*.pdf").Count(Function(F) File.GetLastWriteTime(F) >= Started)
        RunOnUiThread(Steps)
        Dim Waited As Integer = 0
        ' Polls every 500 ms for at most 60 rounds, about 30 s, and stops as soon as any new PDF
        ' appears, so the returned count is taken once more after that.
        Do While Written() = 0 AndAlso Waited < 60
            Threading.Thread.Sleep(500)
            Waited += 1
        Loop
        Return Written()
    End Function

    <Fact>
    Public Sub PrintWritesTheReportToThePrinter()
        ' A single Print click is expected to produce exactly one new PDF.
        Assert.Equal(1, PdfsPrintedBy(Sub() ShowMain().PrintToolStripButton.PerformClick()))
    End Sub

    <Fact>
    Public Sub PrintPreviewShowsTheReportAndPrintAfterItStillWritesItToThePrinter()
        Assert.Equal(1, PdfsPrintedBy(Sub()
                                          Dim Main As frmMain = ShowMain()
                                          Main.PrintPreviewToolStripMenuItem.PerformClick()
                                          ' The preview dialog's text is expected to be the only
                                          ' caption recorded, and the dialog shows the form's own
                                          ' PrintDocument.
                                          Assert.Equal({Main.PrintPreviewDialog1.Text}, Captions)
                                          Assert.Same(Main.PrintDocument1, Main.PrintPreviewDialog1.Document)
                                          ' Printing after the preview must still yield one PDF,
                                          ' so showing the document in the preview does not stop
                                          ' the later print.
                                          Main.PrintToolStripMenuItem.PerformClick()
                                      End Sub))
    End Sub

End Class
