' Prints a two-page shear stud design report through a PrintDocument, drawing each item with GDI+,
' mostly at fixed page coordinates. The one PrintPage handler below runs once per page and uses
' the shared Page counter to choose what to draw. Page one lists the inputs, the stud summary and
' the critical-section data blocks. Page two draws a plan layout of rails and studs around the
' column, then a rail elevation with dimensions. Most printed values come from form controls and
' shared fields that the handler only reads; among the shared fields it writes are Page,
' StemHeight and, for round columns, ColXDim and ColYDim. Page one must end with HasMorePages True
' for page two to be requested, and the finishing paths set Page back to zero so the next job
' starts at page one.
Imports System.Drawing.Drawing2D

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The print framework raises this event once per page and calls it again as long as
    ''' HasMorePages is left True. Page is incremented on entry. With Page at zero, the first call
    ''' draws page one. The second call, reached only when page one sets HasMorePages True, jumps to
    ''' the SecondPage label. Local variables, fonts included, are rebuilt on each call, so anything
    ''' that must survive from one page to the next lives in shared fields.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        'Used to Print Pages

        Dim StandardFont As Font
        ' StandardFont is created with New rather than Using, so each Exit Sub below disposes it
        ' first; any exit path added to this handler has to do the same to release the font.
        StandardFont = New Font("Times New Roman", 8)

        ' Every vertical step on both pages is a multiple of this spacing, the 8-point font's line
        ' height plus two units, so changing the font size changes all the gaps together.
        Dim iLineHeight As Single = StandardFont.GetHeight + 2
        ' Only the starting line follows the printer margin; horizontal positions such as 100, 425
        ' and 600 are fixed page coordinates that do not move with MarginBounds.
        Dim yposTop As Single = e.MarginBounds.Top
        Dim sMessage As String
        ' One SizeF is reused for every measurement, so it holds the width from the last
        ' MeasureString call; the pattern below depends on measuring a piece before adding its
        ' width.
        Dim stringSize As New SizeF

        ' Page is the shared counter that picks which page this call draws; the paths that finish
        ' a job set it back to zero.
        Page = Page + 1

        ' A call with Page above 4 draws nothing and leaves HasMorePages False, so no further page
        ' is requested.
        If Page > 4 Then StandardFont.Dispose() : Exit Sub

        ' On page 2 all of the first-page drawing below is skipped and drawing resumes at
        ' SecondPage.
        If Page = 2 Then GoTo SecondPage

        Using TitleFont = New Font("Times New Roman", 12, FontStyle.Bold)
            sMessage = "LANRIRIX DESIGN"
            stringSize = e.Graphics.MeasureString(sMessage, TitleFont)
            ' The title is centred about x = 425 by subtracting half its measured width; a title
            ' 150 units wide starts at 350.
            e.Graphics.DrawString(sMessage, TitleFont, Brushes.Black, 425 - stringSize.Width / 2, yposTop)
        End Using
        yposTop = yposTop + iLineHeight * 2

        sMessage = "Project Name: " & txtProjectName.Text
        ' The project name is drawn at x = 100 and the date at x = 600 on the same line, both
        ' taken as text straight from their controls.
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, 100, yposTop)
        sMessage = "Date: " & DateTimePicker1.Text
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, 600, yposTop)
        yposTop += iLineHeight * 3

        ' Multi-part lines are built left to right. XLocation starts at the left edge of 100, each
        ' piece is drawn at XLocation, and then the piece's measured width is added, so the next
        ' piece begins where the previous one ended. The data rows below repeat this pattern.
        XLocation = 100
        sMessage = "The notations used in this computer program are consistent with those used in the book"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)
        yposTop += iLineHeight * 1

        Using ItalicFont = New Font("Times New Roman", 8, FontStyle.Italic)
            XLocation = 100
            sMessage = """Post-Tensioned Concrete Principles and Practice"""
            stringSize = e.Graphics.MeasureString(sMessage, ItalicFont)
            e.Graphics.DrawString(sMessage, ItalicFont, Brushes.Black, XLocation, yposTop)
        End Using
        ' stringSize still holds the width measured with ItalicFont inside the Using block, so the
        ' plain text that follows starts right after the italic title; the measurement has to be
        ' taken inside the block, while that font is still valid.
        XLocation += stringSize.Width
        sMessage = "by J. Sample and R. Example available at www.Lulu.com"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)
        yposTop += iLineHeight * 2

        XLocation = 100
        sMessage = "The program conforms to ACI 318-19 & ACI 421.1R-08."
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)
        yposTop += iLineHeight * 2


        yposTop += iLineHeight * 3
        Using HeadingFont = New Font("Times New Roman", 10, FontStyle.Bold)
            sMessage = "INPUT DATA"
            e.Graphics.DrawString(sMessage, HeadingFont, Brushes.Black, 100, yposTop)
        End Using
        yposTop += iLineHeight * 2


        XLocation = 100
        ' The vertical bars inside the strings separate the fields of one printed row; VcCoeff is
        ' a shared value rather than a control, so it prints with VB's default number-to-string
        ' conversion.
        sMessage = "Concrete Strength Coefficient: " & VcCoeff & "|"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        sMessage = "Slab Thickness, t: " & txtSlabT.Text & "in.|"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        sMessage = "Effective depth, d: " & txtEffD.Text & "in.|"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        sMessage = "Minimum P/T: " & txtMinPT.Text & " psi|"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        sMessage = "Concrete f'c: " & txtConcStrength.Text & " psi"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        yposTop += iLineHeight * 1


        XLocation = 100
        sMessage = "Top Cover: " & txtTopCover.Text & "in.|"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        sMessage = "Bottom Cover: " & txtBotCover.Text & "in.|"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        ' A doubled quote inside a VB string gives one quote character, printed as an inch mark;
        ' with StudSize 0.5 this piece reads Stud Dia.: 0.5"| .
        sMessage = "Stud Dia.: " & StudSize & """| "
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        ' Any ColShape text other than exactly "Rectangular" prints the round-column wording with
        ' ColDia; the same test picks the textboxes on the loading row and the plan drawing on
        ' page two.
        If ColShape = "Rectangular" Then
            XLocation += stringSize.Width
            sMessage = Place & " Rectangular Column: " & ColXDim & """x" & ColYDim & """"
            stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
            e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)
        Else
            XLocation += stringSize.Width
            sMessage = Place & " Round Column: " & ColDia & """ Dia."
            stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
            e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)
        End If

        yposTop += iLineHeight * 1

        XLocation = 100
        sMessage = "Loading: "
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)
        ' Loads are read from either the rectangular or the circular textbox set, depending on
        ' ColShape, so only the set for the chosen shape appears in the report.
        If ColShape = "Rectangular" Then
            XLocation += stringSize.Width
            sMessage = " Vu: " & txtVuRect.Text & "kips" & " | Mux:" & txtMuXRect.Text & "ft-k" & " | Muy:" & txtMuYRect.Text & "ft-k "
            stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
            e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)
        Else
            XLocation += stringSize.Width
            sMessage = " Vu: " & txtVuCirc.Text & "kips" & " | Mux:" & txtMuXCirc.Text & "ft-k" & " | Muy:" & txtMuYCirc.Text & "ft-k "
            stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
            e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)
        End If

        yposTop += iLineHeight * 4
        Using HeadingFont = New Font("Times New Roman", 10, FontStyle.Bold)
            sMessage = "SHEAR STUD SUMMARY"
            e.Graphics.DrawString(sMessage, HeadingFont, Brushes.Black, 100, yposTop)
        End Using

        ' This comparison must match the one before "No Shear Studs Required" below, so that
        ' "None" in the summary agrees with it and with the early end of the job. It uses strict
        ' less-than, so a stress exactly equal to StressAllow1 goes on to the stud layout.
        If Math.Abs(StressMax1) < StressAllow1 Then
            yposTop += iLineHeight * 2
            Using HeadingFont = New Font("Times New Roman", 10, FontStyle.Bold)
                XLocation = 100
                sMessage = "None"
                stringSize = e.Graphics.MeasureString(sMessage, HeadingFont)
                e.Graphics.DrawString(sMessage, HeadingFont, Brushes.Black, XLocation, yposTop)
            End Using
            GoTo NoShearStuds1
        End If

        ' This test runs only when the stress magnitude has reached StressAllow1, because the
        ' "None" case has already jumped to NoShearStuds1. A magnitude above vnMax prints a
        ' warning in place of the stud layout, and the same test further down ends the job after
        ' page one.
        If Math.Abs(StressMax1) > vnMax Then
            yposTop += iLineHeight * 2
            Using WarningFont = New Font("Times New Roman", 8, FontStyle.Bold)
                XLocation = 100
                sMessage = "The Stress is Too High - Shear Studs Are Not Allowed"
                stringSize = e.Graphics.MeasureString(sMessage, WarningFont)
                e.Graphics.DrawString(sMessage, WarningFont, Brushes.Black, XLocation, yposTop)
            End Using
            GoTo NoShearStuds1
        End If

        yposTop += iLineHeight * 2
        XLocation = 100
        ' Shared results fill the layout sentence; for example, NumRails 8, NumStuds 6, StudSize
        ' 0.5 and S 3 print Use 8 Rails w/ (6)-0.5" Dia. Studs @ 3" o/c Per Rail.
        sMessage = "Use " & NumRails & " Rails w/ (" & NumStuds & ")-" & StudSize & """ Dia. Studs @ " & S & """ o/c Per Rail"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        yposTop += iLineHeight * 1

        XLocation = 100
        sMessage = "Stud Yield Strength = 51,000 psi |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        ' In VB, + binds tighter than &, so the three values are added before the text is joined.
        ' For example, 5.625 + 0.5 + 0.375 prints 6.5in. StemHeight is not assigned on this page,
        ' so this line shows the value left from an earlier drawing of the elevation.
        sMessage = " Total Assembly Height: " & StemHeight + HeadT + RailT & "in."
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        yposTop += iLineHeight * 1

        XLocation = 100
        sMessage = "Stud Head Diameter: " & HeadDia & "in. |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        sMessage = " Stud Head Thickness: Per ESR Report |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        sMessage = " Rail Width: " & RailW & "in. |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        sMessage = " Rail Thickness: " & RailT & "in."
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)


        yposTop += iLineHeight * 2

        XLocation = 100
        sMessage = "Shear stud and rail manufacturer must provide a current ICC ESR report describing all the phyical properties "
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)
        yposTop += iLineHeight * 1

        XLocation = 100
        sMessage = "of the complete system of studs, rails, welding, etc. for the engineer's review."
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

