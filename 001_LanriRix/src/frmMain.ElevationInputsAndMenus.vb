' Draws the stud rail elevation in PictureBoxRailElevation, hides stale output when inputs change,
' and wires the open, save, new, print and exit commands. The paint handler reads shared geometry
' fields (LRail, So, S, NumStuds, stud and head sizes, slab thickness and covers) and draws only
' while DrawRailElevationBoolean is set. Every input handler hides the plan view, elevation and
' results panel, so nothing old shows until the next calculation. Most of them first return early
' while FileWasSaved is 1, which OpenToolStripButton_Click sets around OpenFile so that loading
' fields does not trigger them. The slab thickness and location handlers also recompute EffD into
' txtEffD.
Option Explicit On
Imports System.IO
Imports System.ComponentModel.Design
Imports System.Runtime.CompilerServices
Imports System.Drawing.Printing
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '
    'Purpose: Draw Elevation View of the Stud Rail.
    '
#Region " Rail Elevation"


    Private Sub PictureBoxRailElevation_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBoxRailElevation.Paint
        Dim DimensionFont As Font = New Font("Times New Roman", 8)
        Dim RailScale, RailX, RailY, SlabOffset As Single
        Dim RailPen As Pen = New Pen(Color.Black, 6)
        Dim strText As String
        Dim SF_size As New SizeF

        If DrawRailElevationBoolean Then

            SlabOffset = 100 '---offset of the slab away from the top of the picture box.

            '---set scale factor for drawing elevation.
            Dim StudZone As Single 'Some valid combinations might return negative numbers.  Ex: SlabT-TopCover-BotCover-Hd-StemHeight=-.0001.
            ' Example: SlabT = 8, TopCover = 0.75, BotCover = 1.25 gives StudZone = 6, the height
            ' the dimension arrow and label describe.
            StudZone = SlabT - TopCover - BotCover
            ' 600 and 120 are the pixel budgets for rail length and stud height; the smaller ratio
            ' wins so both fit. Example: LRail = 30, StudZone = 6 gives Min(20, 20) = 20; LRail = 40
            ' gives Min(15, 20) = 15, so length governs. For Single, a zero LRail or StudZone
            ' divides to Infinity and the other term is used.
            RailScale = Math.Min((600 / LRail), (120 / StudZone))
            ' Centres the rail on x = 350; with LRail = 30 and RailScale = 20, RailX = 350 - 300 =
            ' 50, so the rail spans 50 to 650.
            RailX = 350 - LRail * RailScale / 2
            ' The rail's top edge sits at y = 150; its rectangle extends down by RailT *
            ' RailScale, while stems and heads are drawn upward from this same line.
            RailY = 250 - SlabOffset

            '---DRAW RAIL HORIZONTALS---
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, RailX, RailY, LRail * RailScale, RailT * RailScale)

            'DRAW STEMS AND HEADS

            StemHeight = SlabT - RailT - TopCover - BotCover - HeadT
            ' Left edge of the first stem: its centre is So from the rail's left end, less half
            ' the diameter. With So = 3, StudDia = 0.5 and scale 20: 50 + 60 - 5 = 105.
            RailX = 350 - LRail * RailScale / 2 + So * RailScale - StudDia / 2 * RailScale
            ' Stems stand on y = 150, so their top edge is that line less the scaled stem height.
            RailY = 250 - SlabOffset - StemHeight * RailScale
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, RailX, RailY, StudDia * RailScale, StemHeight * RailScale)

            ' Each later stem shifts right by S. With NumStuds of 1 or less the loop does not run
            ' and only the first stem is drawn.
            For i As Integer = 1 To NumStuds - 1
                RailX = RailX + S * RailScale
                e.Graphics.DrawRectangle(System.Drawing.Pens.Black, RailX, RailY, StudDia * RailScale, StemHeight * RailScale)
            Next

            ' Heads share the stud centres but use HeadDia for width, so they are recentred, and
            ' they sit directly on top of the stems.
            RailX = 350 - LRail * RailScale / 2 + So * RailScale - HeadDia / 2 * RailScale
            RailY = 250 - SlabOffset - StemHeight * RailScale - HeadT * RailScale
            e.Graphics.DrawRectangle(System.Drawing.Pens.Black, RailX, RailY, HeadDia * RailScale, HeadT * RailScale)

            For i As Integer = 1 To NumStuds - 1
                RailX = RailX + S * RailScale
                e.Graphics.DrawRectangle(System.Drawing.Pens.Black, RailX, RailY, HeadDia * RailScale, HeadT * RailScale)
            Next


            'DRAW ARROW ACROSS TOP OF RAIL

            RailPen.StartCap = Drawing2D.LineCap.ArrowAnchor
            ' The length dimension runs 75 px below the rail top, at y = 225. With StartCap set to
            ' ArrowAnchor, each 6 px stub puts its arrowhead at its start point, here the rail's
            ' right end.
            RailX = 350 + LRail * RailScale / 2
            RailY = 250 - SlabOffset + 75
            e.Graphics.DrawLine(RailPen, RailX, RailY, RailX - 6, RailY)

            RailX = 350 - LRail * RailScale / 2
            e.Graphics.DrawLine(RailPen, RailX, RailY, RailX + 6, RailY)
            ' A thin line joins the two arrowheads across the full scaled length; the label is
            ' centred on x = 350, 15 px above it.
            e.Graphics.DrawLine(System.Drawing.Pens.Black, RailX, RailY, RailX + LRail * RailScale, RailY)
            strText = FormatNumber((LRail), 3) & " in."
            SF_size = e.Graphics.MeasureString(strText, DimensionFont)
            e.Graphics.DrawString(strText, DimensionFont, Brushes.Black, 350 - SF_size.Width / 2, RailY - 15)

            'DRAW SLAB THICKNESS ARROW
            RailX = 350 - LRail / 2 * RailScale - 10
            ' The vertical dimension is drawn 15 px left of the rail (RailX less 10, then less 5)
            ' and starts at the rail's bottom edge.
            RailY = 250 - SlabOffset + RailT * RailScale
            e.Graphics.DrawLine(RailPen, RailX - 5, RailY, RailX - 5, RailY - 6)
            ' This moves up by RailT + StemHeight + HeadT, which equals StudZone only because
            ' StemHeight is SlabT - RailT - TopCover - BotCover - HeadT. If StemHeight changes,
            ' the arrow no longer matches the StudZone label.
            RailY = RailY - RailT * RailScale - StemHeight * RailScale - HeadT * RailScale
            e.Graphics.DrawLine(RailPen, RailX - 5, RailY, RailX - 5, RailY + 6)
            e.Graphics.DrawLine(System.Drawing.Pens.Black, RailX - 5, RailY, RailX - 5, RailY + (StemHeight + HeadT + RailT) * RailScale)
            strText = FormatNumber(StudZone, 2) & " in."
            SF_size = e.Graphics.MeasureString(strText, DimensionFont)
            ' The label's top edge is at y = 150 - (RailT + StemHeight / 2) * RailScale, 5 px
            ' right of the arrow line.
            e.Graphics.DrawString(strText, DimensionFont, Brushes.Black, RailX + 5, 250 - SlabOffset - RailT * RailScale - StemHeight / 2 * RailScale)

            'DRAW So
            RailX = 350 - LRail * RailScale / 2 + So * RailScale
            ' The So dimension sits at y = 200, between the rail and the length dimension. It runs
            ' from the rail's left end to the first stud centre.
            RailY = 250 - SlabOffset + 50
            e.Graphics.DrawLine(RailPen, RailX, RailY, RailX - 6, RailY)

            RailX = 350 - LRail * RailScale / 2
            e.Graphics.DrawLine(RailPen, RailX, RailY, RailX + 6, RailY)
            e.Graphics.DrawLine(System.Drawing.Pens.Black, RailX, RailY, RailX + So * RailScale, RailY)
            strText = "So= " & FormatNumber((So), 3) & " in."
            SF_size = e.Graphics.MeasureString(strText, DimensionFont)
            ' Centres the label on the midpoint of the So span, 25 px above the line.
            RailX = RailX + So / 2 * RailScale - SF_size.Width / 2
            e.Graphics.DrawString(strText, DimensionFont, Brushes.Black, RailX, RailY - 25)

            'DRAW S
            RailX = 350 - LRail * RailScale / 2 + So * RailScale + 3 * S * RailScale
            RailY = 250 - SlabOffset + 50
            e.Graphics.DrawLine(RailPen, RailX, RailY, RailX - 6, RailY)

            RailX = 350 - LRail * RailScale / 2 + So * RailScale + 2 * S * RailScale
            e.Graphics.DrawLine(RailPen, RailX, RailY, RailX + 6, RailY)
            e.Graphics.DrawLine(System.Drawing.Pens.Black, 350 - LRail * RailScale / 2 + So * RailScale + 2 * S * RailScale, RailY, 350 - LRail * RailScale / 2 + So * RailScale + 3 * S * RailScale, RailY)
            strText = "S= " & FormatNumber((S), 3) & " in. - Typ."
            SF_size = e.Graphics.MeasureString(strText, DimensionFont)
            ' The label is centred at So + 2.5S, midway along that span.
            RailX = 350 - LRail * RailScale / 2 + So * RailScale + 2.5 * S * RailScale - SF_size.Width / 2
            e.Graphics.DrawString(strText, DimensionFont, Brushes.Black, RailX, RailY - 25)

            'DRAW Dimension of Head
            RailX = 350 - LRail * RailScale / 2 + So * RailScale + (NumStuds - 1) * S * RailScale - HeadDia / 2 * RailScale
            ' Heads top out at StudZone * RailScale above y = 150. The head dimension sits 5 px
            ' higher, over the last stud.
            RailY = 250 - SlabOffset - StudZone * RailScale - 5
            ' The head arrowheads sit on the head's two edges, with their 6 px tails outside it.
            ' The line at 126 extends 20 px past each edge.
            e.Graphics.DrawLine(RailPen, RailX, RailY, RailX - 6, RailY)

            e.Graphics.DrawLine(RailPen, RailX + HeadDia * RailScale, RailY, RailX + HeadDia * RailScale + 6, RailY)

            e.Graphics.DrawLine(System.Drawing.Pens.Black, RailX - 20, RailY, RailX + HeadDia * RailScale + 20, RailY)
            strText = FormatNumber((HeadDia), 3) & " in. "
            SF_size = e.Graphics.MeasureString(strText, DimensionFont)
            ' Centres the head label over the head and lifts it 20 px above the dimension line.
            RailX = RailX + HeadDia / 2 * RailScale - SF_size.Width / 2
            RailY = RailY - 20
            e.Graphics.DrawString(strText, DimensionFont, Brushes.Black, RailX, RailY)

            'DRAW Stud Dimension
            RailX = 350 - LRail * RailScale / 2 + So * RailScale + (NumStuds - 1) * S * RailScale - StudDia / 2 * RailScale
            ' The stud diameter dimension is placed at mid-height of StudZone on the last stud.
            RailY = 250 - SlabOffset - StudZone * RailScale / 2 - 5
            e.Graphics.DrawLine(RailPen, RailX, RailY, RailX - 6, RailY)

            e.Graphics.DrawLine(RailPen, RailX + StudDia * RailScale, RailY, RailX + StudDia * RailScale + 6, RailY)

            e.Graphics.DrawLine(System.Drawing.Pens.Black, RailX - 20, RailY, RailX + StudDia * RailScale + 20, RailY)
            ' These exact comparisons on Single hold because 0.375, 0.5, 0.625 and 0.75 are exact
            ' in binary. Any other diameter leaves strText holding the head text set above.
            If StudDia = 0.375 Then strText = "3/8"""
            If StudDia = 0.5 Then strText = "1/2"""
            If StudDia = 0.625 Then strText = "5/8"""
            If StudDia = 0.75 Then strText = "3/4"""
            SF_size = e.Graphics.MeasureString(strText, DimensionFont)
            ' Unlike the head label, this one sits 15 px right of the stem's right edge and 15 px
            ' up.
            RailX = RailX + StudDia * RailScale + 15
            RailY = RailY - 15
            e.Graphics.DrawString(strText, DimensionFont, Brushes.Black, RailX, RailY)

            'DRAW ELEVATION LABEL

            Using TitleFont As Font = New Font("Times New Roman", 10, FontStyle.Bold)
                strText = "ELEVATION"
                SF_size = e.Graphics.MeasureString(strText, TitleFont)
                ' The title goes in the top-left corner; Using disposes TitleFont when the block
                ' ends.
                e.Graphics.DrawString(strText, TitleFont, Brushes.Black, 0, 0)
            End Using

        End If

        ' Both objects are created at the top whether or not drawing happens, so they are disposed
        ' on every paint.
        DimensionFont.Dispose()
        RailPen.Dispose()

    End Sub

