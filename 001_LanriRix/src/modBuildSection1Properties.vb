Module modBuildSection1Properties
    Public Sub CalcRectSect1Props(ByRef Lx1 As Object, ByRef Ly1 As Object, ByRef Bo1 As Object,
                              ByRef Ac1 As Object, ByRef GammaVx1 As Object, ByRef GammaVy1 As Object, ByRef Ix1 As Object, ByRef Iy1 As Object, ByRef x1 As Object, ByRef y1 As Object)

        '**********************************************************************************************************************
        '**********************************************************************************************************************
        'Shear Section Properties for Rectangular Columns
        '**********************************************************************************************************************
        '**********************************************************************************************************************

        '**********************************************************************************************************************
        'Calculates the properties for the critical shear section for column of rectangular shape
        '**********************************************************************************************************************

        '**********************************************************************************************************************
        'Calculates section properties for Interior Connection
        '**********************************************************************************************************************

        If Place = "Interior" Then
            ' Place must match exactly; if no case matches, every output is left unchanged. A 12 x
            ' 12 column with EffD 8 gives Lx1 = Ly1 = 20, Bo1 = 80 and Ac1 = 640.
            Lx1 = ColXDim + EffD
            Ly1 = ColYDim + EffD

            'Calculation of perimeter of critical section
            Bo1 = 2 * Lx1 + 2 * Ly1

            'Calculation of Area of critical section
            Ac1 = Bo1 * EffD

            'Calculation of gamma factors
            x1 = ColXDim / 2 + EffD / 2
            ' x1 and y1 are half the section widths, the distances from its centroid to the faces.
            y1 = ColYDim / 2 + EffD / 2

            ' For a square section both factors are 1 - 1/(1 + 2/3) = 0.4, the same value used for
            ' every round column.
            GammaVx1 = 1 - 1 / (1 + 2 / 3 * (Ly1 / Lx1) ^ 0.5)
            GammaVy1 = 1 - 1 / (1 + 2 / 3 * (Lx1 / Ly1) ^ 0.5)

            'Calculations of section properties of critical section according to ACI 421.1R-08 Appendix A
            Ix1 = 2 * Ly1 ^ 3 * EffD / 12 + 2 * Ly1 * EffD ^ 3 / 12 + 2 * EffD * Lx1 * y1 ^ 2
            Iy1 = 2 * Lx1 ^ 3 * EffD / 12 + 2 * Lx1 * EffD ^ 3 / 12 + 2 * EffD * Ly1 * x1 ^ 2
            EccX1 = 0
            EccY1 = 0

        End If

        '**********************************************************************************************************************
        'Calculates section properties for Edge Connection
        '**********************************************************************************************************************
        'Calculation for reduction factor due to unbalanced moment transfer

        If Place = "Edge" Then
            Lx1 = ColXDim + EffD
            Ly1 = ColYDim + EffD / 2

            'Calculation of perimeter of critical section
            Bo1 = Lx1 + 2 * Ly1

            'Calculation of Area of critical section
            Ac1 = Bo1 * EffD

            'Calculation of gamma factors
            GammaVx1 = 1 - 1 / (1 + 2 / 3 * (Ly1 / Lx1) ^ 0.5)
            GammaVy1 = 1 - 1 / (1 + 2 / 3 * (Lx1 / Ly1) ^ 0.5)
            x1 = Lx1 / 2
            ' y1 = Ly1^2 / Bo1 is the distance from the Lx1 face to the centroid, since each leg
            ' of length Ly1 has its centroid at Ly1 / 2. A 12 x 12 column with EffD 8 gives Ly1
            ' 16, Bo1 52 and y1 about 4.92.
            y1 = 2 * Ly1 ^ 2 / 2 / Bo1

            'Calculations of section properties of critical section according to ACI 421.1R-08 Appendix A
            Ix1 = 2 * Ly1 ^ 3 * EffD / 12 + 2 * Ly1 * EffD ^ 3 / 12 + 2 * EffD * Ly1 * (Ly1 / 2 - y1) ^ 2 + EffD * Lx1 * y1 ^ 2
            Iy1 = Lx1 ^ 3 * EffD / 12 + Lx1 * EffD ^ 3 / 12 + 2 * EffD * Ly1 * x1 ^ 2
            EccX1 = 0
            ' This is the offset between the section centroid and the column centre; in that
            ' example 16 - 4.92 - 6 = 5.08.
            EccY1 = Ly1 - y1 - ColYDim / 2

        End If

        '**********************************************************************************************************************
        'Calculates section properties for Corner Connection
        '**********************************************************************************************************************
        If Place = "Corner" Then
            Lx1 = ColXDim + EffD / 2
            Ly1 = ColYDim + EffD / 2

            'Calculation of perimeter of critical section
            Bo1 = Lx1 + Ly1

            'Calculation of Area of critical section
            Ac1 = Bo1 * EffD

            'Calculation of gamma factors
            GammaVx1 = 1 - 1 / (1 + 2 / 3 * (Ly1 / Lx1) ^ 0.5)
            GammaVy1 = 1 - 1 / (1 + 2 / 3 * (Lx1 / Ly1) ^ 0.5)
            ' The L shape works the same way. Lx1 = Ly1 = 16 gives Bo1 32 and x1 = 4, so EccX1 =
            ' 16 - 4 - 6 = 6.
            x1 = Lx1 ^ 2 / (2 * Bo1)
            y1 = Ly1 ^ 2 / (2 * Bo1)

            'Calculations of section properties of critical section according to ACI 421.1R-08 Appendix A
            Ix1 = 1 / 12 * Ly1 ^ 3 * EffD + 1 / 12 * Ly1 * EffD ^ 3 + EffD * Ly1 * (Ly1 / 2 - y1) ^ 2 + EffD * Lx1 * y1 ^ 2
            Iy1 = 1 / 12 * Lx1 ^ 3 * EffD + 1 / 12 * Lx1 * EffD ^ 3 + EffD * Lx1 * (Lx1 / 2 - x1) ^ 2 + EffD * Ly1 * x1 ^ 2
            EccX1 = Lx1 - x1 - ColXDim / 2
            EccY1 = Ly1 - y1 - ColYDim / 2
        End If

    End Sub

    Public Sub CalcRoundSect1Props(ByRef Lx1 As Object, ByRef Ly1 As Object, ByRef Bo1 As Object,
                               ByRef Ac1 As Object, ByRef GammaVx1 As Object, ByRef GammaVy1 As Object,
                               ByRef Ix1 As Object, ByRef Iy1 As Object,
                               ByRef x1 As Object, ByRef y1 As Object)

        If Place = "Interior" Then
            ' The round column is replaced by a square of equal area, where side squared equals pi
            ' D^2 / 4. D 16 gives a side of about 14.18. This overwrites the shared ColXDim and
            ' ColYDim.
            ColXDim = CSng(ColDia * Math.PI ^ 0.5 / 2)
            ColYDim = ColXDim
            'Calculation of perimeter of critical section
            Bo1 = Math.PI * (ColDia + EffD)
            'Calculation of Area of critical section
            Ac1 = (Bo1) * EffD
            'Calculation of gamma factors
            GammaVx1 = 0.4
            GammaVy1 = 0.4
            'Calculations of section properties of critical section according to ACI 421.1R-08 Appendix A
            Ix1 = Math.PI * EffD * ((ColDia + EffD) / 2) ^ 3 + 1 / 3 * ((ColDia + EffD) / 2 * EffD ^ 3)
            Iy1 = Ix1
            x1 = (ColDia + EffD) / 2
            y1 = x1

            EccX1 = 0
            EccY1 = 0

        Else

            'Calculates section properties for Edge Connection
            'Calculation for reduction factor due to unbalanced moment transfer
            If Place = "Edge" Then
                Dim HalfCircum As Single
                Dim LargeDia As Single
                Dim LesserDia As Single
                Dim ColRad As Single
                Dim IxArc1 As Single
                Dim IxArc2 As Single

                ColXDim = CSng(ColDia * Math.PI ^ 0.5 / 2)
                ColYDim = ColXDim

                CriticalDia = (ColDia + EffD) / 2
                ColRadius = ColDia / 2

                LargeDia = CriticalDia
                LesserDia = ColRadius
                ColRad = ColRadius
                HalfCircum = Math.PI

                ' The section is a semicircle of radius (ColDia + EffD) / 2 plus two legs of
                ' ColDia / 2. D 16 and d 8 give 16 + 12 pi, about 53.7.
                Bo1 = 2 * LesserDia + HalfCircum * LargeDia

                'Calculation of Area of critical section
                Ac1 = Bo1 * EffD

                'Calculation of y1
                'Get the y-dist to the centroid of the critical section
                '1)	Get smaller portions that don't make up the larger semi-circle
                EccY1 = (HalfCircum * LargeDia * EffD * (2 * LargeDia / HalfCircum) - 2 * LesserDia * EffD * (LesserDia / 2)) / Ac1
                ' This equals the critical radius (ColDia + EffD) / 2 minus EccY1.
                y1 = ColDia + EffD / 2 - ColDia / 2 - EccY1

                '	Calculate Ix about the top
                'This requires the parallel axis theorem
                IxArc1 = LargeDia * EffD ^ 3 / 6 + (HalfCircum / 2 - 4 / HalfCircum) * LargeDia ^ 3 * EffD
                Ix1 = IxArc1 + HalfCircum * LargeDia * EffD * (2 * LargeDia / HalfCircum - EccY1) ^ 2 +
       2 * EffD * LesserDia * (LesserDia / 2 + EccY1) ^ 2 + LesserDia * EffD ^ 3 / 6 +
       EffD * LesserDia ^ 3 / 6

                GammaVx1 = 0.4
                GammaVy1 = 0.4


                Dim Cover1 As Single
                Dim Cover2 As Single
                Dim CoreY As Single
                Dim CoreT As Single
                Dim ConcreteCsArea As Single
                Cover1 = 1.5
                Cover2 = Cover1
                CoreT = SlabT - 1.5
                ' LargeDia and LesserDia get new values here, so Bo1, Ac1, EccY1 and Ix1 above
                ' must stay ahead of this line.
                LargeDia = (ColDia + CoreT) / 2
                LesserDia = LargeDia
                ConcreteCsArea = HalfCircum / 2 * (LargeDia * CoreT + LesserDia * CoreT) + ColRad * (CoreT + CoreT)
                x1 = (ColDia + EffD) / 2
                EccX1 = 0
                CoreY = ((HalfCircum * LargeDia * EffD / 2 + ColRad * EffD) * (Cover1 + EffD / 2) +
                    (HalfCircum * LesserDia * EffD / 2 + ColRad * EffD) * (Cover2 + EffD / 2)) / ConcreteCsArea
                IxArc1 = (LargeDia * CoreT ^ 3 / 6 + (HalfCircum / 2 - 4 / HalfCircum) * LargeDia ^ 3 * CoreT) / 2
                IxArc2 = (LesserDia * CoreT ^ 3 / 6 + (HalfCircum / 2 - 4 / HalfCircum) * LesserDia ^ 3 * CoreT) / 2
                Iy1 = IxArc1 + HalfCircum * LargeDia * CoreT / 2 * (2 * LargeDia / HalfCircum - EccX1) ^ 2 +
                       IxArc2 + HalfCircum * LesserDia * CoreT / 2 * (2 * LesserDia / HalfCircum + EccX1) ^ 2 +
                       ColRad * CoreT * (LargeDia - EccX1) ^ 2 +
                       ColRad * CoreT * (LesserDia + EccX1) ^ 2 +
                       (HalfCircum * LargeDia * CoreT / 2 + ColRad * CoreT) * (Cover1 + CoreT / 2 - CoreY) ^ 2 +
                       (HalfCircum * LesserDia * CoreT / 2 + ColRad * CoreT) * (Cover2 + CoreT / 2 - CoreY) ^ 2
            End If

            If Place = "Corner" Then
                ColXDim = CSng(ColDia * Math.PI ^ 0.5 / 2)
                ColYDim = ColXDim


                Dim LargeDia As Single
                Dim LesserDia As Single
                Dim HalfCircum As Single
                Dim x1B As Single
                Dim ColRad As Single

                LargeDia = (ColDia + EffD) / 2
                LesserDia = (ColDia + EffD) / 2

                ColRad = ColDia / 2

                HalfCircum = Math.PI

                ' The section is a quarter arc plus two legs of ColDia / 2. D 16 and d 8 give 6 pi
                ' + 16, about 34.8.
                Bo1 = HalfCircum * LargeDia / 2 + 2 * ColRad

                'Calculation of Area of critical section
                Ac1 = Bo1 * EffD

                'Calculation of y1
                'Get the y-dist to the centroid of the critical section
                '1)	Get smaller portions that don't make up the larger semi-circle


                EccY1 = (LargeDia ^ 2 * EffD + ColRad * EffD * LargeDia - ColRad ^ 2 * EffD / 2) / Ac1
                ' The corner section is symmetric, so both offsets are equal and both inertias are
                ' equal.
                EccX1 = EccY1
                '	Calculate Ix about the top
                'This requires the parallel axis theorem
                x1B = (LargeDia * EffD ^ 3 / 6 + (HalfCircum / 2 - 4 / HalfCircum) * LargeDia ^ 3 * EffD) / 2
                Ix1 = x1B + HalfCircum * EffD * LargeDia / 2 * (2 * LargeDia / HalfCircum - EccY1) ^ 2 +
                      ColRad * EffD * (LargeDia - EccY1) ^ 2 + ColRad * EffD * (ColRad / 2 + EccY1) ^ 2 +
                       ColRad * EffD ^ 3 / 12 + ColRad ^ 3 * EffD / 12
                Iy1 = Ix1
                y1 = ColDia + EffD / 2 - EccY1 - ColDia / 2
                x1 = y1
                GammaVx1 = 0.4
                GammaVy1 = 0.4
            End If
        End If

    End Sub

    Public Sub CalcAllowStress(ByRef EffD As Object, ByRef Bo1 As Object,
                                  ByRef BetaP1 As Object, ByRef ConcFc As Object, ByRef Prestress As Object)

        'This code is a combination of ACI 318-08 (Section 11.11.3.2) and ACI 421.1R-08 (section 4.4 and Appendix B)

        'It should be pointed out that the ACI 318-08 value is adjusted in accordance with the suggestions in Appendix B

        'Local Variables
        Dim b As Single
        Dim Cpermit1 As Single
        Dim Cpermit2 As Single
        Dim Cpermit3 As Single
        Dim CpermitMin As Single
        Dim phi As Single = 0.75


        'Factors for determining allowable stress according to ACI 318 section 11.11.3.4
        If Prestress > 124.9 Then
            If Place = "Interior" Then
                ' BetaP1 is capped at 3.5. With EffD 8 and Bo1 80, 40 * 0.1 + 1.5 = 5.5, so 3.5 is
                ' used. ConcFc is capped at 4900 so its root never exceeds 70. Dividing by 1000
                ' gives ksi when ConcFc and Prestress are in psi.
                BetaP1 = Math.Min(3.5, (40 * EffD / Bo1 + 1.5))
                StressAllow1 = (phi * (BetaP1 * Math.Min(ConcFc, 4900) ^ (0.5) + 0.3 * Prestress)) /
                    1000
                Exit Sub
            End If

        End If

        'Accounts for both interior and non-interior connections
        'These equations assume that the shear transfer parameter is anywhere between 20 and 40
        'This is based on ACI Committee 421 Table 4.1a and applies to both types of connections.


        'Determine the column shape
        If ColShape = "Round" Then
            ' If ColShape is neither "Round" nor "Rectangular", b stays 0 and 4 / b is infinite in
            ' Single, so Cpermit1 never governs.
            b = 1
            'b is the ratio of the long side to the short side of the column
        End If
        If ColShape = "Rectangular" Then
            If ColYDim > ColXDim Then
                b = ColYDim / ColXDim
            Else
                b = ColXDim / ColYDim
            End If
        End If

        ' A Place matching no case leaves AlphaS at its previous value.
        Select Case Place
            Case "Interior"
                AlphaS = 40
            Case "Edge"
                AlphaS = 30
            Case "Corner"
                AlphaS = 20
        End Select

        'Alpha is the shear transfer parameter as described in ACI Committee 421 Table 4.1a
        'Equations are from ACI 421.1R-08 Appendix B
        'The use of these equations assume no punching shear strength of concrete alone


        'This equation originally comes from ACI 421.1R-08 Table 4.1a
        'Original equation: Vc <= 2(2 + 4/b)Sqrt (fc)bodeff
        Cpermit1 = phi * (2 + 4 / b) * Math.Sqrt(ConcFc) / 1000

        Cpermit2 = phi * (AlphaS * (EffD / Bo1) + 2) * Math.Sqrt(ConcFc) / 1000

        'For prestressed slabs accounting for a spectrum of testing, the condition of beam shear strength is added as well, given as
        'This equation originally comes from ACI 421.1R-08 Table 4.4a
        'Original equation: Vc <= 4Sqrt (fc)bodeff
        Cpermit3 = phi * 4 * Math.Sqrt(ConcFc) / 1000

        'Now compare the three
        If Cpermit1 < Cpermit2 Then
            CpermitMin = Cpermit1
        Else
            CpermitMin = Cpermit2
        End If

        ' (2 + 4/b) is below 4 only when b > 2, so Cpermit1 governs only for elongated columns.
        ' With AlphaS 40, EffD 8 and Bo1 80, Cpermit2 uses 6, so Cpermit3 with 4 governs.
        If CpermitMin < Cpermit3 Then
            StressAllow1 = CpermitMin
        Else
            StressAllow1 = Cpermit3
        End If

    End Sub

End Module