' The "None" and over-vnMax cases both jump here, so section 1 data prints in all three stress
' cases and only the stud detail lines differ.
NoShearStuds1:
        yposTop += iLineHeight * 4
        Using HeadingFont = New Font("Times New Roman", 10, FontStyle.Bold)
            sMessage = "CRITICAL SECTION #1 DATA"
            e.Graphics.DrawString(sMessage, HeadingFont, Brushes.Black, 100, yposTop)
        End Using

        yposTop += iLineHeight * 2
        XLocation = 100
        ' FormatNumber rounds to the given number of decimals and adds digit grouping, so under a
        ' culture that groups with commas a Bo1 of 1234.56 prints as 1,234.6; both section blocks
        ' format every value this way.
        sMessage = "Perimeter, Bo1: " & FormatNumber(Bo1, 1) & """ |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        sMessage = "Area, Ac1: " & FormatNumber(Ac1, 1) & "in^2 |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        sMessage = "Centroid Y Coordinate, Xcy1: " & FormatNumber(y1, 2) & """ |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        sMessage = "Centroid X Coordinate, Xcx1: " & FormatNumber(x1, 2) & """ "
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        yposTop += iLineHeight * 1

        XLocation = 100
        ' The two J values of section 1 print with one decimal, while the matching section 2
        ' values print rounded to whole numbers.
        sMessage = "Jcx1: " & FormatNumber(Ix1, 1) & "in^4 |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        sMessage = "Jcy1: " & FormatNumber(Iy1, 1) & "in^4 |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        ' "vx" & "1" just joins to vx1, giving Gamma,vx1: followed by the value to three decimals,
        ' for example Gamma,vx1: 0.400.
        sMessage = "Gamma,vx" & "1" & ": " & FormatNumber(GammaVx1, 3) & " |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        sMessage = "Gamma,vy" & "1" & ": " & FormatNumber(GammaVy1, 3) & " |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        sMessage = "ey" & "1" & ": " & FormatNumber(EccY1, 2) & """ |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        sMessage = "ex" & "1" & ": " & FormatNumber(EccX1, 2) & """ |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        yposTop += iLineHeight * 1

        XLocation = 100
        sMessage = "Mvx" & "1" & ": " & FormatNumber(Mvx1, 1) & "in-k |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        sMessage = "Mvy" & "1" & ": " & FormatNumber(Mvy1, 1) & "in-k |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        ' The stress prints with its sign, but each comparison against the limits in this handler
        ' uses Math.Abs, so a negative stress is judged by its magnitude.
        sMessage = "vu1(max): " & FormatNumber(StressMax1, 3) & " ksi |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        sMessage = "phi*vc: " & FormatNumber(StressAllow1, 3) & " ksi |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        sMessage = "phi*vn(max): " & FormatNumber(vnMax, 3) & " ksi |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        ' With no studs required, the job ends here with HasMorePages False, so page two is never
        ' requested, and Page is reset for the next job.
        If Math.Abs(StressMax1) < StressAllow1 Then
            yposTop += iLineHeight * 2
            Using HeadingFont = New Font("Times New Roman", 10, FontStyle.Bold)
                XLocation = 100
                sMessage = "No Shear Studs Required"
                stringSize = e.Graphics.MeasureString(sMessage, HeadingFont)
                e.Graphics.DrawString(sMessage, HeadingFont, Brushes.Black, XLocation, yposTop)
            End Using
            e.HasMorePages = False
            Page = 0
            StandardFont.Dispose()
            Exit Sub

        End If

        ' The four-line gap is added before the vnMax test, so it has no visible effect when the
        ' job ends there.
        yposTop += iLineHeight * 4
        ' Above vnMax, section 2 is not printed. HasMorePages stays at its default of False, so
        ' the job ends after page one and Page is reset for the next job.
        If Math.Abs(StressMax1) > vnMax Then Page = 0 : StandardFont.Dispose() : Exit Sub

        Using HeadingFont = New Font("Times New Roman", 10, FontStyle.Bold)
            sMessage = "CRITICAL SECTION #2 DATA"
            e.Graphics.DrawString(sMessage, HeadingFont, Brushes.Black, 100, yposTop)
        End Using
        ' When LRailMinControls is set, an explanatory line goes under the heading and the data
        ' rows below move down by one line; the rail length label on page two reflects the same
        ' flag.
        If LRailMinControls Then
            yposTop += iLineHeight * 1
            sMessage = "Values below are based upon L(rail) required for strength.  L (rail) has been increased beyond this to satisfy ACI 318-19 Sec. 18.14.5.3."
            stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
            e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, 100, yposTop)

        End If


        yposTop += iLineHeight * 2
        XLocation = 100
        sMessage = "Lx1: " & FormatNumber(Lx1, 2) & """ |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        sMessage = "Lx2: " & FormatNumber(Lx2, 2) & """ |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        sMessage = "Ly1: " & FormatNumber(Ly1, 2) & """ |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        sMessage = "Ly2: " & FormatNumber(Ly2, 2) & """ |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        sMessage = "L: " & FormatNumber(L, 2) & """ |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        yposTop += iLineHeight * 1

        XLocation = 100
        sMessage = "Perimeter, Bo2: " & FormatNumber(Bo2, 1) & """ |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        sMessage = "Area, Ac2: " & FormatNumber(Ac2, 1) & "in^2 |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        sMessage = "Centroid Y Coordinate, Xcy2: " & FormatNumber(xcy2, 2) & """ |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        sMessage = "Centroid X Coordinate, Xcx2: " & FormatNumber(xcx2, 2) & """ "
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        yposTop += iLineHeight * 1

        XLocation = 100
        ' Section 2's J values print rounded to whole numbers, with no decimals.
        sMessage = "Jcx2: " & FormatNumber(Ix2, 0) & "in^4 |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        sMessage = "Jcy2: " & FormatNumber(Iy2, 0) & "in^4 |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        sMessage = "Gamma,vx" & "2" & ": " & FormatNumber(GammaVx2, 3) & " |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        sMessage = "Gamma,vy" & "2" & ": " & FormatNumber(GammaVy2, 3) & " |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        sMessage = "ey" & "2" & ": " & FormatNumber(EccY2, 2) & """ |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        sMessage = "ex" & "2" & ": " & FormatNumber(EccX2, 2) & """ |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        yposTop += iLineHeight * 1

        XLocation = 100
        sMessage = "Mvx" & "2" & ": " & FormatNumber(Mvx2, 1) & "in-k |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        sMessage = "Mvy" & "2" & ": " & FormatNumber(Mvy2, 1) & "in-k |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        ' StressMax2 is printed but not compared with anything in this handler, so section 2 is
        ' reported here without a pass or fail line.
        sMessage = "vu2(max): " & FormatNumber(StressMax2, 3) & " ksi |"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        XLocation += stringSize.Width
        sMessage = "phi*vc: " & FormatNumber(StressAllow2, 3) & " ksi |"

        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, XLocation, yposTop)

        ' Setting HasMorePages True makes the framework call this handler again, with Page then at
        ' 2, to draw the layout page.
        e.HasMorePages = True
        StandardFont.Dispose()
        ' This Exit Sub keeps execution from falling through into the SecondPage code, which would
        ' otherwise draw the plan view on top of page one.
        Exit Sub

' This label is reached only through the GoTo near the top; page two starts fresh, so no
' first-page drawing has happened on this call.
SecondPage:
        'START SECOND PAGE PRINT-------------------------------------------------------------------
        yposTop = e.MarginBounds.Top

        Using TitleFont = New Font("Times New Roman", 12, FontStyle.Bold)
            sMessage = "LANRIRIX DESIGN"
            stringSize = e.Graphics.MeasureString(sMessage, TitleFont)
            e.Graphics.DrawString(sMessage, TitleFont, Brushes.Black, 425 - stringSize.Width / 2, yposTop)
        End Using
        yposTop += iLineHeight * 2

        sMessage = "Page 2"
        stringSize = e.Graphics.MeasureString(sMessage, StandardFont)
        e.Graphics.DrawString(sMessage, StandardFont, Brushes.Black, 425 - stringSize.Width / 2, yposTop)
        yposTop += iLineHeight * 3

        Using HeadingFont = New Font("Times New Roman", 10, FontStyle.Bold)
            sMessage = "SHEAR STUD LAYOUT PLAN VIEW"
            stringSize = e.Graphics.MeasureString(sMessage, HeadingFont)
            e.Graphics.DrawString(sMessage, HeadingFont, Brushes.Black, 425 - stringSize.Width / 2, yposTop)
        End Using
        'Plan View---------------------------------
        'Setup X and Y Offset to plot on page
        Dim Yoffset As Single = 150
        ' In the plan view the column centre is drawn at (250 + XOffset, 250 + Yoffset). The
        ' defaults of 175 and 150 apply to any Place other than the three tested names. Interior
        ' puts the centre at y = 450, Edge moves it up to y = 300, and Corner also moves it left
        ' to x = 300.
        Dim XOffset As Single = 175

        If Place = "Interior" Then
            Yoffset = 200
            XOffset = 175
        End If

        If Place = "Edge" Then
            Yoffset = 50
            XOffset = 175
        End If

        If Place = "Corner" Then
            Yoffset = 50
            XOffset = 50
        End If

        Dim scale As Single
        Dim ValueX, ValueY As Single

        ' When DrawPlanViewBoolean is False, scale is not set here and the whole plan, rails
        ' included, is skipped; the elevation further down is still drawn.
        If (DrawPlanViewBoolean) Then 'Make sure layout does not exceed allowable size.

            If ColShape = "Rectangular" Then
                If Place <> "Corner" Then
                    ' The scale maps the larger of Lx2 and Ly2 to 350 page units; for Ly2 40 and
                    ' Lx2 30 it is 350 / 40 = 8.75 units per unit of length. Both values must be
                    ' positive for the scale to be finite.
                    If Ly2 >= Lx2 Then
                        scale = 350 / (Ly2)
                    Else
                        scale = 350 / (Lx2)
                    End If
                Else
                    ' At corners the divisor doubles, which halves the scale, to 4.375 in the same
                    ' example.
                    If Ly2 >= Lx2 Then
                        scale = 350 / (2 * Ly2)
                    Else
                        scale = 350 / (2 * Lx2)
                    End If
                End If


                ' The column rectangle is centred on the origin. ColXDim 24 at scale 8.75 is 210
                ' units wide, so with XOffset 175 its left edge lies at 250 - 105 + 175 = 320.
                ' Filling with white before outlining hides anything drawn earlier under the
                ' column.
                ValueX = 250 - ColXDim * scale / 2 + XOffset
                ValueY = 250 - ColYDim * scale / 2 + Yoffset

                e.Graphics.FillRectangle(Brushes.White, ValueX, ValueY, ColXDim * scale, ColYDim * scale) 'x,y
                e.Graphics.DrawRectangle(Pens.Black, ValueX, ValueY, ColXDim * scale, ColYDim * scale) 'x,y

                ' A 30-unit cross marks the column centre, with the X and Y labels beside its
                ' right end and its upper end.
                e.Graphics.DrawLine(Pens.Black, 235 + XOffset, 250 + Yoffset, 265 + XOffset, 250 + Yoffset)
                e.Graphics.DrawLine(Pens.Black, 250 + XOffset, 235 + Yoffset, 250 + XOffset, 265 + Yoffset)
                e.Graphics.DrawString("X", StandardFont, Brushes.Black, 265 + XOffset, 243 + Yoffset)
                e.Graphics.DrawString("Y", StandardFont, Brushes.Black, 244 + XOffset, 218 + Yoffset)

                'Draw Slab Edges  Beyond Column
                If Place = "Edge" Then
                    ' An Edge layout gets one slab-edge line, 20 units beyond the column face
                    ' nearer the top of the page, running from x = XOffset to 500 + XOffset. Page
                    ' y grows downward, so this is the face where Interior layouts draw their top
                    ' rails.
                    ValueX = 0 + XOffset
                    ValueY = 250 - ColYDim * scale / 2 - 20 + Yoffset

                    e.Graphics.DrawLine(Pens.Black, ValueX, ValueY, 500 + XOffset, ValueY)
                End If


                If Place = "Corner" Then
                    ' A Corner layout gets two edge lines that meet 20 units above and to the left
                    ' of the column's upper-left corner; one runs right and the other runs down,
                    ' each to 500 units past its offset.
                    ValueX = 250 - ColXDim * scale / 2 - 20 + XOffset
                    ValueY = 250 - ColYDim * scale / 2 - 20 + Yoffset
                    e.Graphics.DrawLine(Pens.Black, ValueX, ValueY, 500 + XOffset, ValueY)
                    e.Graphics.DrawLine(Pens.Black, ValueX, ValueY, ValueX, 500 + Yoffset)
                End If
            Else
                ' For round columns the shared ColXDim and ColYDim are overwritten with 0.78 times
                ' ColDia, so a diameter of 20 gives 15.6 for both; the rail positions below use
                ' these values, and anything that reads these fields later sees them too.
                ColXDim = 0.78 * ColDia
                ColYDim = ColXDim
                If Place <> "Corner" Then
                    ' Round columns are scaled by Lx2 alone against 475 units, so Lx2 50 gives
                    ' 9.5; a corner again halves the scale.
                    scale = 475 / (Lx2)
                Else
                    scale = 475 / (2 * Lx2)
                End If

                ' The circle is centred on the same origin, with its bounding square ColDia *
                ' scale on each side.
                ValueX = 250 - ColDia * scale / 2 + XOffset
                ValueY = 250 - ColDia * scale / 2 + Yoffset

                e.Graphics.FillEllipse(Brushes.White, ValueX, ValueY, ColDia * scale, ColDia * scale) 'x,y
                e.Graphics.DrawEllipse(Pens.Black, ValueX, ValueY, ColDia * scale, ColDia * scale) 'x,y

                e.Graphics.DrawLine(Pens.Black, 235 + XOffset, 250 + Yoffset, 265 + XOffset, 250 + Yoffset)
                e.Graphics.DrawLine(Pens.Black, 250 + XOffset, 235 + Yoffset, 250 + XOffset, 265 + Yoffset)
                e.Graphics.DrawString("X", StandardFont, Brushes.Black, 265 + XOffset, 243 + Yoffset)
                e.Graphics.DrawString("Y", StandardFont, Brushes.Black, 244 + XOffset, 218 + Yoffset)

                'Draw Slab Edges  Beyond Column
                If Place = "Edge" Then
                    ValueX = 0 + XOffset
                    ValueY = 250 - ColYDim * scale / 2 - 20 + Yoffset

                    e.Graphics.DrawLine(Pens.Black, ValueX, ValueY, 500 + XOffset, ValueY)
                End If

                'Draw Slab Edges  Beyond Column--------------------------------------------------
                If Place = "Corner" Then
                    ValueX = 250 - ColXDim * scale / 2 - 20 + XOffset
                    ValueY = 250 - ColYDim * scale / 2 - 20 + Yoffset
                    e.Graphics.DrawLine(Pens.Black, ValueX, ValueY, 500 + XOffset, ValueY)
                    e.Graphics.DrawLine(Pens.Black, ValueX, ValueY, ValueX, 500 + Yoffset)

                End If


            End If

            ' Rails are drawn only on the column faces away from slab edges. Interior draws the
            ' top, bottom, left and right groups, Edge skips the top group, and Corner skips the
            ' top and left groups; the GoTo jumps are how those groups are left out.
            If Place <> "Interior" Then GoTo SkipTopRails

            'Start Drawing Interior Rails and Studs-------------------------------------------------------------------
            'TOP------------------------------------------------------------------------------
            ValueX = 250 - ColXDim * scale / 2 + XOffset
            ' Each y-face rail is a rectangle RailW wide and LRail long. This one is backed up
            ' LRail * scale from the column's upper face, so its lower end touches that face, and
            ' its left side lines up with the column's left face.
            ValueY = 250 - (ColYDim) / 2 * scale - LRail * scale + Yoffset
            e.Graphics.DrawRectangle(Pens.Black, ValueX, ValueY, RailW * scale, LRail * scale)

            'Do Studs
            'Row 1 (Closest to X axis)
            ValueX = 250 - ColXDim * scale / 2 - (1.5 - RailW) / 2 * scale + XOffset
            ' Studs are drawn as circles 1.5 long across, at scale. Shifting by (1.5 - RailW) / 2
            ' centres them on the rail, so with RailW 1 the circle starts 0.25 left of the rail.
            ' Because 0.75 is half the circle, the first centre lies So from the column face; x
            ' and y hold the circle's width and height.
            ValueY = 250 - ColYDim * scale / 2 - So * scale - 0.75 * scale + Yoffset
            x = 1.5 * scale
            y = 1.5 * scale

            e.Graphics.DrawEllipse(Pens.Black, ValueX, ValueY, x, y)
            ' The loop adds NumStuds - 1 more circles, each S * scale further from the column;
            ' when NumStuds is 1 or less the loop draws none and only the first circle remains.
            For i = 1 To NumStuds - 1 'Draw other rows of studs ( eg:2 rows of studs; one top row and one bottom row)
                ValueY = ValueY - S * scale
                e.Graphics.DrawEllipse(Pens.Black, ValueX, ValueY, x, y)
            Next i

            'Now, Do Top Rail and Studs------------------------------------------------------------
            ValueX = 250 + ColXDim * scale / 2 - RailW * scale + XOffset
            ' The second rail on this face is flush with the column's right face, so both corner
            ' rails lie within the column width.
            ValueY = 250 - (ColYDim) / 2 * scale - LRail * scale + Yoffset
            e.Graphics.DrawRectangle(Pens.Black, ValueX, ValueY, RailW * scale, LRail * scale)
            'Do Studs
            'Row 1 (Closest to X axis)
            ValueX = 250 + ColXDim * scale / 2 - RailW * scale - (1.5 - RailW) / 2 * scale + XOffset
            ValueY = 250 - ColYDim * scale / 2 - So * scale - 0.75 * scale + Yoffset
            x = 1.5 * scale
            y = 1.5 * scale

            e.Graphics.DrawEllipse(Pens.Black, ValueX, ValueY, x, y)
            For i = 1 To NumStuds - 1 'Draw other rows of studs ( eg:2 rows of studs; one top row and one bottom row)
                ValueY = ValueY - S * scale
                e.Graphics.DrawEllipse(Pens.Black, ValueX, ValueY, x, y)
            Next i

            'Do extra rails in the y face if needed------------------------------------------------
            If RailsInYFace > 2 Then
                ' Faces with more than two rails get evenly spaced inner rails between the two
                ' corner rails. RailSpacing divides ColXDim - RailW into InnerRails + 1 gaps:
                ' ColXDim 24, RailW 1 and RailsInYFace 4 give 23 / 3, about 7.67. That places
                ' inner rails 7.67 and 15.33 from the left face, with the corner rails at 0 and
                ' 23.
                Dim InnerRails As Integer = RailsInYFace - 2
                Dim RailSpacing = (ColXDim - RailW) / (InnerRails + 1)
                ValueX = 250 - ColXDim * scale / 2 + XOffset

                'Do the rails
                For i = 1 To InnerRails
                    ' ValueX starts at the left face and moves forward one spacing before each
                    ' draw, so the loop does not redraw the corner rail at the face.
                    ValueX = ValueX + (RailSpacing) * scale
                    If ColShape = "Rectangular" Then
                        ValueY = 250 - ColYDim / 2 * scale - LRail * scale + Yoffset
                    Else
                        ValueY = 250 - ColDia / 2 * scale - LRail * scale + Yoffset
                    End If
                    e.Graphics.DrawRectangle(Pens.Black, ValueX, ValueY, RailW * scale, LRail * scale)
                Next i

                'Do the studs

                'Row 1 (Closest to X axis)
                ValueX = 250 - ColXDim * scale / 2 - (1.5 - RailW) / 2 * scale + XOffset
                ' The inner stud columns start from the left rail's stud position and use the same
                ' spacing, so each one lines up with its rail; their rows follow the same So and S
                ' steps as the corner rails.
                For i = 1 To InnerRails
                    ValueX = ValueX + (RailSpacing) * scale
                    If ColShape = "Rectangular" Then
                        ValueY = 250 - ColYDim * scale / 2 - So * scale - 0.75 * scale + Yoffset
                    Else
                        ValueY = 250 - ColDia * scale / 2 - So * scale - 0.75 * scale + Yoffset
                    End If

                    x = 1.5 * scale
                    y = 1.5 * scale

                    e.Graphics.DrawEllipse(Pens.Black, ValueX, ValueY, x, y)
                    For k = 1 To NumStuds - 1 'Draw other rows of studs ( eg:2 rows of studs; one top row and one bottom row)
                        ValueY = ValueY - S * scale
                        e.Graphics.DrawEllipse(Pens.Black, ValueX, ValueY, x, y)
                    Next k
                Next i


            End If
' Edge and Corner layouts resume here, so every plan that is drawn includes the bottom group.
SkipTopRails:
            'Now Draw the Bottom Rail and Studs
            ValueX = 250 - ColXDim * scale / 2 + XOffset
            ' The bottom rail reuses the top-rail formula shifted down by (LRail + ColYDim) *
            ' scale, which puts its upper end on the column's lower face; the -LRail and +LRail
            ' terms cancel.
            ValueY = 250 - (ColYDim) / 2 * scale - LRail * scale + LRail * scale + ColYDim * scale + Yoffset
            e.Graphics.DrawRectangle(Pens.Black, ValueX, ValueY, RailW * scale, LRail * scale)
            'Do Studs
            'Row 1 (Closest to X axis)
            ValueX = 250 - ColXDim * scale / 2 - (1.5 - RailW) / 2 * scale + XOffset
            ' The studs use the top-rail stud formula with the same (LRail + ColYDim) * scale
            ' shift, and the loop keeps stepping by S toward smaller y.
            ValueY = 250 - ColYDim * scale / 2 - So * scale - 0.75 * scale + LRail * scale + ColYDim * scale + Yoffset
            x = 1.5 * scale
            y = 1.5 * scale

            e.Graphics.DrawEllipse(Pens.Black, ValueX, ValueY, x, y)
            For i = 1 To NumStuds - 1 'Draw other rows of studs ( eg:2 rows of studs; one top row and one bottom row)
                ValueY = ValueY - S * scale
                e.Graphics.DrawEllipse(Pens.Black, ValueX, ValueY, x, y)
            Next i

            'Now, Do Bottom Right Rail and Studs------------------------------------------------------------
            ValueX = 250 + ColXDim * scale / 2 - RailW * scale + XOffset
            ' The right-hand bottom rail uses the same shift applied to the right-hand top-rail
            ' formula, flush with the column's right face.
            ValueY = 250 - (ColYDim) / 2 * scale - LRail * scale + LRail * scale + ColYDim * scale + Yoffset
            e.Graphics.DrawRectangle(Pens.Black, ValueX, ValueY, RailW * scale, LRail * scale)
            'Do Studs
            'Row 1 (Closest to X axis)
            ValueX = 250 + ColXDim * scale / 2 - RailW * scale - (1.5 - RailW) / 2 * scale + XOffset
            ValueY = 250 - ColYDim * scale / 2 - So * scale - 0.75 * scale + LRail * scale + ColYDim * scale + Yoffset
            x = 1.5 * scale
            y = 1.5 * scale

            e.Graphics.DrawEllipse(Pens.Black, ValueX, ValueY, x, y)
            For i = 1 To NumStuds - 1 'Draw other rows of studs ( eg:2 rows of studs; one top row and one bottom row)
                ValueY = ValueY - S * scale
                e.Graphics.DrawEllipse(Pens.Black, ValueX, ValueY, x, y)
            Next i

            'Do extra rails in the y face if needed------------------------------------------------
            If RailsInYFace > 2 Then
                ' Inner bottom rails repeat the top-face spacing with the same downward shift;
                ' round columns measure the shift from ColDia.
                Dim InnerRails As Integer = RailsInYFace - 2
                Dim RailSpacing = (ColXDim - RailW) / (InnerRails + 1)
                ValueX = 250 - ColXDim * scale / 2 + XOffset

                'Do the rails
                For i = 1 To InnerRails
                    ValueX = ValueX + (RailSpacing) * scale
                    If ColShape = "Rectangular" Then
                        ValueY = 250 - ColYDim / 2 * scale - LRail * scale + LRail * scale + ColYDim * scale + Yoffset
                    Else
                        ValueY = 250 - ColDia / 2 * scale - LRail * scale + LRail * scale + ColDia * scale + Yoffset
                    End If

                    e.Graphics.DrawRectangle(Pens.Black, ValueX, ValueY, RailW * scale, LRail * scale)
                Next i

                'Do the studs

                'Row 1 (Closest to X axis)
                ValueX = 250 - ColXDim * scale / 2 - (1.5 - RailW) / 2 * scale + XOffset
                For i = 1 To InnerRails
                    ValueX = ValueX + (RailSpacing) * scale
                    If ColShape = "Rectangular" Then
                        ValueY = 250 - ColYDim * scale / 2 - So * scale - 0.75 * scale + LRail * scale + ColYDim * scale + Yoffset
                    Else
                        ValueY = 250 - ColDia * scale / 2 - So * scale - 0.75 * scale + LRail * scale + ColDia * scale + Yoffset
                    End If

                    x = 1.5 * scale
                    y = 1.5 * scale

                    e.Graphics.DrawEllipse(Pens.Black, ValueX, ValueY, x, y)
                    For k = 1 To NumStuds - 1 'Draw other rows of studs ( eg:2 rows of studs; one top row and one bottom row)
                        ValueY = ValueY - S * scale
                        e.Graphics.DrawEllipse(Pens.Black, ValueX, ValueY, x, y)
                    Next k
                Next i


            End If

            ' Corner layouts have no left group, so they jump straight to the right group.
            If Place = "Corner" Then GoTo SkipLeftRails

            'Start drawing interior and edge rails in the left x face of the column---------------------
            'Now, Do the Left Rail
            ValueX = 250 - ColXDim * scale / 2 - LRail * scale + XOffset
            ' X-face rails lie horizontally, LRail long and RailW thick, with their right end at
            ' the column's left face; this first one is flush with the column's lower face.
            ValueY = 250 + (ColYDim) / 2 * scale - RailW * scale + Yoffset
            e.Graphics.DrawRectangle(Pens.Black, ValueX, ValueY, LRail * scale, RailW * scale)
            'Do Studs
            'Row 1 (Closest to Y axis)
            ValueX = 250 - ColXDim * scale / 2 - LRail * scale + So * scale - 0.75 * scale + XOffset
            ' Here the first circle's centre sits So in from the rail's outer, left end, and the
            ' loop steps S to the right, toward the column.
            ValueY = 250 + ColYDim * scale / 2 - RailW * scale - (1.5 - RailW) / 2 * scale + Yoffset
            x = 1.5 * scale
            y = 1.5 * scale

            e.Graphics.DrawEllipse(Pens.Black, ValueX, ValueY, x, y)
            For i = 1 To NumStuds - 1 'Draw other rows of studs ( eg:2 rows of studs; one top row and one bottom row)
                ValueX = ValueX + S * scale
                e.Graphics.DrawEllipse(Pens.Black, ValueX, ValueY, x, y)
            Next i

            'Now, Do Left Rail and Studs------------------------------------------------------------
            ValueX = 250 - ColXDim * scale / 2 - LRail * scale + XOffset
            ' The second left rail is flush with the column's upper face; its studs are centred
            ' across the rail by the RailW / 2 - 0.75 term.
            ValueY = 250 - (ColYDim) / 2 * scale + Yoffset
            e.Graphics.DrawRectangle(Pens.Black, ValueX, ValueY, LRail * scale, RailW * scale)
            'Do Studs
            'Row 1 (Closest to X axis)
            ValueX = 250 - ColXDim * scale / 2 - LRail * scale + So * scale - 0.75 * scale + XOffset
            ValueY = 250 - ColYDim * scale / 2 + RailW / 2 * scale - 0.75 * scale + Yoffset
            x = 1.5 * scale
            y = 1.5 * scale

            e.Graphics.DrawEllipse(Pens.Black, ValueX, ValueY, x, y)
            For i = 1 To NumStuds - 1
                ValueX = ValueX + S * scale
                e.Graphics.DrawEllipse(Pens.Black, ValueX, ValueY, x, y)
            Next i

            'Do extra rails in the x face if needed------------------------------------------------
            If RailsInXFace > 2 Then
                Dim InnerRails As Integer = RailsInXFace - 2
                ' Inner x-face rails split ColYDim - RailW the same way: ColYDim 24, RailW 1 and
                ' RailsInXFace 3 give one inner rail at 11.5, midway between the corner rails at 0
                ' and 23.
                Dim RailSpacing = (ColYDim - RailW) / (InnerRails + 1)
                If ColShape = "Rectangular" Then
                    ValueX = 250 - ColXDim * scale / 2 - LRail * scale + XOffset
                Else
                    ValueX = 250 - ColDia * scale / 2 - LRail * scale + XOffset
                End If

                'Do the rails, stepping down from the column's top face
                ValueY = 250 - ColYDim / 2 * scale + Yoffset
                For i = 1 To InnerRails
                    ValueY = ValueY + (RailSpacing) * scale
                    e.Graphics.DrawRectangle(Pens.Black, ValueX, ValueY, LRail * scale, RailW * scale)
                Next i

                'Do the studs

                'Row 1 (Closest to Y axis)
                ValueY = 250 + ColYDim / 2 * scale - RailW / 2 * scale - 0.75 * scale + Yoffset
                ' The stud rows count up from the lower rail while the rails count down from the
                ' upper face, yet they still match. Because (InnerRails + 1) * RailSpacing equals
                ' ColYDim - RailW, the i-th row up from the bottom falls on the centreline of the
                ' i-th rail up from the bottom. ValueX is reset for each rail because the inner
                ' loop moves it.
                For i = 1 To InnerRails
                    If ColShape = "Rectangular" Then
                        ValueX = 250 - ColXDim * scale / 2 - LRail * scale + So * scale - 0.75 * scale + XOffset
                    Else
                        ValueX = 250 - ColDia * scale / 2 - LRail * scale + So * scale - 0.75 * scale + XOffset
                    End If
                    ValueY = ValueY - (RailSpacing) * scale
                    x = 1.5 * scale
                    y = 1.5 * scale

                    e.Graphics.DrawEllipse(Pens.Black, ValueX, ValueY, x, y)
                    For k = 1 To NumStuds - 1 'Draw other rows of studs ( eg:2 rows of studs; one top row and one bottom row)
                        ValueX = ValueX + S * scale
                        e.Graphics.DrawEllipse(Pens.Black, ValueX, ValueY, x, y)
                    Next k
                Next i


            End If

' Every plan that is drawn reaches the right group, Corner layouts included.
SkipLeftRails:
            'Now Do the Right Rail
            ValueX = 250 + ColXDim * scale / 2 + XOffset
            ' The right rails start at the column's right face and extend outward; this first one
            ' is flush with the column's lower face.
            ValueY = 250 + (ColYDim) / 2 * scale - RailW * scale + Yoffset
            e.Graphics.DrawRectangle(Pens.Black, ValueX, ValueY, LRail * scale, RailW * scale)
            'Do Studs
            'Row 1 (Closest to X axis)
            ValueX = 250 + ColXDim * scale / 2 + So * scale - 0.75 * scale + XOffset
            ' Right-rail studs start So out from the column face and step S outward, away from the
            ' column.
            ValueY = 250 + ColYDim * scale / 2 - RailW * scale - (1.5 - RailW) / 2 * scale + Yoffset
            x = 1.5 * scale
            y = 1.5 * scale

            e.Graphics.DrawEllipse(Pens.Black, ValueX, ValueY, x, y)
            For i = 1 To NumStuds - 1 'Draw other rows of studs ( eg:2 rows of studs; one top row and one bottom row)
                ValueX = ValueX + S * scale
                e.Graphics.DrawEllipse(Pens.Black, ValueX, ValueY, x, y)
            Next i

            'Now, Do Right Rail and Studs------------------------------------------------------------
            ValueX = 250 + ColXDim * scale / 2 + XOffset
            ' This right rail is flush with the column's upper face, with its studs centred across
            ' it as on the left side.
            ValueY = 250 - (ColYDim) / 2 * scale + Yoffset
            e.Graphics.DrawRectangle(Pens.Black, ValueX, ValueY, LRail * scale, RailW * scale)
            'Do Studs
            'Row 1 (Closest to X axis)
            ValueX = 250 + ColXDim * scale / 2 + So * scale - 0.75 * scale + XOffset
            ValueY = 250 - ColYDim * scale / 2 + RailW / 2 * scale - 0.75 * scale + Yoffset
            x = 1.5 * scale
            y = 1.5 * scale

            e.Graphics.DrawEllipse(Pens.Black, ValueX, ValueY, x, y)
            For i = 1 To NumStuds - 1
                ValueX = ValueX + S * scale
                e.Graphics.DrawEllipse(Pens.Black, ValueX, ValueY, x, y)
            Next i

            'Do extra rails in the x face if needed------------------------------------------------
            If RailsInXFace > 2 Then
                ' Inner right rails mirror the left-side inner rails, with ValueX starting at the
                ' column's right face, or at the ColDia edge for round columns.
                Dim InnerRails As Integer = RailsInXFace - 2
                Dim RailSpacing = (ColYDim - RailW) / (InnerRails + 1)
                If ColShape = "Rectangular" Then
                    ValueX = 250 + ColXDim * scale / 2 + XOffset
                Else
                    ValueX = 250 + ColDia * scale / 2 + XOffset
                End If

                'Do the rails, stepping down from the column's top face
                ValueY = 250 - ColYDim / 2 * scale + Yoffset
                For i = 1 To InnerRails
                    ValueY = ValueY + (RailSpacing) * scale
                    e.Graphics.DrawRectangle(Pens.Black, ValueX, ValueY, LRail * scale, RailW * scale)
                Next i

                'Do the studs

                'Row 1 (Closest to X axis)
                ValueY = 250 + ColYDim / 2 * scale - RailW / 2 * scale - 0.75 * scale + Yoffset
                ' As on the left side, stud rows are counted up from the lower rail and land on
                ' the inner rails' centrelines.
                For i = 1 To InnerRails
                    If ColShape = "Rectangular" Then
                        ValueX = 250 + ColXDim * scale / 2 + So * scale - 0.75 * scale + XOffset
                    Else
                        ValueX = 250 + ColDia * scale / 2 + So * scale - 0.75 * scale + XOffset
                    End If
                    ValueY = ValueY - (RailSpacing) * scale
                    x = 1.5 * scale
                    y = 1.5 * scale

                    e.Graphics.DrawEllipse(Pens.Black, ValueX, ValueY, x, y)
                    For k = 1 To NumStuds - 1 'Draw other rows of studs ( eg:2 rows of studs; one top row and one bottom row)
                        ValueX = ValueX + S * scale
                        e.Graphics.DrawEllipse(Pens.Black, ValueX, ValueY, x, y)
                    Next k
                Next i
            End If
        End If

        'Rail Elevation---------------------------------
        Dim DimensionFont As New Font("Times New Roman", 8)
        ' These two objects are created with New and disposed at the very end of the page-two
        ' path, so they are released on every call that draws page two.
        Dim ArrowPen As New Pen(Color.Black, 6)
        ' The elevation heading sits at a fixed y = 750, independent of how far down the plan view
        ' reached.
        yposTop = 750

        Using HeadingFont = New Font("Times New Roman", 10, FontStyle.Bold)
            sMessage = "SHEAR STUD AND RAIL ELEVATION"
            stringSize = e.Graphics.MeasureString(sMessage, HeadingFont)
            e.Graphics.DrawString(sMessage, HeadingFont, Brushes.Black, 425 - stringSize.Width / 2, yposTop)
        End Using

        ' All three named Place values give the same elevation offsets of (75, 775); any other
        ' Place keeps the plan-view offsets.
        If Place = "Interior" Then
            Yoffset = 775
            XOffset = 75
        End If

        If Place = "Edge" Then
            Yoffset = 775
            XOffset = 75
        End If

        If Place = "Corner" Then
            Yoffset = 775
            XOffset = 75
        End If

        ' When DrawRailElevationBoolean is False, the elevation drawing is skipped but the heading
        ' above still prints.
        If DrawRailElevationBoolean Then
            Dim RailBase As Single = 100
            ' StudZone is the slab thickness left between the two covers; SlabT 8 with 0.75 of
            ' cover on each side gives 6.5.
            Dim StudZone As Single = SlabT - TopCover - BotCover
            ' Taking the smaller ratio keeps the rail within 600 units wide and the assembly
            ' within 120 units tall: LRail 40 and StudZone 6.5 give min(15, 18.46) = 15. LRail and
            ' StudZone must both be positive.
            scale = Math.Min(600 / LRail, 120 / StudZone)

            'Draw the Rail
            ValueX = 350 - LRail * scale / 2 + XOffset
            ' The rail is centred about x = 350 + XOffset, with its top edge 150 units below
            ' Yoffset, and it extends downward by RailT * scale.
            ValueY = 250 - RailBase + Yoffset
            e.Graphics.DrawRectangle(Pens.Black, ValueX, ValueY, LRail * scale, RailT * scale)

            'Draw the Stud Stems
            StemHeight = SlabT - RailT - TopCover - BotCover - HeadT
            ' With the StemHeight set just above, rail, stem and head together fill StudZone
            ' exactly: RailT 0.375 and HeadT 0.5 in a 6.5 zone leave a 5.625 stem. Stems rise from
            ' the rail's top edge, the first one centred So from the rail's left end and the rest
            ' S apart.
            ValueX = 350 - LRail * scale / 2 + So * scale - StudDia / 2 * scale + XOffset
            ValueY = 250 - RailBase - StemHeight * scale + Yoffset
            e.Graphics.DrawRectangle(Pens.Black, ValueX, ValueY, StudDia * scale, StemHeight * scale)
            For i = 1 To NumStuds - 1
                ValueX = ValueX + S * scale
                e.Graphics.DrawRectangle(Pens.Black, ValueX, ValueY, StudDia * scale, StemHeight * scale)
            Next i

            'Draw the Stud Heads
            ValueX = 350 - LRail * scale / 2 + So * scale - HeadDia / 2 * scale + XOffset
            ' Heads sit on top of the stems, HeadDia wide, HeadT tall and centred on the same stud
            ' lines.
            ValueY = 250 - RailBase - StemHeight * scale - HeadT * scale + Yoffset
            e.Graphics.DrawRectangle(Pens.Black, ValueX, ValueY, HeadDia * scale, HeadT * scale)
            For i = 1 To NumStuds - 1
                ValueX = ValueX + S * scale
                e.Graphics.DrawRectangle(Pens.Black, ValueX, ValueY, HeadDia * scale, HeadT * scale)
            Next i

            'Rail Length Dimension
            ArrowPen.StartCap = LineCap.ArrowAnchor
            ' ArrowPen's StartCap puts an arrowhead at the start of each short 6-unit line, so a
            ' line drawn from a rail end inward gets its arrow at that end. The thin line between
            ' the two arrows is the dimension line, 75 units below the rail top. The cap stays set
            ' for the later dimensions.
            ValueX = 350 + LRail * scale / 2 + XOffset
            ValueY = 250 - RailBase + 75 + Yoffset
            e.Graphics.DrawLine(ArrowPen, ValueX, ValueY, ValueX - 6, ValueY)
            ValueX = 350 - LRail * scale / 2 + XOffset
            e.Graphics.DrawLine(ArrowPen, ValueX, ValueY, ValueX + 6, ValueY)
            e.Graphics.DrawLine(Pens.Black, ValueX, ValueY, ValueX + LRail * scale, ValueY)
            ' When LRailMinControls is set, the label adds the minimum-length note, matching the
            ' note under section 2 on page one.
            If Not LRailMinControls Then
                sMessage = FormatNumber(LRail, 3) & " in."
            Else
                sMessage = FormatNumber(LRail, 3) & " in. (Controlled by ACI 318-19 18.14.5.3 Min.)"
            End If
            stringSize = e.Graphics.MeasureString(sMessage, DimensionFont)
            e.Graphics.DrawString(sMessage, DimensionFont, Brushes.Black, 350 - stringSize.Width / 2 + XOffset, ValueY - 15)

            'Assembly Height Dimension
            ValueX = 350 - LRail / 2 * scale - 10 + XOffset
            ValueY = 250 - RailBase + RailT * scale + Yoffset
            e.Graphics.DrawLine(ArrowPen, ValueX - 5, ValueY, ValueX - 5, ValueY - 6)
            ValueY = ValueY - RailT * scale - StemHeight * scale - HeadT * scale
            e.Graphics.DrawLine(ArrowPen, ValueX - 5, ValueY, ValueX - 5, ValueY + 6)
            e.Graphics.DrawLine(Pens.Black, ValueX - 5, ValueY, ValueX - 5, ValueY + (StemHeight + HeadT + RailT) * scale)
            sMessage = FormatNumber(StudZone, 2) & " in."
            stringSize = e.Graphics.MeasureString(sMessage, DimensionFont)
            e.Graphics.DrawString(sMessage, DimensionFont, Brushes.Black, ValueX + 5, 250 - RailBase - RailT * scale - StemHeight / 2 * scale + Yoffset)

            'So Dimension
            ValueX = 350 - LRail * scale / 2 + So * scale + XOffset
            ' The So dimension sits 50 units below the rail top and runs from the rail's left end
            ' to the first stud's centre; its label is centred over it, 25 units higher.
            ValueY = 250 - RailBase + 50 + Yoffset
            e.Graphics.DrawLine(ArrowPen, ValueX, ValueY, ValueX - 6, ValueY)
            ValueX = 350 - LRail * scale / 2 + XOffset
            e.Graphics.DrawLine(ArrowPen, ValueX, ValueY, ValueX + 6, ValueY)
            e.Graphics.DrawLine(Pens.Black, ValueX, ValueY, ValueX + So * scale, ValueY)
            sMessage = "So= " & FormatNumber(So, 3) & " in."
            stringSize = e.Graphics.MeasureString(sMessage, DimensionFont)
            ValueX = ValueX + So / 2 * scale - stringSize.Width / 2
            e.Graphics.DrawString(sMessage, DimensionFont, Brushes.Black, ValueX, ValueY - 25)

            'S Dimension
            ValueX = 350 - LRail * scale / 2 + So * scale + 3 * S * scale + XOffset
            ' The typical S dimension spans So + 2S to So + 3S along the rail, the third and
            ' fourth stud lines; with So 3 and S 4 that is 11 to 15 from the rail's left end.
            ValueY = 250 - RailBase + 50 + Yoffset
            e.Graphics.DrawLine(ArrowPen, ValueX, ValueY, ValueX - 6, ValueY)
            ValueX = 350 - LRail * scale / 2 + So * scale + 2 * S * scale + XOffset
            e.Graphics.DrawLine(ArrowPen, ValueX, ValueY, ValueX + 6, ValueY)
            e.Graphics.DrawLine(Pens.Black, 350 - LRail * scale / 2 + So * scale + 2 * S * scale + XOffset, ValueY, 350 - LRail * scale / 2 + So * scale + 3 * S * scale + XOffset, ValueY)
            sMessage = "S= " & FormatNumber(S, 3) & " in. - Typ."
            stringSize = e.Graphics.MeasureString(sMessage, DimensionFont)
            ValueX = 350 - LRail * scale / 2 + So * scale + 2.5 * S * scale - stringSize.Width / 2 + XOffset
            e.Graphics.DrawString(sMessage, DimensionFont, Brushes.Black, ValueX, ValueY - 25)

            'Head Diameter Dimension
            ValueX = 350 - LRail * scale / 2 + So * scale + (NumStuds - 1) * S * scale - HeadDia / 2 * scale + XOffset
            ' The head diameter is dimensioned at the last stud, (NumStuds - 1) * S past the
            ' first, just above the top of the assembly, with the line extended 20 units beyond
            ' each arrow.
            ValueY = 250 - RailBase - StudZone * scale - 5 + Yoffset
            e.Graphics.DrawLine(ArrowPen, ValueX, ValueY, ValueX - 6, ValueY)
            e.Graphics.DrawLine(ArrowPen, ValueX + HeadDia * scale, ValueY, ValueX + HeadDia * scale + 6, ValueY)
            e.Graphics.DrawLine(Pens.Black, ValueX - 20, ValueY, ValueX + HeadDia * scale + 20, ValueY)
            sMessage = FormatNumber(HeadDia, 3) & " in. "
            stringSize = e.Graphics.MeasureString(sMessage, DimensionFont)
            ValueX = ValueX + HeadDia / 2 * scale - stringSize.Width / 2
            ValueY = ValueY - 20
            e.Graphics.DrawString(sMessage, DimensionFont, Brushes.Black, ValueX, ValueY)

            'Stud Diameter Dimension
            ValueX = 350 - LRail * scale / 2 + So * scale + (NumStuds - 1) * S * scale - StudDia / 2 * scale + XOffset
            ' The stud diameter is dimensioned at the same last stud at half the assembly height,
            ' with its label placed 15 units to the right of the stem.
            ValueY = 250 - RailBase - StudZone * scale / 2 - 5 + Yoffset
            e.Graphics.DrawLine(ArrowPen, ValueX, ValueY, ValueX - 6, ValueY)
            e.Graphics.DrawLine(ArrowPen, ValueX + StudDia * scale, ValueY, ValueX + StudDia * scale + 6, ValueY)
            e.Graphics.DrawLine(Pens.Black, ValueX - 20, ValueY, ValueX + StudDia * scale + 20, ValueY)
            ' Only these four diameters get a fraction label. Any other StudDia leaves sMessage
            ' holding the head-diameter text set above. The exact equality works because all four
            ' values are exact binary fractions.
            If StudDia = 0.375 Then sMessage = "3/8"""
            If StudDia = 0.5 Then sMessage = "1/2"""
            If StudDia = 0.625 Then sMessage = "5/8"""
            If StudDia = 0.75 Then sMessage = "3/4"""
            stringSize = e.Graphics.MeasureString(sMessage, DimensionFont)
            ValueX = ValueX + StudDia * scale + 15
            ValueY = ValueY - 15
            e.Graphics.DrawString(sMessage, DimensionFont, Brushes.Black, ValueX, ValueY)
        End If

        ' Page two finishes the job: with HasMorePages False, the framework makes no further
        ' calls.
        e.HasMorePages = False
        ' Page is reset here, and where a job stops after page one, so each job starts at page one.
        Page = 0
        ' All three objects created with New on this path are released here; the fonts in Using
        ' blocks have already been disposed.
        StandardFont.Dispose()
        DimensionFont.Dispose()
        ArrowPen.Dispose()
    End Sub
End Class