#End Region

#Region "Input Data Changed After Calc"

#Region "Main Screen Data Changes"

    ''' <summary>
    ''' Val reads the leading number and gives 0 for empty text. Interior: SlabT = 10, TopCover =
    ''' 0.75 gives Max(8.75, 8) = 8.75; SlabT = 5, TopCover = 1 gives Max(3.5, 4) = 4.
    ''' </summary>
    Private Sub txtSlabT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSlabT.TextChanged
        If FileWasSaved = 1 Then Exit Sub
        If Place = "Interior" Then
            EffD = Math.Max((Val(txtSlabT.Text) - TopCover - 0.5), (Val(txtSlabT.Text) * 0.8))
            ' Writing txtEffD.Text raises txtEffD_TextChanged, which hides the outputs again.
            txtEffD.Text = EffD
        Else
            EffD = (Val(txtSlabT.Text) * 0.8)
            txtEffD.Text = EffD
        End If
        txtEffD.Text = EffD
        PictureBoxPlanView.Visible = False
        PictureBoxRailElevation.Visible = False
        PanelResults.Visible = False
    End Sub

    ''' <summary>
    ''' Also runs when the slab and location handlers write a computed EffD, not only on user edits.
    ''' </summary>
    Private Sub txtEffD_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEffD.TextChanged
        If FileWasSaved = 1 Then Exit Sub
        PictureBoxPlanView.Visible = False
        PictureBoxRailElevation.Visible = False
        PanelResults.Visible = False
    End Sub

    ''' <summary>
    ''' CheckedChanged fires when the button is cleared as well as when it is set.
    ''' </summary>
    Private Sub RadioESR_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioESR.CheckedChanged
        PictureBoxPlanView.Visible = False
        PictureBoxRailElevation.Visible = False
        PanelResults.Visible = False
    End Sub

    Private Sub RadioACI_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioACI.CheckedChanged
        If FileWasSaved = 1 Then Exit Sub
        PictureBoxPlanView.Visible = False
        PictureBoxRailElevation.Visible = False
        PanelResults.Visible = False
    End Sub


    Private Sub txtMinPT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMinPT.TextChanged
        If FileWasSaved = 1 Then Exit Sub
        PictureBoxPlanView.Visible = False
        PictureBoxRailElevation.Visible = False
        PanelResults.Visible = False
    End Sub


    Private Sub txtConcStrength_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConcStrength.TextChanged
        If FileWasSaved = 1 Then Exit Sub
        PictureBoxPlanView.Visible = False
        PictureBoxRailElevation.Visible = False
        PanelResults.Visible = False
    End Sub


    Private Sub txtTopCover_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTopCover.TextChanged
        If FileWasSaved = 1 Then Exit Sub
        PictureBoxPlanView.Visible = False
        PictureBoxRailElevation.Visible = False
        PanelResults.Visible = False
    End Sub


    Private Sub txtBotCover_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBotCover.TextChanged
        If FileWasSaved = 1 Then Exit Sub
        PictureBoxPlanView.Visible = False
        PictureBoxRailElevation.Visible = False
        PanelResults.Visible = False
    End Sub


    ''' <summary>
    ''' Each stud-size button hides outputs on both its check and uncheck events.
    ''' </summary>
    Private Sub Radio38Stud_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Radio38Stud.CheckedChanged
        If FileWasSaved = 1 Then Exit Sub
        PictureBoxPlanView.Visible = False
        PictureBoxRailElevation.Visible = False
        PanelResults.Visible = False
    End Sub


    Private Sub Radio12Stud_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Radio12Stud.CheckedChanged
        If FileWasSaved = 1 Then Exit Sub
        PictureBoxPlanView.Visible = False
        PictureBoxRailElevation.Visible = False
        PanelResults.Visible = False
    End Sub


    Private Sub Radio58Stud_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Radio58Stud.CheckedChanged
        If FileWasSaved = 1 Then Exit Sub
        PictureBoxPlanView.Visible = False
        PictureBoxRailElevation.Visible = False
        PanelResults.Visible = False
    End Sub


    ''' <summary>
    ''' Place is taken from the combo text before the branches, and txtSlabT_TextChanged later reads
    ''' it too. Text other than the three names leaves the images and EffD unchanged.
    ''' </summary>
    Private Sub LocationCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LocationCombo.SelectedIndexChanged
        If FileWasSaved = 1 Then Exit Sub
        PictureBoxPlanView.Visible = False
        PictureBoxRailElevation.Visible = False
        PanelResults.Visible = False
        Place = LocationCombo.Text

        If Place = "Interior" Then
            PictureBoxRoundCol.Image = My.Resources.Circular_Column
            PictureBoxRectCol.Image = My.Resources.Rectangular_Column
            EffD = Math.Max((Val(txtSlabT.Text) - TopCover - 0.5), (Val(txtSlabT.Text) * 0.8))
            txtEffD.Text = EffD
        End If
        If Place = "Edge" Then
            PictureBoxRoundCol.Image = My.Resources.Circular_Column_Edge
            PictureBoxRectCol.Image = My.Resources.Rectangular_Column_Edge
            EffD = (Val(txtSlabT.Text) * 0.8)
            txtEffD.Text = EffD
        End If
        If Place = "Corner" Then
            PictureBoxRoundCol.Image = My.Resources.Circular_Column_Corner
            PictureBoxRectCol.Image = My.Resources.Rectangular_Column_Corner
            EffD = (Val(txtSlabT.Text) * 0.8)
            txtEffD.Text = EffD
        End If
        ' Repaints at once so the swapped column images show without waiting for the next paint.
        Me.Refresh()
    End Sub


#End Region

#Region "Circular Column Changes"

    Private Sub txtColDia_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtColDia.TextChanged
        If FileWasSaved = 1 Then Exit Sub
        PictureBoxPlanView.Visible = False
        PictureBoxRailElevation.Visible = False
        PanelResults.Visible = False
    End Sub


    Private Sub txtVuCirc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVuCirc.TextChanged
        If FileWasSaved = 1 Then Exit Sub
        PictureBoxPlanView.Visible = False
        PictureBoxRailElevation.Visible = False
        PanelResults.Visible = False
    End Sub


    ''' <summary>
    ''' Example: "-5" is reset to "0". That raises this handler again, but Val("0") is not negative,
    ''' so the second pass only hides the outputs.
    ''' </summary>
    Private Sub txtMuXCirc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMuXCirc.TextChanged
        If FileWasSaved = 1 Then Exit Sub
        If Val(txtMuXCirc.Text) < 0 Then
            txtMuXCirc.Text = "0"
            MessageBox.Show("Only Positive Values of Mu are allowed. Stresses are calculated on the inside face of the critical section and negative Mu values decrease the direct shear stress. It is conservative for most cases to use Mu = 0.  If you have an unusual case calculate the stresses by hand.", "Only Positive Mu Values Allowed", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        PictureBoxPlanView.Visible = False
        PictureBoxRailElevation.Visible = False
        PanelResults.Visible = False
    End Sub


    Private Sub txtMuYCirc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMuYCirc.TextChanged
        If FileWasSaved = 1 Then Exit Sub
        If Val(txtMuYCirc.Text) < 0 Then
            txtMuYCirc.Text = "0"
            MessageBox.Show("Only Positive Values of Mu are allowed. Stresses are calculated on the inside face of the critical section and negative Mu values decrease the direct shear stress. It is conservative for most cases to use Mu = 0.  If you have an unusual case calculate the stresses by hand.", "Only Positive Mu Values Allowed", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        PictureBoxPlanView.Visible = False
        PictureBoxRailElevation.Visible = False
        PanelResults.Visible = False
    End Sub

#End Region

#Region "Rectangular Column Changes"

    ''' <summary>
    ''' Same clamp as the circular-column Mu handlers: a negative value becomes "0" with the same
    ''' message.
    ''' </summary>
    Private Sub txtMuYRect_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMuYRect.TextChanged
        If FileWasSaved = 1 Then Exit Sub
        If Val(txtMuYRect.Text) < 0 Then
            txtMuYRect.Text = "0"
            MessageBox.Show("Only Positive Values of Mu are allowed. Stresses are calculated on the inside face of the critical section and negative Mu values decrease the direct shear stress. It is conservative for most cases to use Mu = 0.  If you have an unusual case calculate the stresses by hand.", "Only Positive Mu Values Allowed", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        PictureBoxPlanView.Visible = False
        PictureBoxRailElevation.Visible = False
        PanelResults.Visible = False
    End Sub


    Private Sub txtColYDim_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtColYDim.TextChanged
        If FileWasSaved = 1 Then Exit Sub
        PictureBoxPlanView.Visible = False
        PictureBoxRailElevation.Visible = False
        PanelResults.Visible = False
    End Sub


    Private Sub txtVuRect_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVuRect.TextChanged
        If FileWasSaved = 1 Then Exit Sub
        PictureBoxPlanView.Visible = False
        PictureBoxRailElevation.Visible = False
        PanelResults.Visible = False
    End Sub


    Private Sub txtMuXRect_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMuXRect.TextChanged
        If FileWasSaved = 1 Then Exit Sub
        If Val(txtMuXRect.Text) < 0 Then
            txtMuXRect.Text = "0"
            MessageBox.Show("Only Positive Values of Mu are allowed. Stresses are calculated on the inside face of the critical section and negative Mu values decrease the direct shear stress. It is conservative for most cases to use Mu = 0.  If you have an unusual case calculate the stresses by hand.", "Only Positive Mu Values Allowed", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        PictureBoxPlanView.Visible = False
        PictureBoxRailElevation.Visible = False
        PanelResults.Visible = False
    End Sub


    Private Sub txtColXDim_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtColXDim.TextChanged
        If FileWasSaved = 1 Then Exit Sub
        PictureBoxPlanView.Visible = False
        PictureBoxRailElevation.Visible = False
        PanelResults.Visible = False
    End Sub


#End Region

#End Region

#Region " Open File"
    ''' <summary>
    ''' The flag is held at 1 during OpenFile so the input handlers skip EffD recomputation and
    ''' hiding while fields load. It is cleared before the calculation so later edits take effect;
    ''' an exception from OpenFile skips the reset and leaves it at 1.
    ''' </summary>
    Private Sub OpenToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click, OpenToolStripButton.Click
        'Open a saved file.
        FileWasSaved = 1
        Call OpenFile()
        FileWasSaved = 0
        ' Runs the calculation on the loaded inputs, so the outputs hidden by earlier edits
        ' reflect the opened file.
        btnCalc_Click(sender, e)
        Me.Refresh()
    End Sub
