' Writes the main form's current project values to a .sss file chosen in a save dialog, one value
' per line, in the exact order OpenFile reads them back. When an earlier save is recorded, the
' dialog starts with the previous path. Any error is shown in a message box, and the writer is
' closed afterwards.
Imports System.IO

Module modSaveAs
    Public AnalysisType As String

    Sub SaveProject()

        Dim sw As StreamWriter = Nothing
        Dim Filename As String
        ' Only a FileWasSaved value of 1 fills the dialog with the last path; any other value
        ' starts it blank.
        If FileWasSaved = 1 Then
            Filename = OldFilename
        Else
            Filename = ""
        End If
        Try
            With frmMain.SaveFileDialog1
                .FileName = Filename

                .Filter = "LanriRix Files (*.sss)|*.sss|All files|*.*"
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    Filename = .FileName

                    ' This StreamWriter constructor replaces the contents of an existing file
                    ' rather than appending to it.
                    sw = New StreamWriter(Filename)
                    sw.WriteLine(frmMain.txtProjectName.Text)
                    sw.WriteLine(VcCoeff)
                    sw.WriteLine(frmMain.txtSlabT.Text)
                    sw.WriteLine(frmMain.txtEffD.Text)
                    sw.WriteLine(frmMain.txtMinPT.Text)
                    sw.WriteLine(frmMain.txtConcStrength.Text)
                    sw.WriteLine(frmMain.txtTopCover.Text)
                    sw.WriteLine(frmMain.txtBotCover.Text)
                    sw.WriteLine(StudSize)
                    sw.WriteLine(ColShape)
                    sw.WriteLine(frmMain.LocationCombo.Text)
                    sw.WriteLine(frmMain.txtColYDim.Text)
                    sw.WriteLine(frmMain.txtColXDim.Text)
                    sw.WriteLine(frmMain.txtVuRect.Text)
                    sw.WriteLine(frmMain.txtMuYRect.Text)
                    sw.WriteLine(frmMain.txtMuXRect.Text)
                    sw.WriteLine(frmMain.txtColDia.Text)
                    sw.WriteLine(frmMain.txtVuCirc.Text)
                    sw.WriteLine(frmMain.txtMuYCirc.Text)
                    sw.WriteLine(frmMain.txtMuXCirc.Text)
                    ' The circular-column values are written a second time, so the file has the 24
                    ' lines OpenFile expects; reordering or dropping a line here shifts every
                    ' later field on load.
                    sw.WriteLine(frmMain.txtColDia.Text)
                    sw.WriteLine(frmMain.txtVuCirc.Text)
                    sw.WriteLine(frmMain.txtMuYCirc.Text)
                    sw.WriteLine(frmMain.txtMuXCirc.Text)

                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' sw stays Nothing when the dialog is cancelled or the constructor fails; closing also
            ' flushes the buffered lines to disk.
            If sw IsNot Nothing Then
                sw.Close()
            End If
        End Try
    End Sub

End Module
