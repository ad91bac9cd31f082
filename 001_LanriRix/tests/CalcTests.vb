''' <summary>
''' Figures worked by hand from ACI 318-19 and ACI 421.1R-08: 8 in. slab, d = 6.5 in. inside and
''' 0.8 h = 6.4 in. at an edge or corner, f'c = 5000 psi, F/A = 150 psi, ESR coefficient 1.5.
''' </summary>
Public Class CalcTests

    ' Fills the inputs as a user does, the Location first as it sets the effective depth, and
    ' presses Calculate.
    Private Shared Function Calculate(ByVal Place As String, ByVal Round As Boolean, ByVal Size As String, ByVal Vu As String, ByVal MuX As String, ByVal MuY As String,
                                      Optional ByVal Stud34 As Boolean = False, Optional ByVal MinPT As String = "150") As frmMain
        Dim Main As frmMain = ShowMain()
        Main.LocationCombo.SelectedItem = Place
        Main.txtMinPT.Text = MinPT
        Main.Radio34Stud.Checked = Stud34
        If Round Then
            Main.RadioRoundCol.Checked = True
            Main.txtColDia.Text = Size
            Main.txtVuCirc.Text = Vu
            Main.txtMuXCirc.Text = MuX
            Main.txtMuYCirc.Text = MuY
        Else
            Main.txtColXDim.Text = Size
            Main.txtColYDim.Text = Size
            Main.txtVuRect.Text = Vu
            Main.txtMuXRect.Text = MuX
            Main.txtMuYRect.Text = MuY
        End If
        ' PerformClick runs the whole calculation at once; FormRunner's timer closes each message
        ' box it raises and keeps its caption in Captions.
        Main.btnCalc.PerformClick()
        Return Main
    End Function

    ''' <summary>
    ''' Each row traces as Stress1 = Vu / (bo·d): a 24 in. interior column with d = 6.5 gives bo =
    ''' 4·30.5 = 122 and 250 / (122·6.5) = 0.31526 ksi. S is 0.75d where that stress is at most
    ''' 6φ√f'c = 0.3182 ksi and 0.5d above it, giving 4.875 inside and 3.2 at the edge. In every row
    ''' RailLength = (Studs − 1)·S + d, e.g. 9·4.875 + 6.5 = 50.375.
    ''' </summary>
    <Theory>
    <InlineData("Interior", False, "24", "250", "0", "0", 0.31526, 4.875, 12, 10, 50.375, False)>
    <InlineData("Edge", False, "24", "150", "150", "0", 0.33752, 3.2, 9, 10, 35.2, False)>
    <InlineData("Corner", False, "24", "80", "80", "80", 0.28691, 4.8, 6, 7, 35.2, True)>
    <InlineData("Interior", True, "24", "200", "0", "0", 0.32112, 3.25, 12, 11, 39.0, False)>
    <InlineData("Edge", True, "24", "120", "150", "0", 0.41806, 3.2, 9, 9, 32.0, False)>
    <InlineData("Corner", True, "24", "60", "60", "60", 0.27407, 4.8, 6, 7, 35.2, True)>
    Public Sub StudRailsAreDesigned(ByVal Place As String, ByVal Round As Boolean, ByVal Size As String, ByVal Vu As String, ByVal MuX As String, ByVal MuY As String,
                                    ByVal Stress1 As Double, ByVal Spacing As Double, ByVal Rails As Integer, ByVal Studs As Integer, ByVal RailLength As Double, ByVal MinControls As Boolean)
        RunOnUiThread(Sub()
                          Dim Main As frmMain = Calculate(Place, Round, Size, Vu, MuX, MuY, Stud34:=True)
                          ' An empty Captions means the calculation raised no message box, so none
                          ' of the refusals tested below happened.
                          Assert.Empty(Captions)
                          Assert.Equal(Stress1, StressMax1, 3)
                          Assert.Equal(Spacing, S, 3)
                          Assert.Equal({Rails, Studs}, {NumRails, NumStuds})
                          Assert.Equal(RailLength, LRail, 3)
                          Assert.Equal(MinControls, LRailMinControls)
                          ' Section two, d/2 beyond the outermost stud, must also be within its
                          ' allowable stress for the layout to stand.
                          Assert.True(StressMax2 <= StressAllow2)
                          ' The labels show each result through FormatNumber to three decimals, so
                          ' they must agree with the values checked above.
                          Assert.Equal({"Total Rails: " & Rails, "Studs per Rail: " & Studs, "S = " & FormatNumber(Spacing, 3) & " in.", "Rail Length = " & FormatNumber(RailLength, 3) & " in."},
                                       {Main.lblTotalRails.Text, Main.lblStudsPerRail.Text, Main.lblSpacingS.Text, Main.lblRailLength.Text})
                          Assert.True(Main.PanelResults.Visible AndAlso Main.PictureBoxPlanView.Visible AndAlso DrawPlanViewBoolean AndAlso DrawRailElevationBoolean)
                      End Sub)
    End Sub

    <Fact>
    Public Sub NoStudsRequiredIsToldAndNothingIsDrawn()
        RunOnUiThread(Sub()
                          ' Below 125 psi the slab is taken as not prestressed: phi 4 root f'c governs.
                          Dim Main As frmMain = Calculate("Interior", False, "24", "100", "0", "0", MinPT:="100")
                          ' 100 / 793 = 0.12610 ksi is below 0.75·4·70.71 psi = 0.21213 ksi, so
                          ' "No Shear Studs" follows the "Minimum P/T" message raised by the 100
                          ' psi input.
                          Assert.Equal({"Minimum P/T", "No Shear Studs"}, Captions)
                          Assert.Equal(0.12610, StressMax1, 3)
                          Assert.Equal(0.21213, StressAllow1, 3)
                          ' Each refusal leaves the results panel hidden and both drawing flags
                          ' false.
                          Assert.False(Main.PanelResults.Visible Or DrawPlanViewBoolean Or DrawRailElevationBoolean)
                      End Sub)
    End Sub

    <Fact>
    Public Sub AStressTooHighForStudsIsToldAndNothingIsDrawn()
        RunOnUiThread(Sub()
                          ' A 12 in. column gives bo = 4·18.5 = 74 and Ac = 481, and 300 / 481 =
                          ' 0.62370 ksi exceeds vnMax = 0.75·8·70.71 psi, so no stud layout can
                          ' carry it.
                          Dim Main As frmMain = Calculate("Interior", False, "12", "300", "0", "0")
                          Assert.Equal({"Stress Too High"}, Captions)
                          Assert.Equal(0.62370, StressMax1, 3)
                          Assert.Equal(0.42426, vnMax, 3)
                          Assert.False(Main.PanelResults.Visible Or DrawPlanViewBoolean Or DrawRailElevationBoolean)
                      End Sub)
    End Sub

    <Fact>
    Public Sub ShortReinforcementIsToldAndNothingIsDrawn()
        RunOnUiThread(Sub()
                          ' Same input as the first interior row of StudRailsAreDesigned, but with
                          ' Stud34 left False; the smaller stud gives AvProvided 2.352 against
                          ' AvReqd 3.665 in², so the design is refused.
                          Dim Main As frmMain = Calculate("Interior", False, "24", "250", "0", "0")
                          Assert.Equal({"Reinforcement Short"}, Captions)
                          Assert.Equal(3.665, AvReqd, 3)
                          Assert.Equal(2.352, AvProvided, 3)
                          Assert.False(Main.PanelResults.Visible Or DrawPlanViewBoolean Or DrawRailElevationBoolean)
                      End Sub)
    End Sub

    <Fact>
    Public Sub AnInputThatIsNotANumberIsToldAndNothingIsCalculated()
        RunOnUiThread(Sub()
                          Dim Main As frmMain = ShowMain()
                          ' An empty box and a number followed by text each raise one "Input Not a
                          ' Number" box, and the results panel and plan view stay hidden.
                          Main.txtSlabT.Text = ""
                          Main.btnCalc.PerformClick()
                          ' Restoring the slab depth leaves the column dimension as the only cause
                          ' of the second refusal.
                          Main.txtSlabT.Text = "8"
                          Main.txtColXDim.Text = "24 in."
                          Main.btnCalc.PerformClick()
                          Assert.Equal({"Input Not a Number", "Input Not a Number"}, Captions)
                          Assert.False(Main.PanelResults.Visible Or Main.PictureBoxPlanView.Visible)
                      End Sub)
    End Sub

    ' 12 x 12 column and d = 8 for the rectangle, 16 in. and d = 8 for the round column.
    <Theory>
    <InlineData("Interior", 80.0, 0.0, 0.0, 75.398)>
    <InlineData("Edge", 52.0, 0.0, 5.0769, 53.699)>
    <InlineData("Corner", 32.0, 6.0, 6.0, 34.85)>
    Public Sub SectionOneFollowsThePlace(ByVal Where As String, ByVal RectBo1 As Double, ByVal RectEccX1 As Double, ByVal RectEccY1 As Double, ByVal RoundBo1 As Double)
        Place = Where
        EffD = 8
        ColXDim = 12
        ColYDim = 12
        ' Interior: bo = 4·20 = 80 and Ac = 640. Edge: two 16 in. legs and a 20 in. face give 52,
        ' and the centroid lies (2·16·8 + 20·16) / 52 = 11.0769 from the open side, 5.0769 past
        ' the column centre at 6. Corner: (16·8 + 16·16) / 32 = 12, so 6 each way.
        CalcRectSect1Props(Lx1, Ly1, Bo1, Ac1, GammaVx1, GammaVy1, Ix1, Iy1, x1, y1)
        Assert.Equal({RectBo1, RectBo1 * 8, RectEccX1, RectEccY1}, New Double() {Bo1, Ac1, EccX1, EccY1}, New RoundedComparer())

        ColDia = 16
        ' Interior perimeter π·(16 + 8) = 75.398; the call also sets ColXDim and ColYDim to
        ' 14.1796 = 16·√π/2, the side of a square of the column's area.
        CalcRoundSect1Props(Lx1, Ly1, Bo1, Ac1, GammaVx1, GammaVy1, Ix1, Iy1, x1, y1)
        Assert.Equal({RoundBo1, 14.1796, 14.1796}, New Double() {Bo1, ColXDim, ColYDim}, New RoundedComparer())
    End Sub

    ' 20 x 20 column, 1 in. rail, d = 6, So = 2, S = 3 and three studs: d/2 beyond the last stud is 11 in.
    <Theory>
    <InlineData("Interior", 42.0, 42.0, 143.9655)>
    <InlineData("Edge", 42.0, 31.0, 91.9828)>
    <InlineData("Corner", 31.0, 31.0, 55.9914)>
    Public Sub SectionTwoFollowsThePlace(ByVal Where As String, ByVal ExpectedLx2 As Double, ByVal ExpectedLy2 As Double, ByVal ExpectedBo2 As Double)
        Place = Where
        ColXDim = 20
        ColYDim = 20
        RailW = 1
        EffD = 6
        So = 2
        S = 3
        NumStuds = 3
        ' 11 in. on each side gives the interior Lx2 = 20 + 2·11 = 42; edge and corner drop one
        ' side's 11, giving 31, and Bo2 comes out below a full 42 × 42 rectangle's 168.
        CalcRectSect2Props(Lx2, Ly2, Bo2, Ac2, GammaVx2, GammaVy2, Ix2, Iy2, 0, 0)
        Assert.Equal({ExpectedLx2, ExpectedLy2, ExpectedBo2}, New Double() {Lx2, Ly2, Bo2}, New RoundedComparer())
    End Sub

    ' f'c = 5000 psi; root f'c = 70.71, capped at 70 for the prestressed interior rule.
    <Theory>
    <InlineData("Interior", "Rectangular", 8.0, 80.0, 150.0, 0.2175)>
    <InlineData("Interior", "Rectangular", 6.0, 200.0, 150.0, 0.1755)>
    <InlineData("Interior", "Rectangular", 8.0, 80.0, 0.0, 0.21213)>
    <InlineData("Interior", "Long", 8.0, 80.0, 0.0, 0.17678)>
    <InlineData("Edge", "Rectangular", 6.0, 200.0, 150.0, 0.1538)>
    Public Sub AllowableStressTakesTheGoverningRule(ByVal Where As String, ByVal Shape As String, ByVal Depth As Single, ByVal Perimeter As Single, ByVal Pt As Single, ByVal Expected As Double)
        Place = Where
        ColShape = "Rectangular"
        ColXDim = If(Shape = "Long", 36, 12)
        ColYDim = 12
        ' Interior prestressed: 0.75·(3.5·70 + 0.3·150) = 217.5 psi; with d = 6 and bo = 200,
        ' 40·6/200 = 1.2 makes it 0.75·((1.5 + 1.2)·70 + 45) = 175.5. Without precompression
        ' 0.75·4·70.71 = 212.13, and a 36 × 12 column gives 0.75·(2 + 4/3)·70.71 = 176.78. The
        ' edge row takes 30·6/200 = 0.9 and no precompression: 0.75·2.9·70.71 = 153.8.
        CalcAllowStress(Depth, Perimeter, 0, 5000, Pt)
        Assert.Equal(Expected, StressAllow1, 4)
    End Sub

    ''' <summary>
    ''' A 0.001 tolerance suits the expected values' four or five figures, and a constant
    ''' GetHashCode keeps any two values Equals matches from hashing apart.
    ''' </summary>
    Private Class RoundedComparer
        Implements IEqualityComparer(Of Double)
        Public Overloads Function Equals(ByVal a As Double, ByVal b As Double) As Boolean Implements IEqualityComparer(Of Double).Equals
            Return Math.Abs(a - b) < 0.001
        End Function
        Public Overloads Function GetHashCode(ByVal a As Double) As Integer Implements IEqualityComparer(Of Double).GetHashCode
            Return 0
        End Function
    End Class

End Class
