' Paints a plan view of a column, with its rails and stud rows, into PictureBoxPlanView, but only
' while DrawPlanViewBoolean is True. Every shape is placed relative to the fixed pixel point
' (250,250). The column is drawn centred there, at a Scale chosen from Lx2 or Ly2 so that span
' maps to a fixed pixel length. Each rail is a RailW by LRail rectangle set against a column face,
' with a row of 1.5-unit stud circles along it. Place decides which faces get rails and whether
' border lines are drawn, and RailsInYFace and RailsInXFace add evenly spaced inner rails. All
' inputs are form-level values that must be set before the box repaints, and the circular branch
' writes ColXDim and ColYDim back.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '-------------------------------------------------------------------------------------------------------
    ' Draw Plan View
    '-------------------------------------------------------------------------------------------------------

    Private Sub PictureBoxPlanView_Paint(sender As Object, e As PaintEventArgs) Handles PictureBoxPlanView.Paint
        ' DrawingFont is created before the flag test and disposed at the very end, so it is
        ' released whether or not anything is drawn.
        Dim DrawingFont As New Font("Times New Roman", 8)
        Dim Scale, XIncrement, YIncrement, RailSpacing As Single
        Dim RowIndex, InnerRails, Index As Integer
        Dim sMessage As String
        Dim TextSize As New SizeF

        'Draw the plan view
        If DrawPlanViewBoolean = True Then

            'See if the shape is rectangular or circular and draw the column
            If ColShape = "Rectangular" Then
                ' Scale converts model units to pixels from the larger span. For example, an
                ' interior column with Ly2 = 100, Lx2 = 80 and ColYDim = 16 gives 350 / 116 ≈
                ' 3.02. A corner column with the same spans gives 350 / 200 = 1.75, because the
                ' span is doubled instead of adding the column size.
                If Place <> "Corner" Then
                    If Ly2 >= Lx2 Then Scale = 350.0! / (Ly2 + ColYDim) Else Scale = 350.0! / (Lx2 + ColXDim) 'Interior and edge columns use a reference axis in the center of the column
                Else
                    If Ly2 >= Lx2 Then Scale = 350.0! / (2.0! * Ly2) Else Scale = 350.0! / (2.0! * Lx2)
                End If
                ' Subtracting half the scaled size centres the column on (250,250). For example,
                ' ColXDim = 12 at Scale = 3 gives a left edge of 232 and a width of 36, so the
                ' column spans 232 to 268.
                XIncrement = (250.0! - (ColXDim * Scale) / 2.0!)
                YIncrement = (250.0! - (ColYDim * Scale) / 2.0!)
                e.Graphics.FillRectangle(Brushes.White, XIncrement, YIncrement, ColXDim * Scale, ColYDim * Scale)
                e.Graphics.DrawRectangle(Pens.Black, XIncrement, YIncrement, ColXDim * Scale, ColYDim * Scale)

                'Draw axes
                e.Graphics.DrawLine(Pens.Black, 235, 250, 265, 250)
                ' The two 30-pixel strokes cross at (250,250), the origin every later coordinate
                ' is built from, and the X and Y labels sit just right of and above them.
                e.Graphics.DrawLine(Pens.Black, 250, 235, 250, 265)

                e.Graphics.DrawString("X", DrawingFont, Brushes.Black, 265, 243)
                e.Graphics.DrawString("Y", DrawingFont, Brushes.Black, 244, 218)

                ' For an edge column, one horizontal line is drawn 20 pixels above the column's
                ' top face, across the full 500-pixel width.
                If Place = "Edge" Then
                    XIncrement = 0
                    YIncrement = 250.0! - (ColYDim * Scale) / 2.0! - 20
                    e.Graphics.DrawLine(Pens.Black, XIncrement, YIncrement, 500, YIncrement)
                End If

                ' For a corner column, two lines start 20 pixels above and 20 pixels left of the
                ' column and run to the right and bottom limits at 500, closing off the top and
                ' left sides.
                If Place = "Corner" Then
                    XIncrement = 250.0! - (ColXDim * Scale) / 2.0! - 20
                    YIncrement = 250.0! - (ColYDim * Scale) / 2.0! - 20
                    e.Graphics.DrawLine(Pens.Black, XIncrement, YIncrement, 500, YIncrement)
                    e.Graphics.DrawLine(Pens.Black, XIncrement, YIncrement, XIncrement, 500)
                End If

            Else 'Circular
                ' ColXDim and ColYDim are overwritten with a square of 0.78 times the diameter, so
                ' every rail placement below, and any later reader of these fields, uses that
                ' square. For example, ColDia = 20 makes both 15.6.
                ColXDim = 0.78 * ColDia
                ColYDim = ColXDim
                If Place <> "Corner" Then
                    ' The circular scale uses only Lx2 and ignores Ly2. For example, Lx2 = 95
                    ' gives Scale = 5 for edge and interior columns and 2.5 for a corner.
                    Scale = 475.0! / Lx2
                Else
                    Scale = 475.0! / (2.0! * Lx2)
                End If
                ' The ellipse's bounding square is ColDia * Scale wide and centred on (250,250),
                ' so it draws a circle of the full diameter.
                XIncrement = (250.0! - (ColDia * Scale) / 2.0!)
                YIncrement = (250.0! - (ColDia * Scale) / 2.0!)
                e.Graphics.FillEllipse(Brushes.White, XIncrement, YIncrement, ColDia * Scale, ColDia * Scale)
                e.Graphics.DrawEllipse(Pens.Black, XIncrement, YIncrement, ColDia * Scale, ColDia * Scale)

                'Draw axes
                e.Graphics.DrawLine(Pens.Black, 235, 250, 265, 250)
                e.Graphics.DrawLine(Pens.Black, 250, 235, 250, 265)

                e.Graphics.DrawString("X", DrawingFont, Brushes.Black, 265, 243)
                e.Graphics.DrawString("Y", DrawingFont, Brushes.Black, 244, 218)

                If Place = "Edge" Then
                    XIncrement = 0
                    YIncrement = 250.0! - (ColYDim * Scale) / 2.0! - 20
                    e.Graphics.DrawLine(Pens.Black, XIncrement, YIncrement, 500, YIncrement)
                End If

                If Place = "Corner" Then
                    XIncrement = 250.0! - (ColXDim * Scale) / 2.0! - 20
                    YIncrement = 250.0! - (ColYDim * Scale) / 2.0! - 20
                    e.Graphics.DrawLine(Pens.Black, XIncrement, YIncrement, 500, YIncrement)
                    e.Graphics.DrawLine(Pens.Black, XIncrement, YIncrement, XIncrement, 500)
                End If
            End If

            'Draw the seat angles and studs for an interior column
            If Place <> "Interior" Then
            Else
                ' Top-face rails are drawn only for interior columns. Each rail's top edge is
                ' LRail above the column's top face, so its lower end touches that face and its
                ' left edge is flush with the left face.
                XIncrement = 250.0! - (ColXDim * Scale) / 2.0!
                YIncrement = 250.0! - (ColYDim / 2.0!) * Scale - LRail * Scale
                e.Graphics.DrawRectangle(Pens.Black, XIncrement, YIncrement, RailW * Scale, LRail * Scale)
                ' Shifting left by (1.5 - RailW) / 2 centres the 1.5-unit circle on the rail. For
                ' example, RailW = 1 moves the circle 0.25 units left, which puts its centre at
                ' the rail's midline.
                XIncrement = 250.0! - (ColXDim * Scale) / 2.0! - ((1.5 - RailW) / 2.0) * Scale 'Add stud spacing for out-of-plane direction
                ' The 0.75 is half the circle's 1.5-unit diameter, so the first stud's centre sits
                ' exactly So above the column face.
                YIncrement = 250.0! - (ColYDim * Scale) / 2.0! - So * Scale - 0.75 * Scale
                x = 1.5 * Scale
                y = 1.5 * Scale
                e.Graphics.DrawEllipse(Pens.Black, XIncrement, YIncrement, x, y)
                ' Each pass moves S further away from the column. The first circle is drawn before
                ' the loop, so a NumStuds of 1 or less yields a single stud.
                For RowIndex = 1 To (NumStuds - 1)
                    YIncrement = YIncrement - S * Scale
                    e.Graphics.DrawEllipse(Pens.Black, XIncrement, YIncrement, x, y)
                Next

                ' This rail is placed RailW in from the right face, so its right edge is flush
                ' with the column's right side, mirroring the left rail.
                XIncrement = 250.0! + (ColXDim * Scale) / 2.0! - RailW * Scale
                YIncrement = 250.0! - (ColYDim / 2.0!) * Scale - LRail * Scale
                e.Graphics.DrawRectangle(Pens.Black, XIncrement, YIncrement, RailW * Scale, LRail * Scale)
                XIncrement = 250.0! + (ColXDim * Scale) / 2.0! - RailW * Scale - ((1.5 - RailW) / 2.0) * Scale 'Add stud spacing for out-of-plane direction
                YIncrement = 250.0! - (ColYDim * Scale) / 2.0! - So * Scale - 0.75 * Scale
                x = 1.5 * Scale
                y = 1.5 * Scale
                e.Graphics.DrawEllipse(Pens.Black, XIncrement, YIncrement, x, y)
                For RowIndex = 1 To (NumStuds - 1)
                    YIncrement = YIncrement - S * Scale
                    e.Graphics.DrawEllipse(Pens.Black, XIncrement, YIncrement, x, y)
                Next

                If RailsInYFace > 2 Then
                    InnerRails = RailsInYFace - 2
                    ' RailSpacing is the spacing between rail left edges. For example, ColXDim = 16,
                    ' RailW = 1 and 4 rails give 2 inner rails, with RailSpacing = 15 / 3 = 5, at 5
                    ' and 10 units from the left face.
                    RailSpacing = (ColXDim - RailW) / (InnerRails + 1)
                    ' Inner rails start from the column's left face and advance by RailSpacing
                    ' each, so the last inner rail stops one spacing short of the right corner
                    ' rail.
                    XIncrement = 250.0! - (ColXDim * Scale) / 2.0!
                    For Index = 1 To InnerRails
                        XIncrement = XIncrement + RailSpacing * Scale
                        ' For circular columns the inner rails are measured from half of ColDia,
                        ' while the corner rails use the reduced ColYDim, so the two sets can sit
                        ' at different heights.
                        If ColShape = "Rectangular" Then
                            YIncrement = 250.0! - (ColYDim / 2.0!) * Scale - LRail * Scale
                        Else
                            YIncrement = 250.0! - (ColDia / 2.0!) * Scale - LRail * Scale
                        End If
                        e.Graphics.DrawRectangle(Pens.Black, XIncrement, YIncrement, RailW * Scale, LRail * Scale)
                    Next

                    ' The stud columns use the same RailSpacing steps as the rails, starting from
                    ' the stud offset of the left corner rail.
                    XIncrement = 250.0! - (ColXDim * Scale) / 2.0! - ((1.5 - RailW) / 2.0) * Scale 'Add stud spacing for out-of-plane direction
                    For Index = 1 To InnerRails
                        XIncrement = XIncrement + RailSpacing * Scale
                        If ColShape = "Rectangular" Then
                            YIncrement = 250.0! - (ColYDim * Scale) / 2.0! - So * Scale - 0.75 * Scale
                        Else
                            YIncrement = 250.0! - (ColDia * Scale) / 2.0! - So * Scale - 0.75 * Scale
                        End If
                        x = 1.5 * Scale
                        y = 1.5 * Scale
                        e.Graphics.DrawEllipse(Pens.Black, XIncrement, YIncrement, x, y)
                        For RowIndex = 1 To (NumStuds - 1)
                            YIncrement = YIncrement - S * Scale
                            e.Graphics.DrawEllipse(Pens.Black, XIncrement, YIncrement, x, y)
                        Next
                    Next
                End If
            End If

            ' The bottom face is drawn for every Place. The expression reduces to 250 + (ColYDim /
            ' 2) * Scale, so the rail hangs down from the column's bottom face.
            XIncrement = 250.0! - (ColXDim * Scale) / 2.0!
            YIncrement = 250.0! - (ColYDim / 2.0!) * Scale - LRail * Scale + LRail * Scale + ColYDim * Scale
            e.Graphics.DrawRectangle(Pens.Black, XIncrement, YIncrement, RailW * Scale, LRail * Scale)
            XIncrement = 250.0! - (ColXDim * Scale) / 2.0! - ((1.5 - RailW) / 2.0) * Scale 'Add stud spacing for out-of-plane direction
            ' Taking the top-face stud position and adding LRail plus the column depth puts the
            ' first stud's centre LRail - So below the bottom face. Each pass then steps S back
            ' toward the column. For example, LRail = 10 and So = 2 put the first stud 8 units
            ' below the face.
            YIncrement = 250.0! - (ColYDim * Scale) / 2.0! - So * Scale - 0.75 * Scale + LRail * Scale + ColYDim * Scale
            x = 1.5 * Scale
            y = 1.5 * Scale
            e.Graphics.DrawEllipse(Pens.Black, XIncrement, YIncrement, x, y)
            For RowIndex = 1 To (NumStuds - 1)
                YIncrement = YIncrement - S * Scale
                e.Graphics.DrawEllipse(Pens.Black, XIncrement, YIncrement, x, y)
            Next

            ' As on the top face, the right-hand bottom rail is set RailW in from the right face.
            XIncrement = 250.0! + (ColXDim * Scale) / 2.0! - RailW * Scale
            YIncrement = 250.0! - (ColYDim / 2.0!) * Scale - LRail * Scale + LRail * Scale + ColYDim * Scale
            e.Graphics.DrawRectangle(Pens.Black, XIncrement, YIncrement, RailW * Scale, LRail * Scale)
            XIncrement = 250.0! + (ColXDim * Scale) / 2.0! - RailW * Scale - ((1.5 - RailW) / 2.0) * Scale 'Add stud spacing for out-of-plane direction
            YIncrement = 250.0! - (ColYDim * Scale) / 2.0! - So * Scale - 0.75 * Scale + LRail * Scale + ColYDim * Scale
            x = 1.5 * Scale
            y = 1.5 * Scale
            e.Graphics.DrawEllipse(Pens.Black, XIncrement, YIncrement, x, y)
            For RowIndex = 1 To (NumStuds - 1)
                YIncrement = YIncrement - S * Scale
                e.Graphics.DrawEllipse(Pens.Black, XIncrement, YIncrement, x, y)
            Next

            If RailsInYFace > 2 Then
                InnerRails = RailsInYFace - 2
                RailSpacing = (ColXDim - RailW) / (InnerRails + 1)
                XIncrement = 250.0! - (ColXDim * Scale) / 2.0!
                For Index = 1 To InnerRails
                    XIncrement = XIncrement + RailSpacing * Scale
                    If ColShape = "Rectangular" Then
                        YIncrement = 250.0! - (ColYDim / 2.0!) * Scale - LRail * Scale + LRail * Scale + ColYDim * Scale
                    Else
                        ' For circular columns, adding ColDia here, instead of ColYDim, mirrors
                        ' these rails about the full circle rather than about the reduced square.
                        YIncrement = 250.0! - (ColDia / 2.0!) * Scale - LRail * Scale + LRail * Scale + ColDia * Scale
                    End If
                    e.Graphics.DrawRectangle(Pens.Black, XIncrement, YIncrement, RailW * Scale, LRail * Scale)
                Next

                XIncrement = 250.0! - (ColXDim * Scale) / 2.0! - ((1.5 - RailW) / 2.0) * Scale 'Add stud spacing for out-of-plane direction
                For Index = 1 To InnerRails
                    XIncrement = XIncrement + RailSpacing * Scale
                    If ColShape = "Rectangular" Then
                        YIncrement = 250.0! - (ColYDim * Scale) / 2.0! - So * Scale - 0.75 * Scale + LRail * Scale + ColYDim * Scale
                    Else
                        YIncrement = 250.0! - (ColDia * Scale) / 2.0! - So * Scale - 0.75 * Scale + LRail * Scale + ColDia * Scale
                    End If
                    x = 1.5 * Scale
                    y = 1.5 * Scale
                    e.Graphics.DrawEllipse(Pens.Black, XIncrement, YIncrement, x, y)
                    For RowIndex = 1 To (NumStuds - 1)
                        YIncrement = YIncrement - S * Scale
                        e.Graphics.DrawEllipse(Pens.Black, XIncrement, YIncrement, x, y)
                    Next
                Next
            End If

            ' The left face is skipped only for corner columns.
            If Place = "Corner" Then
            Else
                ' Left-face rails lie horizontally, LRail long and RailW deep, and end against the
                ' column's left face. This first one has its lower edge on the bottom face.
                XIncrement = 250.0! - (ColXDim * Scale) / 2.0! - LRail * Scale
                YIncrement = 250.0! + (ColYDim / 2.0!) * Scale - RailW * Scale
                e.Graphics.DrawRectangle(Pens.Black, XIncrement, YIncrement, LRail * Scale, RailW * Scale)
                ' Here the first stud's centre is So in from the rail's outer end, and studs step
                ' by S toward the column. The vertical offset centres each circle on the rail's
                ' depth.
                XIncrement = 250.0! - (ColXDim * Scale) / 2.0! - LRail * Scale + So * Scale - 0.75 * Scale
                YIncrement = 250.0! + (ColYDim * Scale) / 2.0! - RailW * Scale - ((1.5 - RailW) / 2.0) * Scale 'Add stud spacing for out-of-plane direction
                x = 1.5 * Scale
                y = 1.5 * Scale
                e.Graphics.DrawEllipse(Pens.Black, XIncrement, YIncrement, x, y)
                For RowIndex = 1 To (NumStuds - 1)
                    XIncrement = XIncrement + S * Scale
                    e.Graphics.DrawEllipse(Pens.Black, XIncrement, YIncrement, x, y)
                Next

                XIncrement = 250.0! - (ColXDim * Scale) / 2.0! - LRail * Scale
                ' The second left-face rail has its top edge on the column's top face, and its
                ' studs are centred RailW / 2 below that face.
                YIncrement = 250.0! - (ColYDim / 2.0!) * Scale
                e.Graphics.DrawRectangle(Pens.Black, XIncrement, YIncrement, LRail * Scale, RailW * Scale)
                XIncrement = 250.0! - (ColXDim * Scale) / 2.0! - LRail * Scale + So * Scale - 0.75 * Scale
                YIncrement = 250.0! - (ColYDim * Scale) / 2.0! + RailW / 2.0! * Scale - 0.75 * Scale
                x = 1.5 * Scale
                y = 1.5 * Scale
                e.Graphics.DrawEllipse(Pens.Black, XIncrement, YIncrement, x, y)
                For RowIndex = 1 To (NumStuds - 1)
                    XIncrement = XIncrement + S * Scale
                    e.Graphics.DrawEllipse(Pens.Black, XIncrement, YIncrement, x, y)
                Next

                If RailsInXFace > 2 Then
                    InnerRails = RailsInXFace - 2
                    ' Rails on the left and right faces are spread over ColYDim, so the spacing
                    ' follows the same formula as the top and bottom faces but uses the other
                    ' dimension.
                    RailSpacing = (ColYDim - RailW) / (InnerRails + 1)
                    If ColShape = "Rectangular" Then
                        XIncrement = 250.0! - (ColXDim * Scale) / 2.0! - LRail * Scale
                    Else
                        XIncrement = 250.0! - (ColDia * Scale) / 2.0! - LRail * Scale
                    End If
                    ' The rails step down from the column's top face.
                    YIncrement = 250.0! - (ColYDim / 2.0!) * Scale
                    For Index = 1 To InnerRails
                        YIncrement = YIncrement + RailSpacing * Scale
                        e.Graphics.DrawRectangle(Pens.Black, XIncrement, YIncrement, LRail * Scale, RailW * Scale)
                    Next

                    ' Stud rows for the inner rails restart from the bottom rail's centre and step
                    ' upward by RailSpacing.
                    YIncrement = 250.0! + (ColYDim / 2.0!) * Scale - RailW / 2.0! * Scale - 0.75 * Scale
                    ' Rails are counted down from the top and studs up from the bottom, yet each
                    ' stud row still lands on a rail centre, because ColYDim equals (InnerRails +
                    ' 1) * RailSpacing + RailW. For example, ColYDim = 16, RailW = 1 and 2 inner
                    ' rails give rail centres at 5.5 and 10.5 below the top face, and the stud
                    ' rows fall on those same two lines.
                    For Index = 1 To InnerRails
                        If ColShape = "Rectangular" Then
                            ' X is reset on every row because the inner loop below advances it by
                            ' S for each stud.
                            XIncrement = 250.0! - (ColXDim * Scale) / 2.0! - LRail * Scale + So * Scale - 0.75 * Scale
                        Else
                            XIncrement = 250.0! - (ColDia * Scale) / 2.0! - LRail * Scale + So * Scale - 0.75 * Scale
                        End If
                        ' The step comes before the draw, so the first inner stud row is already
                        ' one spacing above the bottom rail's row rather than on top of it.
                        YIncrement = YIncrement - RailSpacing * Scale
                        x = 1.5 * Scale
                        y = 1.5 * Scale
                        e.Graphics.DrawEllipse(Pens.Black, XIncrement, YIncrement, x, y)
                        For RowIndex = 1 To (NumStuds - 1)
                            XIncrement = XIncrement + S * Scale
                            e.Graphics.DrawEllipse(Pens.Black, XIncrement, YIncrement, x, y)
                        Next
                    Next
                End If
            End If

            ' The right face is drawn for every Place. Its rails begin at the column's right face
            ' and extend outward, and the first stud's centre is So out from that face, with later
            ' studs stepping S further out.
            XIncrement = 250.0! + (ColXDim * Scale) / 2.0!
            YIncrement = 250.0! + (ColYDim / 2.0!) * Scale - RailW * Scale
            e.Graphics.DrawRectangle(Pens.Black, XIncrement, YIncrement, LRail * Scale, RailW * Scale)
            XIncrement = 250.0! + (ColXDim * Scale) / 2.0! + So * Scale - 0.75 * Scale
            YIncrement = 250.0! + (ColYDim * Scale) / 2.0! - RailW * Scale - ((1.5 - RailW) / 2.0) * Scale 'Add stud spacing for out-of-plane direction
            x = 1.5 * Scale
            y = 1.5 * Scale
            e.Graphics.DrawEllipse(Pens.Black, XIncrement, YIncrement, x, y)
            For RowIndex = 1 To (NumStuds - 1)
                XIncrement = XIncrement + S * Scale
                e.Graphics.DrawEllipse(Pens.Black, XIncrement, YIncrement, x, y)
            Next

            ' This upper rail of the right face has its top edge on the column's top face,
            ' matching the upper left-face rail.
            XIncrement = 250.0! + (ColXDim * Scale) / 2.0!
            YIncrement = 250.0! - (ColYDim / 2.0!) * Scale
            e.Graphics.DrawRectangle(Pens.Black, XIncrement, YIncrement, LRail * Scale, RailW * Scale)
            XIncrement = 250.0! + (ColXDim * Scale) / 2.0! + So * Scale - 0.75 * Scale
            YIncrement = 250.0! - (ColYDim * Scale) / 2.0! + RailW / 2.0! * Scale - 0.75 * Scale
            x = 1.5 * Scale
            y = 1.5 * Scale
            e.Graphics.DrawEllipse(Pens.Black, XIncrement, YIncrement, x, y)
            For RowIndex = 1 To (NumStuds - 1)
                XIncrement = XIncrement + S * Scale
                e.Graphics.DrawEllipse(Pens.Black, XIncrement, YIncrement, x, y)
            Next

            ' Inner rails on the right face mirror the left face, with X taken from the right
            ' face, using ColDia for circular columns.
            If RailsInXFace > 2 Then
                InnerRails = RailsInXFace - 2
                RailSpacing = (ColYDim - RailW) / (InnerRails + 1)
                If ColShape = "Rectangular" Then
                    XIncrement = 250.0! + (ColXDim * Scale) / 2.0!
                Else
                    XIncrement = 250.0! + (ColDia * Scale) / 2.0!
                End If
                ' The right-face inner rails also step down from the column's top face.
                YIncrement = 250.0! - (ColYDim / 2.0!) * Scale
                For Index = 1 To InnerRails
                    YIncrement = YIncrement + RailSpacing * Scale
                    e.Graphics.DrawRectangle(Pens.Black, XIncrement, YIncrement, LRail * Scale, RailW * Scale)
                Next

                ' As on the left face, inner stud rows start at the bottom rail's centre and move
                ' up by RailSpacing.
                YIncrement = 250.0! + (ColYDim / 2.0!) * Scale - RailW / 2.0! * Scale - 0.75 * Scale
                ' X is reset on every row for the same reason as on the left face, since each stud
                ' in the row advances it by S.
                For Index = 1 To InnerRails
                    If ColShape = "Rectangular" Then
                        XIncrement = 250.0! + (ColXDim * Scale) / 2.0! + So * Scale - 0.75 * Scale
                    Else
                        XIncrement = 250.0! + (ColDia * Scale) / 2.0! + So * Scale - 0.75 * Scale
                    End If
                    YIncrement = YIncrement - RailSpacing * Scale
                    x = 1.5 * Scale
                    y = 1.5 * Scale
                    e.Graphics.DrawEllipse(Pens.Black, XIncrement, YIncrement, x, y)
                    For RowIndex = 1 To (NumStuds - 1)
                        XIncrement = XIncrement + S * Scale
                        e.Graphics.DrawEllipse(Pens.Black, XIncrement, YIncrement, x, y)
                    Next
                Next
            End If

            ' TitleFont is created only when the view is drawn, and the Finally block below
            ' releases it.
            Dim TitleFont As New Font("Times New Roman", 10, FontStyle.Bold)

            Try
                sMessage = "PLAN VIEW"
                TextSize = e.Graphics.MeasureString(sMessage, TitleFont)
                ' The title is drawn at the picture box's top-left corner, clear of the column,
                ' which is centred at (250,250).
                e.Graphics.DrawString(sMessage, TitleFont, Brushes.Black, 0, 0)

            Finally
                ' Disposing in Finally releases the title font even if measuring or drawing the
                ' string throws.
                If Not TitleFont Is Nothing Then TitleFont.Dispose()
            End Try
        End If
        ' DrawingFont is disposed here, after the flag's If block, so it is released on both the
        ' drawn and the not-drawn paths.
        DrawingFont.Dispose()
    End Sub

End Class
