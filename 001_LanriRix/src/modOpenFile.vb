' Loads a saved column project back into the main form. The user picks a .sss file, and its lines
' are read one by one in a fixed order into text boxes and shared variables. Those values then set
' the radio buttons, the visible column panel and the column picture. Each value is known only by
' its position, so the read order must match the order SaveProject writes. Any exception is shown
' in a message box, and the reader is closed afterwards.
Imports System.IO

Module modOpenFile

    ''' <summary>
    ''' Holds the chosen path only long enough to copy it into OldFilename, which SaveProject offers
    ''' as the default name when FileWasSaved is 1.
    ''' </summary>
    Dim FileName As String
    ''' <summary>
    ''' Kept at module level so the Finally block can reach it; it stays Nothing until a file has
    ''' been opened.
    ''' </summary>
    Dim sr As StreamReader

    Sub OpenFile()
        ' Cleared so the dialog opens with no name filled in.
        frmMain.OpenFileDialog1.FileName = ""

        Try
            With frmMain.OpenFileDialog1
                .Filter = "Dratefen Column Files (*.sss)|*.sss|All Files|*.*"
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    FileName = .FileName
                    OldFilename = FileName
                    ' ReadLine returns Nothing once the file runs out, so a shorter file leaves
                    ' the remaining boxes empty and the shared strings Nothing instead of raising
                    ' an error.
                    sr = New StreamReader(.OpenFile)
                    frmMain.txtProjectName.Text = sr.ReadLine()
                    VcCoeff = sr.ReadLine()
                    frmMain.txtSlabT.Text = sr.ReadLine()
                    frmMain.txtEffD.Text = sr.ReadLine()
                    frmMain.txtMinPT.Text = sr.ReadLine()
                    frmMain.txtConcStrength.Text = sr.ReadLine()
                    frmMain.txtTopCover.Text = sr.ReadLine()
                    frmMain.txtBotCover.Text = sr.ReadLine()
                    StudSize = sr.ReadLine()
                    ColShape = sr.ReadLine()
                    frmMain.LocationCombo.Text = sr.ReadLine()
                    frmMain.txtColYDim.Text = sr.ReadLine()
                    frmMain.txtColXDim.Text = sr.ReadLine()
                    frmMain.txtVuRect.Text = sr.ReadLine()
                    frmMain.txtMuYRect.Text = sr.ReadLine()
                    frmMain.txtMuXRect.Text = sr.ReadLine()
                    frmMain.txtColDia.Text = sr.ReadLine()
                    frmMain.txtVuCirc.Text = sr.ReadLine()
                    frmMain.txtMuYCirc.Text = sr.ReadLine()
                    frmMain.txtMuXCirc.Text = sr.ReadLine()
                    ' The four circular-column values are stored twice, matching SaveProject; the
                    ' second read overwrites the first, so the later copies are what the form
                    ' shows.
                    frmMain.txtColDia.Text = sr.ReadLine()
                    frmMain.txtVuCirc.Text = sr.ReadLine()
                    frmMain.txtMuYCirc.Text = sr.ReadLine()
                    frmMain.txtMuXCirc.Text = sr.ReadLine()
                    ' Only the exact text 1.5 selects the ESR option; any other value, such as 2
                    ' or an empty line, selects ACI.
                    If VcCoeff = "1.5" Then
                        frmMain.RadioESR.Checked = True
                    Else
                        frmMain.RadioACI.Checked = True
                    End If
                    ' A stud size other than these four leaves the stud options as they were.
                    If StudSize = "3/8" Then
                        frmMain.Radio38Stud.Checked = True
                    End If
                    If StudSize = "1/2" Then
                        frmMain.Radio12Stud.Checked = True
                    End If
                    If StudSize = "5/8" Then
                        frmMain.Radio58Stud.Checked = True
                    End If
                    If StudSize = "3/4" Then
                        frmMain.Radio34Stud.Checked = True
                    End If
                    ' A location other than Interior, Edge or Corner leaves the column picture as
                    ' it was.
                    Place = frmMain.LocationCombo.Text
                    ' Any shape text other than Rectangular, including an empty line, shows the
                    ' round-column panel.
                    If ColShape = "Rectangular" Then
                        frmMain.PanelRectCol.Visible = True
                        frmMain.PanelRoundCol.Visible = False
                        frmMain.RadioRectCol.Checked = True
                        If Place = "Interior" Then
                            frmMain.PictureBoxRectCol.Image = My.Resources.Rectangular_Column
                        End If
                        If Place = "Edge" Then
                            frmMain.PictureBoxRectCol.Image = My.Resources.Rectangular_Column_Edge
                        End If
                        If Place = "Corner" Then
                            frmMain.PictureBoxRectCol.Image = My.Resources.Rectangular_Column_Corner
                        End If
                    Else
                        frmMain.PanelRectCol.Visible = False
                        frmMain.PanelRoundCol.Visible = True
                        frmMain.RadioRoundCol.Checked = True
                        If Place = "Interior" Then
                            frmMain.PictureBoxRoundCol.Image = My.Resources.Circular_Column
                        End If
                        If Place = "Edge" Then
                            frmMain.PictureBoxRoundCol.Image = My.Resources.Circular_Column_Edge
                        End If
                        If Place = "Corner" Then
                            frmMain.PictureBoxRoundCol.Image = My.Resources.Circular_Column_Corner
                        End If
                    End If


                End If
            End With
        Catch ex As Exception
            ' Fields read before a failure keep their new values, because only the message is
            ' reported and nothing is rolled back.
            MessageBox.Show(ex.Message)
        Finally
            ' Closes the reader whether reading finished or an exception was raised partway
            ' through.
            If sr IsNot Nothing Then
                sr.Close()
            End If
        End Try
    End Sub

End Module
