''' <summary>
''' Computes the properties of a second shear perimeter around a column: its outer dimensions,
''' perimeter length, area, moments of inertia and moment-transfer factors. The shape depends on the
''' module-level Place value: a chamfered rectangle for "Interior", a U for "Edge" and an L for
''' "Corner". Main results return through ByRef parameters, while centroids, eccentricities and
''' segment lengths go to outside variables. ColXDim, ColYDim, RailW, EffD, So, NumStuds and S must
''' be set first. A Place value outside the three strings assigns nothing.
''' </summary>
Module modBuildSection2Properties
    Public Sub CalcRectSect2Props(ByRef Lx2, ByRef Ly2, ByRef Bo2, ByRef Ac2, ByRef GammaVx2, ByRef GammaVy2, ByRef Ix2, ByRef Iy2, ByRef x2, ByRef y2)
        'Rectangle Properties
        If Place = "Interior" Then
            Lx1 = ColXDim - RailW + 2 * EffD / 2 * 0.41421356
            Ly1 = ColYDim - RailW + 2 * EffD / 2 * 0.41421356
            ' Outer size is the column plus the distance to the last stud row and half the
            ' effective depth on each side, e.g. ColXDim 20, So 2, NumStuds 3, S 3, EffD 8 gives
            ' 20 + 2·(2 + 6 + 4) = 44.
            Lx2 = ColXDim + 2 * (So + (NumStuds - 1) * S + EffD / 2)
            Ly2 = ColYDim + 2 * (So + (NumStuds - 1) * S + EffD / 2)
            ' Each of the four diagonal sides spans half the gap between outer and inner widths in
            ' both directions, so its length is that half-gap times √2.
            L = 0.5 * (Lx2 - Lx1) * Math.Sqrt(2)
            Bo2 = 4 * L + 2 * Lx1 + 2 * Ly1
            Ac2 = Bo2 * EffD
            Ix2 = EffD * (((Lx1 * Ly2 ^ 2) / 2) + ((Ly1 ^ 3) / 6) + (L / 4) * ((Ly2 + Ly1) ^ 2 + (1 / 3) * ((Ly2 - Ly1) ^ 2)))
            Iy2 = EffD * (((Ly1 * Lx2 ^ 2) / 2) + ((Lx1 ^ 3) / 6) + (L / 4) * ((Lx2 + Lx1) ^ 2 + (1 / 3) * ((Lx2 - Lx1) ^ 2)))
            ' With a square outer shape the ratio is 1, giving 1 − 1/(5/3) = 0.4.
            GammaVx2 = 1 - 1 / (1 + (2 / 3) * ((Ly2 / Lx2) ^ (1 / 2)))
            GammaVy2 = 1 - 1 / (1 + (2 / 3) * ((Lx2 / Ly2) ^ (1 / 2)))
            EccX2 = 0
            EccY2 = 0
            xcy2 = Ly2 / 2
            xcx2 = Lx2 / 2
        End If
        'U-shape Properties
        If Place = "Edge" Then
            Lx1 = ColXDim - RailW + 2 * EffD / 2 * 0.41421356
            Ly1 = ColYDim - RailW / 2 + 1 * EffD / 2 * 0.41421356
            Lx2 = ColXDim + 2 * (So + (NumStuds - 1) * S + EffD / 2)
            Ly2 = ColYDim + 1 * (So + (NumStuds - 1) * S + EffD / 2)
            L = 0.5 * (Lx2 - Lx1) * Math.Sqrt(2)
            Bo2 = 2 * L + 1 * Lx1 + 2 * Ly1
            Ac2 = Bo2 * EffD
            ' The centroid is measured from the inner Lx1 side. That side contributes zero, and
            ' the two Ly1 legs and the diagonals are weighted by their midpoint distances.
            YCentroid = (2 * Ly1 * (Ly2 - Ly1 / 2) + 2 * L * ((Ly2 - Ly1) / 2)) / Bo2
            ' The diagonal is split where it crosses the centroid, so each part's y²-integral uses
            ' its own end distance.
            LA = YCentroid * Math.Sqrt(2)
            LB = L - LA
            Piece1Y = EffD * (Ly1 / 3) * 2 * ((Ly2 - YCentroid) ^ 2 + (Ly2 - YCentroid) * (Ly2 - Ly1 - YCentroid) + (Ly2 - Ly1 - YCentroid) ^ 2)
            Piece2Y = EffD * (2 * LA / 3) * YCentroid ^ 2 + EffD * (2 * LB / 3) * (Ly2 - Ly1 - YCentroid) ^ 2
            Piece3Y = EffD * (Lx1 / 3) * 3 * YCentroid ^ 2
            xcy2 = YCentroid
            Ix2 = Piece1Y + Piece2Y + Piece3Y
            Piece1X = 2 * EffD * (Ly1 / 3) * 3 * (Lx2 / 2) ^ 2
            Piece2X = 2 * EffD * (L / 3) * ((Lx2 / 2) ^ 2 + (Lx2 / 2) * (Lx1 / 2) + (Lx1 / 2) ^ 2)
            Piece3X = 2 * EffD * (Lx1 / 2 / 3) * (Lx1 / 2) ^ 2
            Iy2 = Piece1X + Piece2X + Piece3X
            GammaVx2 = 1 - 1 / (1 + (2 / 3) * (((Ly2 / Lx2) - 0.2) ^ 0.5))
            GammaVy2 = 1 - 1 / (1 + (2 / 3) * ((Lx2 / Ly2) ^ 0.5))
            EccX2 = 0
            ' Eccentricity is the offset from the column centre to the centroid.
            EccY2 = Ly2 - (ColYDim / 2) - YCentroid
            xcx2 = Lx2 / 2
        End If
        'L-shape Properties
        If Place = "Corner" Then
            Lx1 = ColXDim - RailW / 2 + 1 * EffD / 2 * 0.41421356
            Ly1 = ColYDim - RailW / 2 + 1 * EffD / 2 * 0.41421356
            Lx2 = ColXDim + 1 * (So + (NumStuds - 1) * S + EffD / 2)
            Ly2 = ColYDim + 1 * (So + (NumStuds - 1) * S + EffD / 2)
            L = (Lx2 - Lx1) * Math.Sqrt(2)
            Bo2 = 1 * L + 1 * Lx1 + 1 * Ly1
            Ac2 = Bo2 * EffD
            YCentroid = (1 * Ly1 * (Ly2 - Ly1 / 2) + 1 * L * ((Ly2 - Ly1) / 2)) / Bo2
            LA = YCentroid * Math.Sqrt(2)
            LB = L - LA
            Piece1Y = EffD * (Ly1 / 3) * 1 * ((Ly2 - YCentroid) ^ 2 + (Ly2 - YCentroid) * (Ly2 - Ly1 - YCentroid) + (Ly2 - Ly1 - YCentroid) ^ 2)
            Piece2Y = EffD * (1 * LA / 3) * YCentroid ^ 2 + EffD * (1 * LB / 3) * (Ly2 - Ly1 - YCentroid) ^ 2
            Piece3Y = EffD * (Lx1 / 3) * 3 * YCentroid ^ 2
            Ix2 = Piece1Y + Piece2Y + Piece3Y
            xcy2 = YCentroid
            XCentroid = (1 * Lx1 * (Lx2 - Lx1 / 2) + 1 * L * ((Lx2 - Lx1) / 2)) / Bo2
            ' LA and LB are reassigned for the x direction, so Ix2 must be computed before this.
            LB = XCentroid * Math.Sqrt(2)
            LA = L - LB
            Piece1X = EffD * (Lx1 / 3) * 1 * ((Lx2 - XCentroid) ^ 2 + (Lx2 - XCentroid) * (Lx2 - XCentroid - Lx1) + (Lx2 - XCentroid - Lx1) ^ 2)
            Piece2X = EffD * (1 * LB / 3) * XCentroid ^ 2 + EffD * (1 * LA / 3) * (Lx2 - Lx1 - XCentroid) ^ 2
            Piece3X = EffD * (Ly1 / 3) * 3 * XCentroid ^ 2
            Iy2 = Piece1X + Piece2X + Piece3X
            xcx2 = XCentroid
            ' The corner factors are fixed at 0.4 rather than taken from side ratios.
            GammaVx2 = 0.4
            GammaVy2 = 0.4
            EccX2 = Lx2 - (ColXDim / 2) - XCentroid
            EccY2 = Ly2 - (ColYDim / 2) - YCentroid
        End If
    End Sub
End Module
