Imports System.Drawing.Printing
Imports System.IO

''' <summary>
''' The report needs a printer: the CUPS queue whose device is cups-pdf (see README).
''' </summary>
Public Class PrintTests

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
                          Assert.Equal(2, ReportPages(Main))

                          Main.txtVuRect.Text = "100"
                          Main.btnCalc.PerformClick()
                          Assert.Equal(1, ReportPages(Main))

                          Main.txtVuRect.Text = "250"
                          Main.btnCalc.PerformClick()
                          Assert.Equal(2, ReportPages(Main))
                      End Sub)
    End Sub

    <Fact>
    Public Sub PrintPreviewShowsTheReport()
        RunOnUiThread(Sub()
                          Dim Main As frmMain = ShowMain()
                          Main.PrintPreviewToolStripMenuItem.PerformClick()
                          Assert.Equal({Main.PrintPreviewDialog1.Text}, Captions)
                          Assert.Same(Main.PrintDocument1, Main.PrintPreviewDialog1.Document)
                      End Sub)
    End Sub

    <Fact>
    Public Sub PrintWritesTheReportToThePrinter()
        Dim Printed As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        Directory.CreateDirectory(Printed)
        Dim Started As Date = Date.Now.AddSeconds(-1)
        Dim Written = Function() Directory.GetFiles(Printed, "*.pdf").Count(Function(F) File.GetLastWriteTime(F) >= Started)
        RunOnUiThread(Sub()
                          Dim Main As frmMain = ShowMain()
                          Main.PrintToolStripButton.PerformClick()
                      End Sub)
        Dim Waited As Integer = 0
        Do While Written() = 0 AndAlso Waited < 60
            Threading.Thread.Sleep(500)
            Waited += 1
        Loop
        Assert.Equal(1, Written())
    End Sub

End Class
