Imports System.IO

''' <summary>
''' Each test does its form work through RunOnUiThread and gets its form from ShowMain. Several
''' tests set shared values such as FilePath, DeclineDisclaimer, GetOut and Version, so each such
''' test sets the value before the form loads or puts it back afterwards.
''' </summary>
Public Class MainFormTests

    <Fact>
    Public Sub StartShowsTheInputScreenWithTheDefaults()
        RunOnUiThread(Sub()
                          Dim Main As frmMain = ShowMain()
                          Assert.True(Main.Visible)
                          ' The defaults are compared as one array so a failure shows every field
                          ' at once; 6.5 is the Interior depth for the default 8 in. slab.
                          Assert.Equal({"8", "6.5", "150", "5000", "1", "1"}, {Main.txtSlabT.Text, Main.txtEffD.Text, Main.txtMinPT.Text, Main.txtConcStrength.Text, Main.txtTopCover.Text, Main.txtBotCover.Text})
                          Assert.True(Main.RadioESR.Checked AndAlso Main.Radio12Stud.Checked AndAlso Main.RadioRectCol.Checked)
                          Assert.Equal("Interior", Main.LocationCombo.Text)
                          Assert.True(Main.PanelRectCol.Visible)
                          ' Only the rectangular column panel shows at start, and results stay
                          ' hidden until a calculation makes them visible.
                          Assert.False(Main.PanelRoundCol.Visible Or Main.PanelResults.Visible)
                      End Sub)
    End Sub

    <Fact>
    Public Sub DecliningTheDisclaimerClosesTheProgram()
        ' DeclineDisclaimer is shared, so it is set before the form is shown and cleared in
        ' Finally, which keeps a failed assertion from leaving later tests declining too.
        DeclineDisclaimer = True
        Try
            RunOnUiThread(Sub()
                              Dim Main As frmMain = ShowMain()
                              ' Declining is expected to leave GetOut at 1 and the form disposed;
                              ' the next test plants that same value to stand for a failed start.
                              Assert.Equal(1, GetOut)
                              Assert.True(Main.IsDisposed)
                          End Sub)
        Finally
            DeclineDisclaimer = False
        End Try
    End Sub

    <Fact>
    Public Sub AStartThatFailedTheCheckClosesFrmMainBeforeItsDisclaimer()
        RunOnUiThread(Sub()
                          ' Setting GetOut to 1 before the form loads makes the start count as
                          ' already failed. Version is cleared first so the Null assert can show
                          ' the form closed without reaching the step that sets it, which the
                          ' About test shows happening on Help.
                          GetOut = 1
                          Version = Nothing
                          Dim Main As frmMain = ShowMain()
                          Assert.True(Main.IsDisposed)
                          Assert.Null(Version)
                      End Sub)
    End Sub

    <Fact>
    Public Sub EditsRecomputeTheEffectiveDepthSwapThePanelsAndHideTheResults()
        RunOnUiThread(Sub()
                          Dim Main As frmMain = ShowMain()
                          ' Results are forced visible first so that each following edit can be
                          ' seen hiding them.
                          Main.PanelResults.Visible = True
                          Main.LocationCombo.SelectedItem = "Edge"
                          Assert.Equal("6.4", Main.txtEffD.Text)
                          Assert.False(Main.PanelResults.Visible)

                          ' Changing thickness while Edge is selected also recomputes the depth: 8
                          ' in. gave 6.4 and 10 in. gives 8.
                          Main.txtSlabT.Text = "10"
                          Assert.Equal("8", Main.txtEffD.Text)
                          ' Back on Interior the depth becomes 8.5 from the current 10 in. slab,
                          ' not the 6.5 default, so the depth comes from the present inputs rather
                          ' than being restored.
                          Main.LocationCombo.SelectedItem = "Interior"
                          Assert.Equal("8.5", Main.txtEffD.Text)

                          Main.PanelResults.Visible = True
                          Main.RadioRoundCol.Checked = True
                          Assert.True(Main.PanelRoundCol.Visible)
                          Assert.False(Main.PanelRectCol.Visible Or Main.PanelResults.Visible)
                      End Sub)
    End Sub

    <Fact>
    Public Sub ANegativeMuIsResetToZeroWithItsMessage()
        RunOnUiThread(Sub()
                          Dim Main As frmMain = ShowMain()
                          Main.txtMuYRect.Text = "-20"
                          Assert.Equal("0", Main.txtMuYRect.Text)
                          ' A list holding exactly one caption also shows that writing 0 back into
                          ' the box raises no second message.
                          Assert.Equal({"Only Positive Mu Values Allowed"}, Captions)
                      End Sub)
    End Sub

    <Fact>
    Public Sub NewPutsTheInputsBackToTheDefaults()
        RunOnUiThread(Sub()
                          Dim Main As frmMain = ShowMain()
                          Main.txtProjectName.Text = "Garage"
                          Main.txtSlabT.Text = "12"
                          Main.txtColXDim.Text = "24"
                          Main.RadioRoundCol.Checked = True
                          Main.NewToolStripButton.PerformClick()
                          ' New empties the project name and column dimension, returns slab and
                          ' depth to their defaults, and sets the round-column choice back to
                          ' rectangular.
                          Assert.Equal({"", "8", "6.5", ""}, {Main.txtProjectName.Text, Main.txtSlabT.Text, Main.txtEffD.Text, Main.txtColXDim.Text})
                          Assert.True(Main.RadioRectCol.Checked AndAlso Main.PanelRectCol.Visible)
                      End Sub)
    End Sub

    <Fact>
    Public Sub SaveAsWritesTheTwentyFourLineFile()
        ' FilePath is shared and is set before the form is shown; the file read back after the UI
        ' work shows that Save As writes to that path.
        FilePath = Path.Combine(Path.GetTempPath(), "LanriRixSave.sss")
        Try
            RunOnUiThread(Sub()
                              Dim Main As frmMain = ShowMain()
                              Main.txtProjectName.Text = "Garage"
                              Main.txtColXDim.Text = "24"
                              Main.txtColYDim.Text = "20"
                              Main.txtVuRect.Text = "150"
                              Main.txtColDia.Text = "18"
                              Main.btnCalc.PerformClick()
                              Main.SaveAsToolStripMenuItem.PerformClick()
                          End Sub)
            ' The 24 entries hold the column Y dimension (20) before X (24), write the untouched
            ' moment fields as 0, and repeat the column diameter 18 in the 17th and 21st entries.
            Assert.Equal({"Garage", "1.5", "8", "6.5", "150", "5000", "1", "1", "1/2", "Rectangular", "Interior", "20", "24", "150", "0", "0",
                          "18", "0", "0", "0", "18", "0", "0", "0"}, File.ReadAllLines(FilePath))
        Finally
            File.Delete(FilePath)
        End Try
    End Sub

    <Fact>
    Public Sub OpenSetsTheScreenFromTheFileAndRecalculates()
        FilePath = Path.Combine(Path.GetTempPath(), "LanriRixOpen.sss")
        ' The X moment of 80 sits in the 16th entry, after the Y moment, and the eight
        ' round-column entries are left empty, which Open is expected to accept.
        File.WriteAllLines(FilePath, {"Deck", "3", "8", "6.5", "0", "5000", "1", "1", "3/4", "Rectangular", "Interior", "20", "20", "120", "0", "80",
                                      "", "", "", "", "", "", "", ""})
        Try
            RunOnUiThread(Sub()
                              Dim Main As frmMain = ShowMain()
                              ' Opening alone, with no Calculate click, is expected to fill the
                              ' fields, set the radio buttons and show the results.
                              Main.OpenToolStripButton.PerformClick()
                              Assert.Equal({"Deck", "20", "120", "80"}, {Main.txtProjectName.Text, Main.txtColXDim.Text, Main.txtVuRect.Text, Main.txtMuXRect.Text})
                              Assert.True(Main.RadioACI.Checked AndAlso Main.Radio34Stud.Checked)
                              ' Worked by hand: 20 x 20 interior, ACI, 3/4" studs; the 4h minimum controls the rails.
                              Assert.True(Main.PanelResults.Visible)
                              Assert.Equal("Total Rails: 12", Main.lblTotalRails.Text)
                              Assert.Equal("Studs per Rail: 7", Main.lblStudsPerRail.Text)
                              Assert.Equal("Rail Length = 35.750 in.", Main.lblRailLength.Text)
                          End Sub)
        Finally
            File.Delete(FilePath)
        End Try
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersion()
        RunOnUiThread(Sub()
                          Dim Main As frmMain = ShowMain()
                          Main.HelpToolStripButton.PerformClick()
                          Assert.Equal({"Version"}, Captions)
                          ' Version is expected to be set once Help is clicked, which is why the
                          ' failed-start test can use a Nothing Version as its sign that the form
                          ' stopped early.
                          Assert.Equal("931025", Version)
                      End Sub)
    End Sub

    <Fact>
    Public Sub ExitClosesTheProgram()
        RunOnUiThread(Sub()
                          Dim Main As frmMain = ShowMain()
                          Main.ExitToolStripMenuItem.PerformClick()
                          ' The Exit menu item is expected to dispose the form, the same end state
                          ' the disclaimer and failed-start tests check.
                          Assert.True(Main.IsDisposed)
                      End Sub)
    End Sub

End Class
