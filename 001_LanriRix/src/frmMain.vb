' Runs the main input form of a punching-shear stud rail design: it collects slab, concrete, stud,
' column and load values, copies them into shared module-level variables, and calls a rectangular
' or round column calculation that fills further shared results. Loading checks GetOut before and
' after the modal disclaimer, then fills default inputs. On Calculate, StoreData must run before
' CalcRectProps or CalcRoundProps, since those read the stored values. The results panel is then
' shown or hidden from the comparisons of the computed values.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Public Sub New()

        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Returns the default instance that My.Forms keeps, so other code reaches this same open form.
    ''' </summary>
    Public Shared ReadOnly Property Instance() As frmMain
        Get
            Return My.Forms.frmMain
        End Get
    End Property

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If GetOut = 1 Then Close() : Exit Sub

        Version = "931025"

        FileWasSaved = 0
        Page = 0

        DateTimePicker1.Visible = False

        ' ShowDialog is modal, so the GetOut check below runs only after the disclaimer closes.
        frmDisclaimer.ShowDialog()

        If GetOut = 1 Then Close()

        StartPosition = FormStartPosition.CenterParent

        PanelResults.Visible = False

        DrawPlanViewBoolean = False

        LoadDefaults()

        AcceptButton = btnCalc

    End Sub

    Private Sub LoadDefaults()

        'Setup the defaults in the program
        RadioESR.Checked = True

        txtSlabT.Text = "8"

        txtEffD.Text = "6.5"

        txtMinPT.Text = "150"

        txtConcStrength.Text = "5000"

        txtTopCover.Text = "1"

        TopCover = Val(txtTopCover.Text)

        txtBotCover.Text = "1"

        Radio12Stud.Checked = True

        RadioRectCol.Checked = True

        LocationCombo.Text = "Interior"

        PanelRectCol.Visible = True

        PanelRoundCol.Visible = False

        ' Both column panels share one spot, so switching shape just swaps which one is visible.
        PanelRectCol.Left = 650
        PanelRectCol.Top = 107

        PanelRoundCol.Left = 650
        PanelRoundCol.Top = 107

        Place = "Interior"

    End Sub

    Private Sub ClearInput()

        'Empty the input boxes so that LoadDefaults starts a clean design
        For Each Box As TextBox In {txtProjectName, txtSlabT, txtEffD, txtMinPT, txtConcStrength, txtTopCover, txtBotCover,
                                    txtColXDim, txtColYDim, txtVuRect, txtMuXRect, txtMuYRect, txtColDia, txtVuCirc, txtMuXCirc, txtMuYCirc}
            Box.Text = ""
        Next

    End Sub

    ''' <summary>
    ''' A column shape change hides the plan, elevation and results, so output from the earlier
    ''' shape stays hidden until the next calculation.
    ''' </summary>
    Private Sub RadioRoundCol_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioRoundCol.CheckedChanged

        PanelRectCol.Visible = False

        PanelRoundCol.Visible = True

        ' Place comes from the last StoreData or from LoadDefaults; a value other than these three
        ' leaves the image unchanged.
        If Place = "Interior" Then PictureBoxRoundCol.Image = My.Resources.Circular_Column

        If Place = "Edge" Then PictureBoxRoundCol.Image = My.Resources.Circular_Column_Edge

        If Place = "Corner" Then PictureBoxRoundCol.Image = My.Resources.Circular_Column_Corner

        PictureBoxPlanView.Visible = False

        PictureBoxRailElevation.Visible = False

        PanelResults.Visible = False

    End Sub

    Private Sub RadioRectCol_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioRectCol.CheckedChanged

        PanelRectCol.Visible = True

        PanelRoundCol.Visible = False

        PictureBoxPlanView.Visible = False

        PictureBoxRailElevation.Visible = False

        PanelResults.Visible = False

    End Sub

    Private Sub btnCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalc.Click

        ' Val returns 0 for a blank box, so a blank F/A gives no warning; a value such as 100
        ' warns but the calculation still goes on.
        If Val(txtMinPT.Text) > 0.1 And Val(txtMinPT.Text) < 125 Then MessageBox.Show("The minimum F/A for a prestressed slab is 125psi", "Minimum P/T", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        ' A blank slab, d, cover, F/A or f'c box, or any box holding text that is not a number, stops the
        ' calculation with a message (blank column and load boxes are taken as 0).
        Try
            StoreData()
        Catch ex As InvalidCastException
            MessageBox.Show("Enter a number in each input box.", "Input Not a Number", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try

        ' The chosen calculation reads the shared values StoreData just set and writes the results
        ' compared below.
        If RadioRectCol.Checked = True Then

            CalcRectProps()

        Else

            CalcRoundProps()

        End If

        PictureBoxPlanView.Visible = True

        PictureBoxRailElevation.Visible = True

        ' When required stud area exceeds what is provided, the method returns before the results
        ' panel decision and the refresh.
        If AvReqd > AvProvided Then

            Exit Sub

        End If

        ' The panel ends visible only when StressMax1 is at most vnMax and StressAllow1 is at most
        ' StressMax1; the second test can only hide it.
        If StressMax1 > vnMax Then

            PanelResults.Visible = False

        Else

            PanelResults.Visible = True

        End If

        If StressAllow1 > StressMax1 Then

            PanelResults.Visible = False

        End If

        ' Repaints the form so the newly shown picture boxes draw with the values just computed.
        Refresh()

    End Sub

    Private Sub StoreData()

        ProjectName = txtProjectName.Text

        ' With the ESR option the coefficient is 1.5, otherwise 3.
        If RadioESR.Checked = True Then VcCoeff = 1.5 Else VcCoeff = 3

        ' These fields have no blank guard, so each must hold a number or CSng throws, and
        ' btnCalc_Click then stops with its message.
        SlabT = CSng(txtSlabT.Text)

        EffD = CSng(txtEffD.Text)

        Prestress = CSng(txtMinPT.Text)

        ConcFc = CSng(txtConcStrength.Text)

        TopCover = CSng(txtTopCover.Text)

        BotCover = CSng(txtBotCover.Text)

        ' Each stud option sets its full group of sizes; if no option is checked, the values from
        ' the previous run remain.
        If Radio38Stud.Checked = True Then

            StudDia = 0.375

            StudArea = 0.11

            HeadDia = 1.19

            HeadT = 0.26

            RailW = 1

            RailT = 0.1875

            StudSize = "3/8"

        End If

        If Radio12Stud.Checked = True Then

            StudDia = 0.5

            StudArea = 0.196

            HeadDia = 1.58

            HeadT = 0.33

            RailW = 1.25

            RailT = 0.25

            StudSize = "1/2"

        End If

        If Radio58Stud.Checked = True Then

            StudDia = 0.625

            StudArea = 0.307

            HeadDia = 1.98

            HeadT = 0.4

            RailW = 2

            RailT = 0.3125

            StudSize = "5/8"

        End If

        If Radio34Stud.Checked = True Then

            StudDia = 0.75

            StudArea = 0.442

            HeadDia = 2.37

            HeadT = 0.42

            RailW = 2

            RailT = 0.375

            StudSize = "3/4"

        End If

        If RadioRectCol.Checked = True Then ColShape = "Rectangular" Else ColShape = "Round"

        ' Blank boxes get "0" written back, because CSng of an empty string throws. Text that is
        ' not a number still throws, and btnCalc_Click stops with its message.
        If txtColXDim.Text = "" Then txtColXDim.Text = 0

        If txtColYDim.Text = "" Then txtColYDim.Text = 0

        If txtColDia.Text = "" Then txtColDia.Text = 0

        ColXDim = CSng(txtColXDim.Text)

        ColYDim = CSng(txtColYDim.Text)

        ColDia = CSng(txtColDia.Text)

        Place = LocationCombo.Text

        If txtVuRect.Text = "" Then txtVuRect.Text = 0

        If txtVuCirc.Text = "" Then txtVuCirc.Text = 0

        ' Only the load box of the chosen shape is read; the other panel's box is defaulted but
        ' ignored.
        If ColShape = "Rectangular" Then Vu = CSng(txtVuRect.Text) Else Vu = CSng(txtVuCirc.Text)

        If txtMuXRect.Text = "" Then txtMuXRect.Text = 0

        If txtMuYRect.Text = "" Then txtMuYRect.Text = 0

        If txtMuXCirc.Text = "" Then txtMuXCirc.Text = 0

        If txtMuYCirc.Text = "" Then txtMuYCirc.Text = 0

        If ColShape = "Rectangular" Then

            ' Moments are multiplied by 12, so entering 10 stores MuX = 120.
            MuX = CDbl(txtMuXRect.Text) * 12

            MuY = CDbl(txtMuYRect.Text) * 12

        Else

            MuX = CDbl(txtMuXCirc.Text) * 12

            MuY = CDbl(txtMuYCirc.Text) * 12

        End If

    End Sub

End Class
