Module modGlobal

    '---Program state
    Public GetOut As Integer
    Public Version As String
    Public FileWasSaved As Integer
    Public Page As Integer
    Public ProjectName As String
    Public OldFilename As String

    '---User information, read and written by modActivation
    Public License As String
    Public UserTypedCode As Double

    '---Slab, concrete and stud input
    Public VcCoeff As Single
    Public SlabT, EffD, Prestress, ConcFc, TopCover, BotCover As Single
    Public StudDia, StudArea, HeadDia, HeadT, RailW, RailT As Single
    Public StudSize As String

    '---Column and loads (MuX and MuY in in-k)
    Public ColShape As String
    Public Place As String
    Public ColXDim, ColYDim, ColDia As Single
    Public Vu, MuX, MuY As Single

    '---Critical section 1, at d/2 from the column face
    Public Lx1, Ly1, Bo1, Ac1, x1, y1, Ix1, Iy1 As Single
    Public GammaVx1, GammaVy1, EccX1, EccY1, Mvx1, Mvy1 As Single
    Public StressMax1, StressAllow1 As Single
    Public CriticalDia, ColRadius, AlphaS As Single

    '---Critical section 2, at d/2 beyond the outermost stud
    Public Lx2, Ly2, Bo2, Ac2, Ix2, Iy2 As Single
    Public GammaVx2, GammaVy2, EccX2, EccY2, xcx2, xcy2, Mvx2, Mvy2 As Single
    Public StressMax2, StressAllow2 As Single
    Public L, LA, LB, XCentroid, YCentroid As Single
    Public Piece1X, Piece2X, Piece3X, Piece1Y, Piece2Y, Piece3Y As Single

    '---Stud rail design
    Public vnMax, AvReqd, AvProvided, So, S As Single
    Public NumStuds, NumRails, RailsInXFace, RailsInYFace As Integer
    Public LRail As Single
    Public LRailMinControls As Boolean
    Public StemHeight As Single

    '---Drawing and printing
    Public XLocation, x, y As Single
    Public DrawPlanViewBoolean, DrawRailElevationBoolean As Boolean

End Module
