Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '-------------------------------------------------------------------------------------------------------
    ' Shear stud rail design to ACI 318-19 and ACI 421.1R-08. Inches, kips and in-k; stresses in ksi.
    '-------------------------------------------------------------------------------------------------------

    Private Sub CalcRectProps()
        CalcRectSect1Props(Lx1, Ly1, Bo1, Ac1, GammaVx1, GammaVy1, Ix1, Iy1, x1, y1)
        DesignStudRails()
    End Sub

    Private Sub CalcRoundProps()
        ' Also leaves the equivalent square in ColXDim and ColYDim, which the rails and section 2 use.
        CalcRoundSect1Props(Lx1, Ly1, Bo1, Ac1, GammaVx1, GammaVy1, Ix1, Iy1, x1, y1)
        DesignStudRails()
    End Sub

    Private Sub DesignStudRails()
        Dim phi As Single = 0.75
        Dim RootFc As Single = Math.Sqrt(ConcFc)
        Dim BetaP1, x2, y2 As Single

        ' Nothing is drawn until a design is made, and an outcome without studs passes btnCalc's
        ' reinforcement check.
        DrawPlanViewBoolean = False
        DrawRailElevationBoolean = False
        LRailMinControls = False
        AvReqd = 0
        AvProvided = 0

        '---Critical section 1
        CalcAllowStress(EffD, Bo1, BetaP1, ConcFc, Prestress)
        ' Vu acts at the column centre, EccX1 and EccY1 off the section's centroid, so the moment
        ' about the centroidal axes is Mu less Vu times the eccentricity. Stresses are taken on the
        ' inside face.
        Mvx1 = GammaVx1 * (MuX - Vu * EccY1)
        Mvy1 = GammaVy1 * (MuY - Vu * EccX1)
        StressMax1 = Vu / Ac1 + Mvx1 * y1 / Ix1 + Mvy1 * x1 / Iy1

        ' The largest stress that headed studs allow, ACI 318-19 22.6.6.2.
        vnMax = phi * 8 * RootFc / 1000

        ' The same tests as the printed report's.
        If Math.Abs(StressMax1) < StressAllow1 Then
            MessageBox.Show("No Shear Studs Required", "No Shear Studs", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If Math.Abs(StressMax1) > vnMax Then
            MessageBox.Show("The Stress is Too High - Shear Studs Are Not Allowed", "Stress Too High", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        '---Stud layout, ACI 318-19 Table 8.7.7.1.2: the first line d/2 from the column face, the
        ' lines 3d/4 apart, or d/2 where vu passes phi 6 root f'c.
        So = EffD / 2
        If StressMax1 > phi * 6 * RootFc / 1000 Then S = EffD / 2 Else S = 0.75 * EffD

        ' Two corner rails a face, and more where the gap between rails along the face would pass 2d.
        RailsInYFace = Math.Max(2, CInt(Math.Ceiling((ColXDim - RailW) / (2 * EffD))) + 1)
        RailsInXFace = Math.Max(2, CInt(Math.Ceiling((ColYDim - RailW) / (2 * EffD))) + 1)

        ' A face on the slab edge has no rails.
        Select Case Place
            Case "Interior"
                NumRails = 2 * RailsInXFace + 2 * RailsInYFace
            Case "Edge"
                NumRails = 2 * RailsInXFace + RailsInYFace
            Case "Corner"
                NumRails = RailsInXFace + RailsInYFace
        End Select

        ' The stud area that one peripheral line needs (ACI 318-19 22.6.8.2), against the studs of
        ' all the rails on that line. The stud yield strength is 51,000 psi.
        AvReqd = (StressMax1 * 1000 / phi - VcCoeff * RootFc) * Bo1 * S / 51000
        AvProvided = NumRails * StudArea

        If AvReqd > AvProvided Then
            MessageBox.Show("The studs are not enough: a peripheral line needs " & FormatNumber(AvReqd, 3) & " in^2 and the rails give " &
                            FormatNumber(AvProvided, 3) & " in^2. Use a larger stud diameter.", "Reinforcement Short", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        '---Critical section 2, d/2 beyond the outermost stud: studs are added until the stress there
        ' is within phi 2 root f'c (ACI 318-19 22.6.6.1).
        StressAllow2 = phi * 2 * RootFc / 1000
        NumStuds = 1
        Do
            NumStuds = NumStuds + 1
            CalcRectSect2Props(Lx2, Ly2, Bo2, Ac2, GammaVx2, GammaVy2, Ix2, Iy2, x2, y2)
            Mvx2 = GammaVx2 * (MuX - Vu * EccY2)
            Mvy2 = GammaVy2 * (MuY - Vu * EccX2)
            StressMax2 = Vu / Ac2 + Mvx2 * xcy2 / Ix2 + Mvy2 * xcx2 / Iy2
        Loop While StressMax2 > StressAllow2

        ' The rail runs So beyond its outer studs at both ends.
        LRail = 2 * So + (NumStuds - 1) * S

        ' The studs extend at least 4h from the column face (ACI 318-19 18.14.5.3): more studs at the
        ' same spacing lengthen the rail, while the section 2 figures stay those for strength.
        If 4 * SlabT > LRail Then
            LRailMinControls = True
            NumStuds = NumStuds + CInt(Math.Ceiling((4 * SlabT - LRail) / S))
            LRail = 2 * So + (NumStuds - 1) * S
        End If

        lblTotalRails.Text = "Total Rails: " & NumRails
        lblStudsPerRail.Text = "Studs per Rail: " & NumStuds
        lblSo.Text = "So = " & FormatNumber(So, 3) & " in."
        lblSpacingS.Text = "S = " & FormatNumber(S, 3) & " in."
        lblStudDia.Text = "Stud Dia. = " & StudSize & " in."
        lblHeadDia.Text = "Head Dia. = " & HeadDia & " in."
        lblRailLength.Text = "Rail Length = " & FormatNumber(LRail, 3) & " in."
        lblRailW.Text = "Rail Width = " & RailW & " in."
        lblRailT.Text = "Rail Thickness = " & RailT & " in."
        lblHeadT.Text = "Head Thickness = " & HeadT & " in."

        DrawPlanViewBoolean = True
        DrawRailElevationBoolean = True

    End Sub

End Class