#End Region

#Region "OUTPUT STUFF"

#Region "Exit"
    ''' <summary>
    ''' Close raises the form's closing events, so a closing handler could still cancel it.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
#End Region

#Region "Save As"
    ''' <summary>
    ''' The Save As menu item and the toolbar save button both go through SaveProject.
    ''' </summary>
    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click, SaveToolStripButton.Click
        'Saves project
        SaveProject()


    End Sub
#End Region

#Region "New"
    ''' <summary>
    ''' The load handler is called directly so the form is reset to whatever frmMain_Load sets up.
    ''' </summary>
    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click, NewToolStripButton.Click
        ' ClearInput runs first, so the load handler's values are the last ones written.
        ClearInput()
        frmMain_Load(sender, e)

    End Sub
#End Region

#Region "Print Preview"
    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click

        PrintDialog1.PrinterSettings = PrintDocument1.DefaultPageSettings.PrinterSettings 'This code works on a local computer to set your print to printer. First time you run the program sometime does not call the printer. Clicking on other tabs does not call the printer. Click on print preview menu to bring it in reliably.
        ' The preview opens maximized and previews PrintDocument1, the same document the Print
        ' command prints.
        PrintPreviewDialog1.WindowState = FormWindowState.Maximized
        PrintPreviewDialog1.Document = PrintDocument1
        ' Mono's preview leaves its own controller on the document: put the printer's back for Print.
        Dim Controller As PrintController = PrintDocument1.PrintController
        PrintPreviewDialog1.ShowDialog()
        PrintDocument1.PrintController = Controller
    End Sub
#End Region

#Region "Print"
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click, PrintToolStripButton.Click

        ' AllowSelection and AllowSomePages enable the selection and page-range options in the
        ' dialog.
        PrintDialog1.PrinterSettings = PrintDocument1.DefaultPageSettings.PrinterSettings
        PrintDialog1.AllowSelection = True
        PrintDialog1.AllowSomePages = True
        ' Printing happens only when the dialog returns OK; Cancel leaves the document unprinted.
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' PageSetupDialog1 is given the document's default page settings before Print runs.
            PageSetupDialog1.PageSettings = PrintDocument1.DefaultPageSettings
            PrintDocument1.Print()
        End If

    End Sub
#End Region


#End Region

End Class
