''' <summary>
''' Renders the selected map block of FunctionGroup into an off-screen bitmap shown in picMap,
''' either as a rotatable 3-D surface over a projected square base or, for one-dimensional data, as
''' a line plot. It also handles the mouse and key input that moves the cursor, selects a
''' rectangular block of cells and edits the values in it. For the 3-D view the calls run in order
''' CalcGraphFrame, DrawGraphFrame, Draw3DGraph: the first sets the projected corners and pixel
''' scales, the second refreshes MaxInjection, and the third uses both to fill
''' DataPointsX/DataPointsY. Those screen-coordinate arrays are shared state that hit-testing,
''' DrawCursor and MoveCursor read, so input is matched against the last drawn layout. The selection
''' bounds sx, sy, ex, ey and BlockHighLited are shared by the mouse handlers, the key handler and
''' the range edits, which redraw through DoSelectedMap after changing data.
''' </summary>
Module MapGraph
    ''' <summary>
    ''' Screen X of each cell, indexed (x, y) from 1. ReDim sizes it one larger than the grid in
    ''' each direction, and index 0 is never written here. It is filled by Draw3DGraph, Load2DGraph
    ''' and the overlay routines, and read by hit-testing and cursor drawing.
    ''' </summary>
    Private DataPointsX(,) As Integer = New Integer(0, 0) {}
    ''' <summary>
    ''' Screen Y of each cell, matching DataPointsX; in the 3-D view it already includes the height
    ''' of the data value above the base.
    ''' </summary>
    Private DataPointsY(,) As Integer = New Integer(0, 0) {}
    ''' <summary>
    ''' Half-width in pixels of the square around a point that GraphMouseMove treats as a hover hit;
    ''' the comparisons are strict, so a pointer up to 9 pixels off on each axis still hits.
    ''' </summary>
    Private Const CLICKZONE As Short = 10
    Private Const XHAIR As Short = 15 ' length of x hair on axis
    Private Const XHAIRDIM As Short = 8 ' qtr length of box around cursor

    Private Const TOPLEGEND As Short = 50
    Private Const BOTTOMLEGEND As Short = 50
    Private Const LEFTLEGEND As Short = 60
    Private Const RIGHTLEGEND As Short = 50
    ''' <summary>
    ''' Number of equal height steps in the 3-D box, used for the back-wall grid and the height
    ''' labels.
    ''' </summary>
    Private Const NUMBERINCREMENTS As Short = 16

    Private Const RAD As Double = 0.0174603 ' radians per degree
    Private Const TOPMARGIN As Short = 0
    ''' <summary>
    ''' LEFTMARGIN is reserved on both the left and the right of the projected base when
    ''' CalcGraphFrame computes its zoom factor.
    ''' </summary>
    Private Const LEFTMARGIN As Short = 80
    Private Const BASEX As Short = 400 ' base dimension of axis line
    Private Const BASEY As Short = 400
    Private Const DETAILSYPOS As Short = 15
    Private Const CHANGEDCELLMARKER As Short = 4 ' diameter of circle

    ''' <summary>
    ''' Cosines and sines of the on-screen angles of the X and Y axes, set by CalcGraphFrame and
    ''' used everywhere a position is stepped along an axis.
    ''' </summary>
    Private CosXRad As Single, CosYRad As Single, SinXRad As Single, SinYRad As Single
    ''' <summary>
    ''' Corners of the projected box. OriginX/OriginY is the lowest base corner, X3/Y3 the right,
    ''' X5/Y5 the left and X4/Y4 the far one. X1, X6, X2 and X7 are X4, X5, X3 and the origin raised
    ''' by AxisHeight.
    ''' </summary>
    Private X1 As Integer, Y1 As Integer
    Private X2 As Integer, Y2 As Integer
    Private X3 As Integer, Y3 As Integer
    Private X4 As Integer, Y4 As Integer
    Private X5 As Integer, Y5 As Integer
    Private X6 As Integer, Y6 As Integer
    Private X7 As Integer, Y7 As Integer
    ''' <summary>
    ''' Scratch end points for the grid lines drawn in DrawGraphFrame.
    ''' </summary>
    Private BX1 As Integer, BY1 As Integer
    Private BX2 As Integer, BY2 As Integer
    Private BY3 As Integer
    ''' <summary>
    ''' Grid size of the block being drawn; Load2DGraph forces YDataPoints to 1.
    ''' </summary>
    Private XDataPoints As Short, YDataPoints As Short
    Private XRadAngle As Single, YRadAngle As Single
    Private OriginX As Integer, OriginY As Integer
    ''' <summary>
    ''' Axis lengths in pixels after zoom, and the pixel height of the box, which is the height a
    ''' value of Offset plus MaxInjection reaches.
    ''' </summary>
    Private XAxisLength As Integer, YAxisLength As Integer, AxisHeight As Integer
    Private SID As Short
    Private StartX As Integer, StartY As Integer
    ''' <summary>
    ''' Pixels per calibrated unit along X and Y, and the pixel height of one of the
    ''' NUMBERINCREMENTS height steps.
    ''' </summary>
    Private XInc As Single, YInc As Single, GridSpacing As Single
    Private Correction As Single, ZoomPercent As Single
    ''' <summary>
    ''' Selected block in cell indices, kept with sx &lt;= ex and sy &lt;= ey by the mouse handler;
    ''' it is a single cell when start equals end.
    ''' </summary>
    Private sx As Short, sy As Short
    Private ex As Short, ey As Short
    ''' <summary>
    ''' BlockHighLited marks that a shift-click block is shown. MaxInjection is the value range that
    ''' spans AxisHeight; DrawGraphFrame sets it before Draw3DGraph uses it.
    ''' </summary>
    Private BlockHighLited As Boolean, MaxInjection As Single

    '3D graph
    Public Sub Load3DGraph()
        ' Sizes the point arrays from the current block before drawing, because every draw routine
        ' indexes them up to XDim and YDim.
        XDataPoints = FunctionGroup(FGIndex).MapBlock(MBIndex).XDim
        YDataPoints = FunctionGroup(FGIndex).MapBlock(MBIndex).YDim
        ReDim DataPointsX(XDataPoints, YDataPoints)
        ReDim DataPointsY(XDataPoints, YDataPoints)

        ' Hides the data grid and lets the picture box fill the form, with the graph edit menu as
        ' its context menu.
        With frmMDIForm
            .DGMaps.Visible = False

            .picMap.Dock = DockStyle.Fill
            .picMap.Visible = True
            .picMap.ContextMenuStrip = .EditGraph ' place popup menu
        End With

        ' Draws off-screen at the picture box's current size; CalcGraphFrame scales the frame to
        ' that width, so a resize needs a fresh call.
        Dim bm As New Bitmap(frmMDIForm.picMap.Width, frmMDIForm.picMap.Height)
        Dim g As Graphics = Graphics.FromImage(bm)
        g.Clear(Color.White)

        ' Order matters: CalcGraphFrame sets corners and scales, DrawGraphFrame sets MaxInjection,
        ' and Draw3DGraph needs both.
        CalcGraphFrame()
        DrawGraphFrame(g)
        Draw3DGraph(g)
        g.Dispose()
        ' A copy goes to the picture box so the working bitmap can be disposed right after.
        frmMDIForm.picMap.Image = New Bitmap(bm)
        bm.Dispose()
    End Sub

    ''' <summary>
    ''' Projects a square base of side 400 for the current RotateAngle and TiltAngle, then scales it
    ''' to the picture width. Each axis length is the hypotenuse of its horizontal width and its
    ''' depth foreshortened by the tilt, and its screen angle is atan(depth/width). Example with
    ''' RotateAngle 0 and TiltAngle 30: width = 400*cos45 ≈ 282.8 and depth ≈ 282.8*0.5 = 141.4.
    ''' Both axes are then sqrt(80000+20000) ≈ 316 pixels long at atan(0.5) ≈ 0.464 radians.
    ''' </summary>
    Private Sub CalcGraphFrame()
        Dim Check As Single
        Dim Width As Single, Depth As Single

        ' When RotateAngle is within the ±44 that GraphMouseMove allows, the angle here stays
        ' between 1 and 89 degrees, so Width is positive and the Atan divisor is not zero.
        Width = 400 * Math.Cos((45 + RotateAngle) * RAD)
        Depth = 400 * Math.Sin((45 + RotateAngle) * RAD) * Math.Sin(TiltAngle * RAD)
        XAxisLength = CInt(((Width ^ 2) + (Depth ^ 2)) ^ 0.5)
        XRadAngle = Math.Atan(Depth / Width)

        ' The Y axis uses the opposite rotation, so turning the view lengthens one axis as it
        ' shortens the other.
        Width = 400 * Math.Cos((45 - RotateAngle) * RAD)
        Depth = 400 * Math.Sin((45 - RotateAngle) * RAD) * Math.Sin(TiltAngle * RAD)
        YAxisLength = CInt(((Width ^ 2) + (Depth ^ 2)) ^ 0.5)
        YRadAngle = Math.Atan(Depth / Width)
        CosXRad = Math.Cos(XRadAngle) : CosYRad = Math.Cos(YRadAngle)
        SinXRad = Math.Sin(XRadAngle) : SinYRad = Math.Sin(YRadAngle)

        ' calculate the width and depth of the base of the square in pixels

        Dim Px As Integer, Zoom As Single
        ' Px is the total screen width of the base: the X axis's horizontal span plus the Y
        ' axis's. Zoom makes that fill the picture width less LEFTMARGIN on each side. Continuing
        ' the example, Px ≈ 0.894*316*2 = 565, so a 725-pixel-wide picture gives Zoom = 565/565 =
        ' 1.
        Px = CosXRad * XAxisLength + CosYRad * YAxisLength
        Zoom = (frmMDIForm.picMap.Width - LEFTMARGIN * 2) / Px
        XAxisLength *= Zoom
        YAxisLength *= Zoom

        ' The origin sits right of the left margin by the X axis's horizontal span plus the XHAIR
        ' gap, and 30 pixels above the bottom.
        OriginX = LEFTMARGIN + CosXRad * XAxisLength + XHAIR
        OriginY = frmMDIForm.picMap.Height - TOPMARGIN - 30

        ' X3 is the far end of the Y axis, rising to the right. X5 is the far end of the X axis,
        ' rising to the left. X4 adds the Y axis vector to X5 to close the base.
        X3 = OriginX + CosYRad * YAxisLength : Y3 = OriginY - SinYRad * YAxisLength
        X5 = OriginX - CosXRad * XAxisLength : Y5 = OriginY - SinXRad * XAxisLength

        X4 = X5 + CosYRad * YAxisLength : Y4 = Y5 - SinYRad * YAxisLength

        ' calculate the height of the axis
        AxisHeight = Y4 - TOPMARGIN - 30
        ' The box height is the room above the far corner less 30 pixels; a picture too short for
        ' the base yields 0 rather than a negative height.
        If AxisHeight < 0 Then AxisHeight = 0

        X1 = X4 : Y1 = Y4 - AxisHeight
        X6 = X5 : Y6 = Y5 - AxisHeight
        X2 = X3 : Y2 = Y3 - AxisHeight
        X7 = OriginX : Y7 = OriginY - AxisHeight

        ' XInc turns calibrated X breakpoint values into pixels, so uneven breakpoints are spaced
        ' by value rather than by index; if the first and last breakpoints are equal, XInc keeps
        ' its previous value.
        Check = CalibrateXAxis(FGIndex, MBIndex, XDataPoints) - CalibrateXAxis(FGIndex, MBIndex, 1)
        If Not (Check = 0) Then XInc = XAxisLength / Check

        Check = CalibrateYAxis(FGIndex, MBIndex, YDataPoints) - CalibrateYAxis(FGIndex, MBIndex, 1)
        If Not (Check = 0) Then YInc = YAxisLength / Check

        GridSpacing = AxisHeight / NUMBERINCREMENTS
    End Sub

    ''' <summary>
    ''' Draws the shaded base, axis labels, base grid lines, the optional back-wall grid and the
    ''' height labels. It relies on the corners and scales from CalcGraphFrame, and it is where
    ''' MaxInjection is refreshed for Draw3DGraph.
    ''' </summary>
    Private Sub DrawGraphFrame(ByRef g As Graphics)
        Dim XPos As Integer, YPos As Integer
        Dim Check As Single
        Dim pts(4) As Point
        Dim SB As SolidBrush
        Dim Txt As String
        Dim TF As System.Drawing.Font
        Dim A1, A2 As Point
        Dim A3, A4 As Point, A5 As Point

        TF = New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        ' Base edges are drawn in light gray, then covered by the filled polygon, whose outline is
        ' redrawn in black.
        g.DrawLine(Pens.LightGray, X3, Y3, X4, Y4)
        g.DrawLine(Pens.LightGray, X4, Y4, X5, Y5)
        g.DrawLine(Pens.LightGray, X5, Y5, OriginX, OriginY)
        g.DrawLine(Pens.LightGray, OriginX, OriginY, X3, Y3)

        ' The polygon repeats X3/Y3 as its last point to close the base shape.
        A1 = New Point(X3, Y3) : A2 = New Point(X4, Y4) : A3 = New Point(X5, Y5)
        A4 = New Point(OriginX, OriginY) : A5 = New Point(X3, Y3)

        'Set background colors
        SB = New SolidBrush(Color.LightGray)
        pts(0) = A1 : pts(1) = A2 : pts(2) = A3 : pts(3) = A4 : pts(4) = A5
        g.FillPolygon(SB, pts)
        g.DrawPolygon(Pens.Black, pts)

        If ShowAxisLabels Then
            ' Labels every fourth X breakpoint, starting at the first, along the edge from X5
            ' toward the origin at the position its value gives.
            For i As Integer = 1 To XDataPoints Step 4
                XPos = X5 + CosXRad * (XInc * (CalibrateXAxis(FGIndex, MBIndex, i) - CalibrateXAxis(FGIndex, MBIndex, 1)))
                YPos = Y5 + SinXRad * (XInc * (CalibrateXAxis(FGIndex, MBIndex, i) - CalibrateXAxis(FGIndex, MBIndex, 1)))
                Txt = LTrim(FormatDecimal(CalibrateXAxis(FGIndex, MBIndex, CShort(i))))
                g.DrawString(Txt, TF, Brushes.Black, CSng(XPos - 10), CSng(YPos + 10))
            Next i

            ' The X scale name goes at a fixed spot near the lower left of the picture.
            XPos = 50 : YPos = frmMDIForm.picMap.Height - 65
            Txt = RTrim(ScaleIDBlocks(FunctionGroup(FGIndex).MapBlock(MBIndex).XScaleID).Name)
            g.DrawString(Txt, TF, Brushes.Black, CSng(XPos), CSng(YPos))
        End If

        ' Base lines parallel to the Y axis, from the X5–origin edge to the X4–X3 edge, at every
        ' fourth X breakpoint; the bound of XDataPoints - 1 means the last breakpoint, which lies
        ' on the origin–X3 edge, is never reached.
        For i As Integer = 1 To XDataPoints - 1 Step 4
            Check = CalibrateXAxis(FGIndex, MBIndex, CShort(i)) - CalibrateXAxis(FGIndex, MBIndex, 1)
            BX1 = X5 + CosXRad * (XInc * Check)
            BY1 = Y5 + SinXRad * (XInc * Check)
            BX2 = X4 + CosXRad * (XInc * Check)
            BY2 = Y4 + SinXRad * (XInc * Check)
            g.DrawLine(Pens.Gray, BX1, BY1, BX2, BY2)
        Next i

        ' Matching base lines parallel to the X axis, from the origin–X3 edge to the X5–X4 edge,
        ' at every fourth Y breakpoint.
        For i As Integer = 1 To YDataPoints - 1 Step 4
            Check = CalibrateYAxis(FGIndex, MBIndex, CShort(i)) - CalibrateYAxis(FGIndex, MBIndex, 1)
            BX1 = OriginX + CosYRad * (YInc * Check)
            BY1 = OriginY - SinYRad * (YInc * Check)
            BX2 = X5 + CosYRad * (YInc * Check)
            BY2 = Y5 - SinYRad * (YInc * Check)
            g.DrawLine(Pens.Gray, BX1, BY1, BX2, BY2)
        Next i

        GridSpacing = AxisHeight / NUMBERINCREMENTS
        ' Back-wall grid: 16 horizontal steps on the two rear walls meeting above X4, then
        ' vertical lines rising AxisHeight from the rear base edges at every fourth breakpoint.
        If VerticalGrid Then
            For i As Integer = 0 To NUMBERINCREMENTS - 1
                g.DrawLine(Pens.LightGray, CSng(X6), CSng(Y6 + (i * GridSpacing)), CSng(X1), CSng(Y1 + (i * GridSpacing)))
                g.DrawLine(Pens.LightGray, CSng(X2), CSng(Y2 + (i * GridSpacing)), CSng(X1), CSng(Y1 + (i * GridSpacing)))
            Next i
            For i As Integer = 1 To XDataPoints - 1 Step 4
                Check = CalibrateXAxis(FGIndex, MBIndex, CShort(i)) - CalibrateXAxis(FGIndex, MBIndex, 1)
                BX2 = X4 + CosXRad * (XInc * Check)
                BY2 = Y4 + SinXRad * (XInc * Check)
                BY3 = BY2 - AxisHeight
                g.DrawLine(Pens.LightGray, BX2, BY2, BX2, BY3)
            Next i
            For i As Integer = 1 To YDataPoints - 1 Step 4
                Check = CalibrateYAxis(FGIndex, MBIndex, CShort(i)) - CalibrateYAxis(FGIndex, MBIndex, 1)
                BX2 = X5 + CosYRad * (YInc * Check)
                BY2 = Y5 - SinYRad * (YInc * Check)
                BY3 = BY2 - AxisHeight
                g.DrawLine(Pens.LightGray, BX2, BY2, BX2, BY3)
            Next i
        End If

        If ShowAxisLabels Then
            ' Y breakpoint labels run along the edge from the origin toward X3.
            For i As Integer = 1 To YDataPoints Step 4
                XPos = OriginX + CosYRad * (YInc * (CalibrateYAxis(FGIndex, MBIndex, CShort(i)) - CalibrateYAxis(FGIndex, MBIndex, 1)))
                YPos = OriginY - SinYRad * (YInc * (CalibrateYAxis(FGIndex, MBIndex, CShort(i)) - CalibrateYAxis(FGIndex, MBIndex, 1)))
                Txt = LTrim(FormatDecimal(CalibrateYAxis(FGIndex, MBIndex, CShort(i))))
                g.DrawString(Txt, TF, Brushes.Black, CSng(XPos), CSng(YPos))
            Next i

            ' The Y scale name goes near the lower right, 100 pixels in from the edge.
            XPos = frmMDIForm.picMap.Width - 100 : YPos = frmMDIForm.picMap.Height - 65
            Txt = RTrim(ScaleIDBlocks(FunctionGroup(FGIndex).MapBlock(MBIndex).YScaleID).Name)
            g.DrawString(Txt, TF, Brushes.Black, CSng(XPos), CSng(YPos))
        End If

        ' MaxInjection is refreshed here, so Draw3DGraph must run after this method.
        MaxInjection = GetMaxInjection()
        SID = FunctionGroup(FGIndex).MapBlock(MBIndex).DataScaleID

        ' Height labels at every other step, 0 to 14 of 16, up the left corner: value =
        ' MaxInjection/16*i + Offset, drawn i*GridSpacing above Y5. With MaxInjection 32 and
        ' Offset 0 the labels read 0, 4, 8 up to 28.
        For i As Integer = 0 To NUMBERINCREMENTS - 1 Step 2
            XPos = X5 - 35
            YPos = Y5 - (i * GridSpacing) - CSng(15)

            Txt = LTrim(FormatDecimal(((MaxInjection) / NUMBERINCREMENTS) * i + ScaleIDBlocks(SID).Offset))
            g.DrawString(Txt, TF, Brushes.Black, CSng(XPos), CSng(YPos))
            g.DrawString(Txt, TF, Brushes.Black, CSng(XPos), CSng(YPos))
        Next i
        TF.Dispose()
    End Sub


    ''' <summary>
    ''' Returns the value range that the 3-D height axis spans above the data scale's Offset. For
    ''' function group 0, block 0 it scans every cell in displayed units, subtracts Offset and adds
    ''' 5% headroom: a largest value of 20 with Offset 0 gives 21. Other blocks use the full raw
    ''' range of 256 steps of ScaleVal. It reads XDataPoints and YDataPoints, so those must already
    ''' describe the current block.
    ''' </summary>
    Public Function GetMaxInjection() As Single
        Dim PWmax As Single, PW As Single
        Dim NDx As Short, SDx As Short
        Dim ScaleID As Integer = FunctionGroup(FGIndex).MapBlock(MBIndex).DataScaleID

        If (FGIndex = 0) And (MBIndex = 0) Then
            PWmax = 0
            For NDx = 1 To XDataPoints
                For SDx = 1 To YDataPoints
                    PW = CalibrateData(FGIndex, MBIndex, NDx, SDx)
                    PW = UnitConversion(PW, FGIndex, MBIndex, NDx)
                    If PW > PWmax Then PWmax = PW
                Next SDx
            Next NDx
            PWmax -= ScaleIDBlocks(ScaleID).Offset
            PWmax *= 1.05
        Else
            PWmax = ScaleIDBlocks(ScaleID).ScaleVal * 256
        End If

        Return PWmax
    End Function

    ''' <summary>
    ''' Turns each cell into a screen point, then draws the surface as a colored wireframe or as
    ''' filled quads, followed by the block highlight, changed-cell markers, the cursor and the
    ''' status text. A runtime error anywhere jumps to the empty handler, so the remaining layers
    ''' are not drawn.
    ''' </summary>
    Private Sub Draw3DGraph(ByRef g As Graphics)
        Dim LineColor As Color
        Dim Percent, PW, ZFactor As Single
        Dim Check As Single
        Dim i As Short, j As Short
        Dim MaxPointsX As Integer, MaxPointsY As Integer
        Dim pts() As Point

        On Error GoTo ErrHandler
        SID = FunctionGroup(FGIndex).MapBlock(MBIndex).DataScaleID ' get the scale id used for z data values
        ' ZFactor is pixels per data unit, chosen so Offset + MaxInjection reaches the top of the
        ' box; when ScaleVal is 0 it stays 0 and every point lies on the base.
        If Not (ScaleIDBlocks(SID).ScaleVal = 0) Then ZFactor = AxisHeight / MaxInjection
        StartX = X5
        StartY = Y5

        ' Each point starts at X5, moves along the X axis by its X breakpoint value, then parallel
        ' to the Y axis by its Y breakpoint value, then up by its data value. Example: with
        ' ZFactor 10 and Offset 0, a value of 5 sits 50 pixels above its base position.
        For i = 1 To XDataPoints ' calibrate data point locations along the x and y axis
            Check = CalibrateXAxis(FGIndex, MBIndex, i) - CalibrateXAxis(FGIndex, MBIndex, 1)
            StartX = X5 + CosXRad * (XInc * Check)
            StartY = Y5 + SinXRad * (XInc * Check)
            For j = 1 To YDataPoints
                Check = CalibrateYAxis(FGIndex, MBIndex, j) - CalibrateYAxis(FGIndex, MBIndex, 1)
                DataPointsX(i, j) = StartX + CosYRad * (YInc * Check)
                PW = CalibrateData(FGIndex, MBIndex, i, j)
                PW = UnitConversion(PW, FGIndex, MBIndex, i) ' changes units if fuel display change is selected
                DataPointsY(i, j) = StartY - (SinYRad * (YInc * Check)) - (((PW) - ScaleIDBlocks(SID).Offset) * ZFactor)
            Next j
        Next i

        ' Wireframe mode first fills the ring of edge points in white so the frame grid behind the
        ' surface is hidden, then draws lines between neighboring points.
        If SolidModelGraph = False Then
            ' The ring holds 2*X + 2*Y points: the j = 1 edge forward, the last X column, the last
            ' Y row backward, then the first column back down, so each corner point appears twice.
            ReDim pts(((XDataPoints * 2) + (YDataPoints * 2)) - 1)
            j = 0
            For i = 1 To XDataPoints
                pts(j).X = DataPointsX(i, 1)
                pts(j).Y = DataPointsY(i, 1)
                j = j + 1
            Next i
            For i = 1 To YDataPoints
                pts(j).X = DataPointsX(XDataPoints, i)
                pts(j).Y = DataPointsY(XDataPoints, i)
                j = j + 1
            Next i
            For i = XDataPoints To 1 Step -1
                pts(j).X = DataPointsX(i, YDataPoints)
                pts(j).Y = DataPointsY(i, YDataPoints)
                j = j + 1
            Next i
            For i = YDataPoints To 1 Step -1
                pts(j).X = DataPointsX(1, i)
                pts(j).Y = DataPointsY(1, i)
                j = j + 1
            Next i

            Dim SB As New SolidBrush(Color.White)
            g.FillPolygon(SB, pts)

            ' Segments along Y take their color from the starting cell's value as a fraction of
            ' MaxInjection, with no Offset subtracted; GraphColor is used when rainbow mode is
            ' off.
            For i = 1 To XDataPoints
                For j = 1 To YDataPoints - 1
                    Percent = CalibrateData(FGIndex, MBIndex, i, j)
                    Percent = UnitConversion(Percent, FGIndex, MBIndex, i)
                    Percent /= MaxInjection
                    If RainbowGraph Then
                        LineColor = GetRainbowColor(Percent)
                    Else
                        LineColor = Color.FromArgb(GraphColor)
                    End If

                    Dim lcz_Pen As New Pen(LineColor)
                    g.DrawLine(lcz_Pen, DataPointsX(i, j), DataPointsY(i, j), DataPointsX(i, j + 1), DataPointsY(i, j + 1))
                    lcz_Pen.Dispose()
                Next j
            Next i

            ' Segments along X use the same coloring rule.
            For i = 1 To XDataPoints - 1
                For j = 1 To YDataPoints
                    Percent = CalibrateData(FGIndex, MBIndex, i, j)
                    Percent = UnitConversion(Percent, FGIndex, MBIndex, i)
                    Percent /= MaxInjection
                    If RainbowGraph Then
                        LineColor = GetRainbowColor(Percent)
                    Else
                        LineColor = Color.FromArgb(GraphColor)
                    End If
                    Dim lcz_Pen2 As New Pen(LineColor)
                    g.DrawLine(lcz_Pen2, DataPointsX(i, j), DataPointsY(i, j), DataPointsX(i + 1, j), DataPointsY(i + 1, j))
                    lcz_Pen2.Dispose()
                Next j
            Next i
        End If

        ' Solid mode draws each cell as a quad from (i, j) to (i+1, j+1), colored by its (i, j)
        ' corner on the rainbow scale whatever RainbowGraph says, and outlined in gray. Quads are
        ' drawn in X-major order, so later ones overlap earlier ones.
        If SolidModelGraph Then
            ReDim pts(3)
            For i = 1 To XDataPoints - 1
                For j = 1 To YDataPoints - 1
                    pts(0).X = DataPointsX(i, j)
                    pts(0).Y = DataPointsY(i, j)
                    pts(1).X = DataPointsX(i + 1, j)
                    pts(1).Y = DataPointsY(i + 1, j)
                    pts(2).X = DataPointsX(i + 1, j + 1)
                    pts(2).Y = DataPointsY(i + 1, j + 1)
                    pts(3).X = DataPointsX(i, j + 1)
                    pts(3).Y = DataPointsY(i, j + 1)
                    Percent = CalibrateData(FGIndex, MBIndex, i, j)
                    Percent = UnitConversion(Percent, FGIndex, MBIndex, i)
                    Percent /= MaxInjection
                    LineColor = GetRainbowColor(Percent)
                    Dim SB As New SolidBrush(LineColor)
                    g.FillPolygon(SB, pts)
                    g.DrawPolygon(Pens.Gray, pts)
                    SB.Dispose()
                Next j
            Next i
        End If

        ' Outlines the selected block in black; cells from the start up to one before the end are
        ' traced, so a one-cell selection draws nothing.
        If BlockHighLited Then
            For i = sx To ex - 1
                For j = sy To ey - 1
                    g.DrawLine(Pens.Black, DataPointsX(i, j), DataPointsY(i, j), DataPointsX(i, j + 1), DataPointsY(i, j + 1))
                    g.DrawLine(Pens.Black, DataPointsX(i, j), DataPointsY(i, j), DataPointsX(i + 1, j), DataPointsY(i + 1, j))
                Next j
            Next i
        End If

        ' Put changed cell indicator
        If ShowChangedCells Then
            ' Each edited cell gets a small circle placed just above and left of its point.
            For i = 1 To XDataPoints
                For j = 1 To YDataPoints
                    If FunctionGroup(FGIndex).MapBlock(MBIndex).MapChanged(i, j) Then
                        MaxPointsX = DataPointsX(i, j)
                        MaxPointsY = DataPointsY(i, j)
                        Dim MR As New Rectangle(MaxPointsX - 3, MaxPointsY - 3, 4, 4)
                        g.DrawEllipse(Pens.Black, MR)
                    End If
                Next j
            Next i
        End If
        ' Cursor and status text go last so they sit on top of the surface.
        DrawCursor(g)

        UpdateStatusBar(g)
        Exit Sub
ErrHandler:

    End Sub

    ''' <summary>
    ''' Handles pointer motion over the graph. The first call with MXPos at 0 only records an
    ''' anchor. With the left button on a 2-D map, motion past 10 pixels rotates or tilts the view
    ''' by a tenth of a degree per pixel and redraws. Without the left button the pointer is
    ''' hit-tested against the points, and the first hit in X-major order shows its value in
    ''' lblToolTip.
    ''' </summary>
    Public Sub GraphMouseMove(ByVal x As Integer, ByVal y As Integer, ByVal b As Integer)
        Dim Z As Single, Dx As Integer, Dy As Integer, NDX As Integer, SDX As Integer
        Dim Result2 As Single, Result3 As Single
        If MXPos = 0 Then
            MXPos = x
            MyPos = y
        ElseIf b = MouseButtons.Left Then
            If FunctionGroup(FGIndex).MapBlock(MBIndex).Dimensions = 2 Then
                ' Only drags beyond 10 pixels on either axis count, and the anchor moves only
                ' then, so small moves build up until they pass the threshold. Example: dragging
                ' 30 pixels left adds 3 to RotateAngle; dragging 20 pixels down adds 2 to
                ' TiltAngle.
                If Math.Abs(x - MXPos) > 10 Or Math.Abs(y - MyPos) > 10 Then
                    RotateAngle += (MXPos - x) / 10
                    ' Rotation is held to ±44 degrees and tilt to 5 through 45 degrees.
                    If RotateAngle < -44 Then RotateAngle = -44
                    If RotateAngle > 44 Then RotateAngle = 44
                    TiltAngle -= (MyPos - y) / 10
                    If TiltAngle < 5 Then TiltAngle = 5
                    If TiltAngle > 45 Then TiltAngle = 45
                    ' Full redraw, which also rebuilds DataPointsX/Y for later hit tests.
                    Load3DGraph()
                    MXPos = x : MyPos = y
                End If
            End If
        Else
            MXPos = x : MyPos = y
            For NDX = 1 To XDataPoints
                For SDX = 1 To YDataPoints
                    Dx = DataPointsX(NDX, SDX)
                    Dy = DataPointsY(NDX, SDX)
                    ' A point hits when the pointer is strictly within CLICKZONE of it on both
                    ' axes.
                    If x > Dx - CLICKZONE And x < Dx + CLICKZONE And y > Dy - CLICKZONE And y < Dy + CLICKZONE Then
                        ' 1-D maps read column 1 of the block's data.
                        If FunctionGroup(FGIndex).MapBlock(MBIndex).Dimensions = 2 Then
                            Z = CalibrateData(FGIndex, MBIndex, CShort(NDX), CShort(SDX))
                        Else
                            Z = CalibrateData(FGIndex, MBIndex, CShort(NDX), 1)
                        End If
                        ' For function group 0, block 0 the value is shown in the unit FuelToolTip
                        ' picks; the lb/hr and Gal/Min forms scale it by the cell's X breakpoint,
                        ' constant 11 of block 0 divided by 10, and NumberInjectors.
                        If FGIndex = 0 And MBIndex = 0 Then
                            Select Case FuelToolTip
                                Case FueldT.Dt
                                    Callbacks.Txt = FormatDecimal(Z) & " mSec"
                                Case FueldT.lbHr
                                    Result2 = CalibrateXAxis(FGIndex, MBIndex, CShort(NDX))
                                    Result3 = (CalibrateConstant(0, 0, 11) / 10)
                                    Z = Z * Result2 * Result3 * NumberInjectors / 120000
                                    Callbacks.Txt = FormatDecimal(Z) & " lb/hr"
                                Case 2 ' Fueldt GalMin
                                    Result2 = CalibrateXAxis(FGIndex, MBIndex, CShort(NDX))
                                    Result3 = (CalibrateConstant(0, 0, 11) / 10)
                                    Z = Z * Result2 * Result3 * NumberInjectors / 120000
                                    Z = Z / 397.8
                                    Callbacks.Txt = FormatDecimal(Z) & " Gal/Min"
                            End Select

                        Else
                            Callbacks.Txt = FormatDecimal(Z)
                        End If
                        frmMDIForm.lblToolTip.Visible = True
                        frmMDIForm.lblToolTip.Left = x
                        frmMDIForm.lblToolTip.Top = y
                        frmMDIForm.lblToolTip.Text = Callbacks.Txt
                        frmMDIForm.lblToolTip.BringToFront()
                        ' Returning here leaves the tooltip shown; only a miss on every point
                        ' reaches the line that hides it.
                        Return
                    End If
                Next SDX
            Next NDX
            frmMDIForm.lblToolTip.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Acts on a released button. Right opens the edit menu for a highlighted block. Shift-left
    ''' extends a block from the cursor cell to the clicked point. Plain left moves the cursor to
    ''' the clicked point and collapses the block to it. Errors jump to the empty handler and end
    ''' the call.
    ''' </summary>
    Public Sub GraphMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim TX As Short, TY As Short
        Dim NDX As Short, SDX As Short, Swap As Short
        Dim KeyState As Short = CShort(Control.ModifierKeys \ 65536)
        Dim Tmp As Point

        On Error GoTo ErrHandler
        frmMDIForm.tabMaps.Focus()

        Select Case e.Button
            Case MouseButtons.Right
                ' The interpolation item is enabled when the block spans more than one row or more
                ' than one column.
                If BlockHighLited Then
                    If sy - ey <> 0 Then frmMDIForm.mnuInterpolateGraph.Enabled = True
                    If sx - ex <> 0 Then frmMDIForm.mnuInterpolateGraph.Enabled = True
                    If (sx - ex <> 0) And (sy - ey <> 0) Then frmMDIForm.mnuInterpolateGraph.Enabled = True

                    With frmMDIForm
                        ' 2-D maps allow both interpolation directions; other maps allow only the
                        ' vertical one.
                        If FunctionGroup(FGIndex).MapBlock(MBIndex).Dimensions = 2 Then
                            .mnuVerticalGraph.Enabled = True
                            .mnuHorizontalGraph.Enabled = True
                        Else
                            .mnuVerticalGraph.Enabled = True
                            .mnuHorizontalGraph.Enabled = False
                        End If
                        ' GraphEdit is shown relative to picMap so it opens at the pointer.
                        .GraphEdit.Show(.picMap, e.Location)
                    End With
                End If
            Case MouseButtons.Left
                If Control.ModifierKeys = Keys.Shift Then
                    For NDX = 1 To XDataPoints
                        For SDX = 1 To YDataPoints
                            ' Same 10-pixel hit test as the hover code, against the last drawn
                            ' points.
                            TX = DataPointsX(NDX, SDX)
                            TY = DataPointsY(NDX, SDX)
                            Tmp = e.Location
                            If Tmp.X > TX - 10 And Tmp.X < TX + 10 And Tmp.Y > TY - 10 And Tmp.Y < TY + 10 Then
                                sx = CursorX 'For highlighting to get back quick
                                sy = CursorY
                                ex = NDX
                                ey = SDX
                                ' Start and end are swapped per axis so the range loops elsewhere
                                ' can run upward from sx to ex and sy to ey. Example: cursor at
                                ' (5, 2) and a click on (3, 4) give sx = 3, ex = 5, sy = 2, ey =
                                ' 4.
                                If sx > ex Then
                                    Swap = sx
                                    sx = ex
                                    ex = Swap
                                End If
                                If sy > ey Then
                                    Swap = sy
                                    sy = ey
                                    ey = Swap
                                End If
                                BlockHighLited = True
                                DoSelectedMap()
                                Exit Sub
                            End If
                        Next SDX
                    Next NDX
                Else
                    ' A plain click clears any highlight before searching, so a miss still leaves
                    ' it off.
                    BlockHighLited = False
                    For NDX = 1 To XDataPoints
                        For SDX = 1 To YDataPoints
                            TX = DataPointsX(NDX, SDX)
                            TY = DataPointsY(NDX, SDX)
                            If e.Location.X > TX - 10 And e.Location.X < TX + 10 And e.Location.Y > TY - 10 And e.Location.Y < TY + 10 Then
                                CursorX = NDX
                                CursorY = SDX
                                ' The block bounds are set to the clicked cell after the redraw,
                                ' so the next selection starts from this single cell.
                                DoSelectedMap()
                                sx = NDX
                                sy = SDX
                                ex = sx
                                ey = sy
                                Exit Sub
                            End If
                        Next SDX
                    Next NDX
                End If
            Case Else
                Exit Sub
        End Select
        Exit Sub
ErrHandler:

    End Sub

    ''' <summary>
    ''' Maps a fraction 0..1 to a color over six bands of width 0.167 after inverting it, so high
    ''' values fall in the first bands. Select Case takes the first matching range, so a boundary
    ''' value such as 0.167 belongs to the lower band. FromArgb takes red, green, blue in that
    ''' order, so B fills the red channel and R the blue. Example: 0.75 inverts to 0.25, the second
    ''' band, giving R 255, B ≈ 128, G 0, returned as FromArgb(128, 0, 255).
    ''' </summary>
    Public Function GetRainbowColor(ByVal v As Single) As Color
        Dim R As Single, G As Single, B As Single
        On Error GoTo ErrHandler
        ' Values outside 0..1 are clamped, so data above MaxInjection shares the end color.
        If v > 1 Then v = 1
        If v < 0 Then v = 0

        v = 1 - v ' invert v
        Select Case v
            Case 0 To 0.167
                R = 255
                B = 255
                G = 0
                ' R is overwritten here and ramps from 0 to 255 across the band.
                R = v / 0.167 * 255
            Case 0.167 To 0.334
                R = 255
                B = 255 - (((v - 0.167) / 0.167) * 255)
                G = 0
            Case 0.334 To 0.501
                R = 255
                B = 0
                G = (v - 0.334) / 0.167 * 255
            Case 0.501 To 0.668
                R = 255
                B = 0
                G = 255
                R = 255 - ((v - 0.501) / 0.167 * 255)
            Case 0.668 To 0.835
                R = 255
                B = (v - 0.668) / 0.167 * 255
                G = 255
                R = 0
            ' The last band lowers G by at most 128, so it ends near 128 rather than 0.
            Case 0.835 To 1.0
                R = 255
                B = 255
                G = 255 - ((v - 0.835) / 0.167 * 128)
                R = 0
            Case Else
        End Select
        Return System.Drawing.Color.FromArgb(B, G, R)

' An error lands here and the function returns the default Color.
ErrHandler:
    End Function

    '2D Graph below..................................
    Public Sub Load2DGraph()
        ' Draws a 1-D block as a line plot with 60 pixels free on the left, 50 on the right and 50
        ' at top and bottom. X is placed by breakpoint value and Y by raw data step, then the
        ' cursor and status text are added and the image is swapped into picMap. It reuses the
        ' shared point arrays with one column, so hit-testing and DrawCursor work as they do in
        ' 3-D.
        Dim TF As System.Drawing.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Dim Txt As String
        Dim Check As Single
        Dim XPos As Integer, YPos As Integer

        With frmMDIForm
            .DGMaps.Visible = False

            .picMap.Dock = DockStyle.Fill
            .picMap.Visible = True
            .picMap.ContextMenuStrip = .EditGraph ' place popup menu
        End With

        Dim bmp As New Bitmap(frmMDIForm.picMap.Width, frmMDIForm.picMap.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.Clear(Color.White) 'Cleared graph

        ' One column only; 1-D data sit at index 1 of the second dimension.
        XDataPoints = FunctionGroup(FGIndex).MapBlock(MBIndex).XDim
        YDataPoints = 1
        ReDim DataPointsX(XDataPoints, YDataPoints)
        ReDim DataPointsY(XDataPoints, YDataPoints)

        ' Function group 10, blocks 3 and 4 get a dashed overlay from block 2 first. The overlay
        ' borrows DataPointsX/Y, XInc and YInc, so it runs before this block's points are computed
        ' over them.
        If FGIndex = 10 Then
            If MBIndex = 3 Or MBIndex = 4 Then DrawDriveshaft(g)
        End If

        Dim LastXLabelDrawn As Integer = 0
        Dim EndPos As Integer = frmMDIForm.picMap.Height
        SID = FunctionGroup(FGIndex).MapBlock(MBIndex).DataScaleID
        ' YInc maps the 256 raw steps of the data scale onto the plot height less 100 pixels.
        ' Example: a 500-pixel picture with ScaleVal 0.5 gives 400/128 = 3.125 pixels per unit. If
        ' ScaleVal is 0, YInc keeps whatever value it last held.
        If Not (ScaleIDBlocks(SID).ScaleVal = 0) Then YInc = (frmMDIForm.picMap.Height - 50 - 50) / (256 * ScaleIDBlocks(SID).ScaleVal) 'BASED ON LINEAR scale
        Check = CalibrateXAxis(FGIndex, MBIndex, XDataPoints) - CalibrateXAxis(FGIndex, MBIndex, 1)
        ' XInc spreads the calibrated X range over the width less the 60 and 50 pixel margins.
        If Not (Check = 0) Then XInc = (frmMDIForm.picMap.Width - 60 - 50) / Check
        StartX = 60 : StartY = frmMDIForm.picMap.Height - 50

        ' set up the X-axis point values
        For i As Short = 1 To XDataPoints
            DataPointsX(i, 1) = CInt(StartX + (XInc * (CalibrateXAxis(FGIndex, MBIndex, CShort(i)) - CalibrateXAxis(FGIndex, MBIndex, 1))))
            DataPointsY(i, 1) = CInt(StartY - (YInc * (CalibrateData(FGIndex, MBIndex, CShort(i), 1) - ScaleIDBlocks(SID).Offset)))
        Next i

        Dim XTxt As Single, Tick As Short
        For i As Short = 1 To XDataPoints - 1
            XTxt = DataPointsX(i, 1)
            XPos = CInt(XTxt)
            YPos = frmMDIForm.picMap.Height - 50 + 22

            ' A label is drawn only when this point lies more than 28 pixels right of the last
            ' label, so crowded breakpoints skip labels. Example: points at 60, 80 and 100 label
            ' 60 and 100 but not 80.
            If XTxt > LastXLabelDrawn + 28 Then
                Txt = LTrim(FormatDecimal(CalibrateXAxis(FGIndex, MBIndex, CShort(i))))
                g.DrawString(Txt, TF, Brushes.Black, CSng(XPos), CSng(YPos))
                LastXLabelDrawn = CInt(XTxt)
            End If
            ' The first vertical line is the black left axis; the rest are light grid lines.
            If VerticalGrid Then
                If i = 1 Then
                    g.DrawLine(Pens.Black, XTxt, 50, XTxt, frmMDIForm.picMap.Height - 50) ' draw left axis line for graph
                Else
                    g.DrawLine(Pens.LightGray, XTxt, 50, XTxt, frmMDIForm.picMap.Height - 50) 'Light vertical axis line for graph
                End If
            End If
            g.DrawLine(Pens.LightGray, XTxt, frmMDIForm.picMap.Height - 50 + 15, XTxt, frmMDIForm.picMap.Height - 50) 'this is also marker
            ' Three short ticks split each gap between breakpoints into quarters, beside the
            ' 15-pixel tick at the breakpoint itself.
            For Tick = 1 To 3
                XTxt = DataPointsX(i, 1) + (((DataPointsX(i + 1, 1) - DataPointsX(i, 1)) / 4) * Tick)
                g.DrawLine(Pens.LightGray, XTxt, frmMDIForm.picMap.Height - 50 + 5, XTxt, frmMDIForm.picMap.Height - 50)
            Next Tick
        Next

        ' draw the x scale value under each X axis intersection are
        XPos = DataPointsX(XDataPoints, 1)
        ' The loop stops one short, so the last breakpoint's label is drawn here, without the
        ' 28-pixel spacing check.
        YPos = frmMDIForm.picMap.Height - 50 + 22
        Txt = LTrim(FormatDecimal(CalibrateXAxis(FGIndex, MBIndex, XDataPoints)))
        g.DrawString(Txt, TF, Brushes.Black, CSng(XPos), CSng(YPos))

        ' draw the x-axis scale bottom name(units) to left side of graph but below x scale values
        Txt = RTrim(ScaleIDBlocks(FunctionGroup(FGIndex).MapBlock(MBIndex).XScaleID).Units)
        ' Units of the X scale go at the right edge, 30 pixels above the value row.
        g.DrawString(Txt, TF, Brushes.Black, CSng(frmMDIForm.picMap.Width - 50 + 5), CSng(YPos - 30))

        ' The height is cut into 64 rows of Incr pixels, each worth 4 raw steps, which matches
        ' YInc: row i sits at raw step i*4.
        Dim Incr As Single = ((frmMDIForm.picMap.Height - 50 - 50) / 64)
        Dim YIndex As Single

        For i As Short = 0 To 63
            ' draw the y axis scale values
            YIndex = frmMDIForm.picMap.Height - 50 - (i * Incr)
            YPos = CInt(YIndex) : XPos = 20
            ' Every fourth row is labeled ScaleVal*(i*4) + Offset, giving 16 labels from raw 0 to
            ' 240. Example: i = 8 is raw 32, shown as 32*ScaleVal + Offset.
            If (i Mod 4) = 0 Then
                Txt = LTrim(FormatDecimal(((ScaleIDBlocks(SID).ScaleVal * (i * 4)) + ScaleIDBlocks(SID).Offset)))
                g.DrawString(Txt, TF, Brushes.Black, CSng(XPos), CSng(YPos - 10))

                EndPos = CInt(YIndex)
                g.DrawLine(Pens.LightGray, CSng(55), CSng(YIndex), CSng(60), CSng(YIndex)) ' tick mark
                If HorizontalGrid Then
                    ' Row 0 is the black bottom axis when the horizontal grid is on.
                    If i = 0 Then
                        g.DrawLine(Pens.Black, CSng(60), CSng(YIndex), CSng(frmMDIForm.picMap.Width - 50), CSng(YIndex)) ' draw bottom axis line for graph
                    Else
                        g.DrawLine(Pens.LightGray, CSng(60), CSng(YIndex), CSng(frmMDIForm.picMap.Width - 50), CSng(YIndex)) 'Light horizontal axis line for graph
                    End If
                Else
                    g.DrawLine(Pens.LightGray, CSng(55), CSng(YIndex), CSng(60), CSng(YIndex)) ' tick mark
                End If

            End If
        Next i

        Dim LineColor As Color = Color.FromArgb(GraphColor)
        Dim lcz_Pen3 As New Pen(LineColor)
        Dim D1 As Integer, D2 As Integer
        Dim Rt As Rectangle

        ' Segments join consecutive points in GraphColor; with dots on, a marker goes at the far
        ' end of each segment, so the first point gets none.
        For i As Short = 1 To XDataPoints - 1
            g.DrawLine(lcz_Pen3, DataPointsX(i, 1), DataPointsY(i, 1), DataPointsX(i + 1, 1), DataPointsY(i + 1, 1))
            'if graph circle mode is set to on, put markers at each point
            If Dotson2DGraph Then
                D1 = DataPointsX(i + 1, 1) : D2 = DataPointsY(i + 1, 1)
                Rt = New Rectangle(D1 - 3, D2 - 3, 6, 6)
                g.DrawEllipse(Pens.Black, Rt)
            End If
        Next i

        ' Put changed cell indicator
        If ShowChangedCells Then
            ' 1-D maps read their changed flags from column 0 of MapChanged, while the 3-D markers
            ' read column j.
            For i As Short = 1 To XDataPoints
                If FunctionGroup(FGIndex).MapBlock(MBIndex).MapChanged(i, 0) Then
                    D1 = DataPointsX(i, 1)
                    D2 = DataPointsY(i, 1)
                    Dim R3 As New Rectangle(D1 - 3, D2 - 3, 6, 6)
                    g.DrawEllipse(Pens.Black, R3)
                End If
            Next i
        End If

        DrawCursor(g)
        UpdateStatusBar(g)
        ' The graphics and working bitmap are released after a copy is handed to picMap.
        g.Dispose()
        frmMDIForm.picMap.Image = New Bitmap(bmp)
        bmp.Dispose()
        TF.Dispose()
    End Sub

    ''' <summary>
    ''' Plots block 2 of function group 10 as a dashed gray line in the same frame as Load2DGraph.
    ''' It overwrites the shared point arrays and XInc/YInc and takes its point count from the
    ''' current XDataPoints, so Load2DGraph calls it after setting XDataPoints and before computing
    ''' its own points.
    ''' </summary>
    Public Sub DrawDriveshaft(ByRef g As Graphics)
        Dim Stub As Integer
        Dim BID, MBID, SDX As Integer
        Dim Check As Single

        Stub = 10
        MBID = 2

        BID = FunctionGroup(Stub).MapBlock(MBID).DataScaleID ' get the scale id used for the data values
        ' Same scaling as Load2DGraph: 256 raw steps over the plot height and the calibrated X
        ' range over the plot width.
        If Not (ScaleIDBlocks(BID).ScaleVal = 0) Then YInc = (frmMDIForm.picMap.Height - 50 - 50) / (256 * ScaleIDBlocks(BID).ScaleVal)
        Check = CalibrateXAxis(CShort(Stub), CShort(MBID), XDataPoints) - CalibrateXAxis(CShort(Stub), CShort(MBID), 1)
        If Not (Check = 0) Then XInc = (frmMDIForm.picMap.Width - 60 - 50) / Check
        StartX = 60 : StartY = frmMDIForm.picMap.Height - 50

        ' set up the X-axis point values
        For SDX = 1 To XDataPoints
            DataPointsX(SDX, 1) = CInt(StartX + (XInc * (CalibrateXAxis(CShort(Stub), CShort(MBID), CShort(SDX)) - CalibrateXAxis(CShort(Stub), CShort(MBID), 1))))
            DataPointsY(SDX, 1) = CInt(StartY - (YInc * (CalibrateData(CShort(Stub), CShort(MBID), CShort(SDX), 1) - ScaleIDBlocks(BID).Offset)))
        Next SDX

        Dim lcz_Pen As New Pen(Color.Gray)
        lcz_Pen.DashStyle = Drawing2D.DashStyle.Dash

        For SDX = 1 To XDataPoints - 1
            g.DrawLine(lcz_Pen, DataPointsX(SDX, 1), DataPointsY(SDX, 1), DataPointsX(SDX + 1, 1), DataPointsY(SDX + 1, 1))
        Next SDX
    End Sub

    ''' <summary>
    ''' Plots block MB of function group 10 as a green line in the Load2DGraph frame and labels its
    ''' right end "Max" when MB is 3 and "Min" otherwise. Like DrawDriveshaft, it overwrites the
    ''' shared point arrays and scales and takes its point count from XDataPoints.
    ''' </summary>
    Public Sub DrawSparkLimit(ByRef g As Graphics, ByVal MB As Integer)
        Dim Stub As Integer
        Dim TF As System.Drawing.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Dim BID, MBID, X, Y, SDX As Integer
        Dim Check As Single

        Stub = 10
        MBID = MB

        BID = FunctionGroup(Stub).MapBlock(MBID).DataScaleID ' get the scale id used for the data values
        If Not (ScaleIDBlocks(BID).ScaleVal = 0) Then YInc = (frmMDIForm.picMap.Height - 50 - 50) / (256 * ScaleIDBlocks(BID).ScaleVal)
        Check = CalibrateXAxis(CShort(Stub), CShort(MBID), XDataPoints) - CalibrateXAxis(CShort(Stub), CShort(MBID), 1)
        If Not (Check = 0) Then XInc = (frmMDIForm.picMap.Width - 60 - 50) / Check
        StartX = 60 : StartY = frmMDIForm.picMap.Height - 50

        ' set up the X-axis point values
        For SDX = 1 To XDataPoints
            DataPointsX(SDX, 1) = CInt(StartX + (XInc * (CalibrateXAxis(CShort(Stub), CShort(MBID), CShort(SDX)) - CalibrateXAxis(CShort(Stub), CShort(MBID), 1))))
            DataPointsY(SDX, 1) = CInt(StartY - (YInc * (CalibrateData(CShort(Stub), CShort(MBID), CShort(SDX), 1) - ScaleIDBlocks(BID).Offset)))
        Next SDX

        Dim pen As New Pen(Color.Green)

        For SDX = 1 To XDataPoints - 1
            g.DrawLine(pen, DataPointsX(SDX, 1), DataPointsY(SDX, 1), DataPointsX(SDX + 1, 1), DataPointsY(SDX + 1, 1))
        Next SDX

        If MB = 3 Then Callbacks.Txt = "Max" Else Callbacks.Txt = "Min"
        ' After the loop SDX equals XDataPoints, so the label sits 5 pixels right of and 8 above
        ' the last point.
        X = DataPointsX(SDX, 1) + 5 : Y = DataPointsY(SDX, 1) - 8
        g.DrawString(Callbacks.Txt, TF, Brushes.Black, CSng(X), CSng(Y))
    End Sub

    ''' <summary>
    ''' Draws the cursor for the current block from the last computed points. CursorX and CursorY
    ''' are clamped into the block first, so a cursor left from a larger block cannot index past the
    ''' arrays.
    ''' </summary>
    Public Sub DrawCursor(ByRef g As Graphics)
        Dim Dx As Integer, Dy As Integer, NDX As Short, SDX As Short

        ' make sure that cursor is within range of the current block
        If CursorX > XDataPoints Then CursorX = XDataPoints
        If CursorX < 1 Then CursorX = 1
        If CursorY > YDataPoints Then CursorY = YDataPoints
        If CursorY < 1 Then CursorY = 1

        Select Case FunctionGroup(FGIndex).MapBlock(MBIndex).Dimensions
            Case 0 ' no cursor for scalar data
            Case 1 ' if 1-D data then show vertical and horizontal cursor bars
                ' 1-D: red lines through the cursor point, spanning the plot frame that
                ' Load2DGraph uses.
                Dx = DataPointsX(CursorX, 1)
                Dy = DataPointsY(CursorX, 1)
                g.DrawLine(Pens.Red, Dx, 50, Dx, frmMDIForm.picMap.Height - 50) ' vertical cursor bar
                g.DrawLine(Pens.Red, 60, Dy, frmMDIForm.picMap.Width - 50, Dy) ' horizontal cursor bar
            Case 2 ' if 2-D data then show the cursor row and column and a circle around the cursor point
                ' 2-D: the cursor's column and row are traced in black over the surface, and a
                ' circle of diameter 2*XHAIRDIM, 16 pixels, is centered on the cursor point.
                For SDX = 1 To YDataPoints - 1
                    g.DrawLine(Pens.Black, DataPointsX(CursorX, SDX), DataPointsY(CursorX, SDX), DataPointsX(CursorX, SDX + 1), DataPointsY(CursorX, SDX + 1))
                Next SDX
                For NDX = 1 To XDataPoints - 1
                    g.DrawLine(Pens.Black, DataPointsX(NDX, CursorY), DataPointsY(NDX, CursorY), DataPointsX(NDX + 1, CursorY), DataPointsY(NDX + 1, CursorY))
                Next NDX
                Dx = DataPointsX(CursorX, CursorY) - XHAIRDIM : Dy = DataPointsY(CursorX, CursorY) - XHAIRDIM
                Dim r As New Rectangle(Dx, Dy, XHAIRDIM * 2, XHAIRDIM * 2)
                g.DrawEllipse(Pens.Black, r)
            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' Writes the cursor's axis values and data value in a row 15 pixels from the top of the graph
    ''' image, at fixed x positions. 1-D blocks show X, data and units; 2-D blocks show Y, X and the
    ''' data value in displayed units, labeled by FuelDisplayMode for function group 0, block 0.
    ''' Dimension 0 and other values draw nothing.
    ''' </summary>
    Public Sub UpdateStatusBar(ByRef g As Graphics)
        Dim Result As Single, opx As Integer, Opy As Integer
        Dim TF As System.Drawing.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Dim Txt As String

        Select Case FunctionGroup(FGIndex).MapBlock(MBIndex).Dimensions
            Case 0
            Case 1 ' update status bar
                opx = 60 : Opy = 15
                Txt = RTrim(ScaleIDBlocks(FunctionGroup(FGIndex).MapBlock(MBIndex).XScaleID).Name) & " : " & FormatDecimal(CalibrateXAxis(FGIndex, MBIndex, CursorX))
                g.DrawString(Txt, TF, Brushes.Black, CSng(opx), CSng(Opy))
                opx = 160 : Opy = 15
                Txt = RTrim(ScaleIDBlocks(FunctionGroup(FGIndex).MapBlock(MBIndex).DataScaleID).Name) & " : " & FormatDecimal(CalibrateData(FGIndex, MBIndex, CursorX, 1))
                g.DrawString(Txt, TF, Brushes.Black, CSng(opx), CSng(Opy))
                opx = 285 : Opy = 15
                Txt = "Units : " & RTrim(ScaleIDBlocks(FunctionGroup(FGIndex).MapBlock(MBIndex).DataScaleID).Units)
                g.DrawString(Txt, TF, Brushes.Black, CSng(opx), CSng(Opy))
            Case 2
                opx = 60 : Opy = 15
                Txt = RTrim(ScaleIDBlocks(FunctionGroup(FGIndex).MapBlock(MBIndex).YScaleID).Name) & " : " & FormatDecimal(CalibrateYAxis(FGIndex, MBIndex, CursorY))
                g.DrawString(Txt, TF, Brushes.Black, CSng(opx), CSng(Opy))
                opx = 160 : Opy = 15
                Txt = RTrim(ScaleIDBlocks(FunctionGroup(FGIndex).MapBlock(MBIndex).XScaleID).Name) & " : " & FormatDecimal(CalibrateXAxis(FGIndex, MBIndex, CursorX))
                g.DrawString(Txt, TF, Brushes.Black, CSng(opx), CSng(Opy))
                opx = 260 : Opy = 15
                ' UnitConversion is applied so the number matches the units the surface is drawn
                ' in.
                Result = CalibrateData(FGIndex, MBIndex, CursorX, CursorY)
                Result = UnitConversion(Result, FGIndex, MBIndex, CursorX) ' changes units if fuel display change is selected
                If FGIndex = 0 And MBIndex = 0 Then
                    Select Case FuelDisplayMode
                        Case 0
                            Txt = RTrim(ScaleIDBlocks(FunctionGroup(FGIndex).MapBlock(MBIndex).DataScaleID).Name) & " : " & FormatDecimal(Result)
                        Case 1
                            Txt = "lb/hr : " & FormatDecimal(Result)
                        Case 2
                            Txt = "Gal/Min : " & FormatDecimal(Result)
                    End Select
                Else
                    Txt = RTrim(ScaleIDBlocks(FunctionGroup(FGIndex).MapBlock(MBIndex).DataScaleID).Name) & " : " & FormatDecimal(Result)
                End If
                g.DrawString(Txt, TF, Brushes.Black, CSng(opx), CSng(Opy))
            Case Else
        End Select
        TF.Dispose()
    End Sub

    ''' <summary>
    ''' Dispatches a graph key when a block is selected, meaning MBIndex is not -1. F4/F5 step every
    ''' cell of the selected block down or up, and F8/F9 change the block's global correction.
    ''' Return, F11 and Backspace apply, recall or reset that correction. Arrows move the cursor or,
    ''' with Ctrl, edit an X breakpoint, and Escape sets StopSimulation.
    ''' </summary>
    Public Sub ProcessGraphKeys(ByVal KeyCode As Keys, ByVal CtrlKey As Boolean)
        Dim i As Single, incr As Short
        Dim x As Short, y As Short, CorrData As Short
        Dim CorrIndex As Short

        'if mbindex >-1 then grid could be visible and should respond to cgrid.setfocus events
        If Not (MBIndex = -1) Then
            CorrIndex = CorrectionIndex(FGIndex, MBIndex)
            With frmMDIForm
                Select Case KeyCode
                    Case Keys.F4
                        frmMDIForm.Cursor = Cursors.WaitCursor
                        ' Each cell is edited by moving CursorX/CursorY onto it, so after the loop
                        ' the cursor is left at (ex, ey); Ctrl makes the step 10 instead of 1.
                        For x = sx To ex
                            For y = sy To ey
                                CursorX = x
                                CursorY = y
                                If CtrlKey Then
                                    incr = -10
                                    i = EditData(FGIndex, MBIndex, CursorX, CursorY, incr)
                                Else
                                    incr = -1
                                    i = EditData(FGIndex, MBIndex, CursorX, CursorY, incr)
                                End If
                            Next y
                        Next x
                        frmMDIForm.Cursor = Cursors.Default
                        DoSelectedMap()

                    Case Keys.F5
                        frmMDIForm.Cursor = Cursors.WaitCursor
                        For x = sx To ex
                            For y = sy To ey
                                CursorX = x
                                CursorY = y
                                If CtrlKey Then
                                    incr = 10
                                    i = EditData(FGIndex, MBIndex, CursorX, CursorY, incr)
                                Else
                                    incr = 1
                                    i = EditData(FGIndex, MBIndex, CursorX, CursorY, incr)
                                End If
                            Next y
                        Next x
                        frmMDIForm.Cursor = Cursors.Default
                        DoSelectedMap()

                    Case Keys.F8
                        ' The correction keys do nothing when CorrectionIndex returns 5.
                        If Not (CorrIndex = 5) Then
                            ' Ctrl changes the correction by 10, otherwise by 1;
                            ' DoGlobalCorrections receives the new absolute value.
                            If CtrlKey Then CorrData = GlobalCorrection(CorrIndex) - 10 Else CorrData = GlobalCorrection(CorrIndex) - 1
                            DoGlobalCorrections(CorrData, CorrIndex)
                        End If

                    Case Keys.F9
                        If Not (CorrIndex = 5) Then
                            If CtrlKey Then CorrData = GlobalCorrection(CorrIndex) + 10 Else CorrData = GlobalCorrection(CorrIndex) + 1
                            DoGlobalCorrections(CorrData, CorrIndex)
                        End If

                    Case Keys.Return
                        If Not (CorrIndex = 5) Then
                            ' The current correction is written into the cursor cell, then the
                            ' correction is set back to 128, the value every reset key here uses.
                            i = EditData2(FGIndex, MBIndex, CursorX, CursorY, GlobalCorrection(CorrIndex)) ' save current vaue
                            DoGlobalCorrections(128, CorrIndex) ' reset correction
                            DoSelectedMap()
                        End If

                    Case Keys.F11
                        If Not (CorrIndex = 5) Then
                            EditData3(FGIndex, MBIndex, CursorX, CursorY, GlobalCorrection(CorrIndex)) ' recall saved point
                            DoGlobalCorrections(128, CorrIndex) ' reset correction
                            DoSelectedMap()
                        End If

                    Case Keys.Back
                        If Not (CorrIndex = 5) Then DoGlobalCorrections(128, CorrIndex)

                    Case Keys.Left
                        If CtrlKey Then
                            ' Ctrl+Left/Right nudge the X breakpoint under the cursor by one raw
                            ' step; EditAxis acts only on 1-D blocks.
                            EditAxis(FGIndex, MBIndex, CursorX, -1)
                            DoSelectedMap()
                        Else
                            ' Plain moves stay inside 1..XDim and collapse the block to the new
                            ' cursor cell through ResetPointers.
                            If CursorX > 1 Then
                                CursorX -= 1
                                ResetPointers()
                                DoSelectedMap()
                            End If
                        End If

                    Case Keys.Right
                        If CtrlKey Then
                            EditAxis(FGIndex, MBIndex, CursorX, 1)
                            DoSelectedMap()
                        Else
                            If CursorX < FunctionGroup(FGIndex).MapBlock(MBIndex).XDim Then
                                CursorX += 1
                                ResetPointers()
                                DoSelectedMap()
                            End If
                        End If

                    Case Keys.Down
                        ' Down lowers the Y index and Up raises it, within 1..YDim.
                        If CursorY > 1 Then
                            CursorY -= 1
                            ResetPointers()
                            DoSelectedMap()
                        End If

                    Case Keys.Up
                        If CursorY < FunctionGroup(FGIndex).MapBlock(MBIndex).YDim Then
                            CursorY += 1
                            ResetPointers()
                            DoSelectedMap()
                        End If

                    Case Keys.ControlKey, Keys.Insert, Keys.Tab

                    Case Keys.Escape
                        StopSimulation = True

                    Case Else
                End Select
            End With
        End If
    End Sub

    ''' <summary>
    ''' Shifts one X breakpoint of a 1-D block by inc raw steps. The calibrated value is turned back
    ''' into a raw step, moved, clamped to 0..255 and converted again before DecalibrateXAxis stores
    ''' it. Example: ScaleVal 0.5 and Offset 10 turn 20 into step 20; inc 1 gives step 21, stored as
    ''' 20.5.
    ''' </summary>
    Public Sub EditAxis(ByVal fg As Short, ByVal mb As Short, ByVal col As Short, ByVal inc As Integer)
        Dim CData As Single

        If FunctionGroup(fg).MapBlock(mb).Dimensions = 1 Then
            SID = FunctionGroup(fg).MapBlock(mb).XScaleID
            CData = CalibrateXAxis(FGIndex, MBIndex, CursorX)
            CData = (CData - ScaleIDBlocks(SID).Offset) / ScaleIDBlocks(SID).ScaleVal
            CData += inc
            If CData < 0 Then CData = 0
            If CData > 255 Then CData = 255
            CData = (CData * ScaleIDBlocks(SID).ScaleVal) + ScaleIDBlocks(SID).Offset
            DecalibrateXAxis(fg, mb, col, CData)
            mFile(FileID).FileChanged = True
        End If
    End Sub

    ''' <summary>
    ''' Collapses the selected block to the cursor cell; the arrow-key cursor moves call this after
    ''' each step.
    ''' </summary>
    Public Sub ResetPointers()
        sx = CursorX : sy = CursorY
        ex = sx : ey = sy
    End Sub

    ''' <summary>
    ''' Asks frmBlockEdit for a number with NumericFlag 0 and, on OK, multiplies every cell of the
    ''' selected block by NumericValue in calibrated units, with no unit conversion. Example: a cell
    ''' of 20 times 1.1 is passed to DecalibrateData as 22.
    ''' </summary>
    Public Sub MultiplyGraphRange()
        Dim Result As Single
        Dim r As Integer, c As Integer

        NumericFlag = 0
        If frmBlockEdit.ShowDialog() = DialogResult.OK Then
            frmMDIForm.Cursor = Cursors.WaitCursor
            For r = sx To ex
                For c = sy To ey
                    Result = CalibrateData(FGIndex, MBIndex, CShort(r), CShort(c))
                    Result *= NumericValue
                    DecalibrateData(FGIndex, MBIndex, CShort(r), CShort(c), Result)
                Next c
            Next r
            frmMDIForm.Cursor = Cursors.Default
            DoSelectedMap()
        End If
    End Sub

    ''' <summary>
    ''' With NumericFlag 1, sets every cell of the block to NumericValue after UnitDeConversion
    ''' turns the displayed unit back into the stored one for that cell's X index.
    ''' </summary>
    Public Sub FillGraphRange()
        Dim Result As Single
        Dim r As Integer, c As Integer

        NumericFlag = 1
        If frmBlockEdit.ShowDialog() = DialogResult.OK Then
            frmMDIForm.Cursor = Cursors.WaitCursor
            For r = sx To ex
                For c = sy To ey
                    Result = NumericValue
                    Result = UnitDeConversion(Result, FGIndex, MBIndex, r) ' changes unit to hex if fuel Dt is on

                    DecalibrateData(FGIndex, MBIndex, CShort(r), CShort(c), Result)
                Next c
            Next r
            frmMDIForm.Cursor = Cursors.Default
            DoSelectedMap()
        End If
    End Sub

    ''' <summary>
    ''' With NumericFlag 2, adds NumericValue, converted back from the displayed unit, to every cell
    ''' of the block.
    ''' </summary>
    Public Sub OffsetGraphRange()
        Dim Result As Single
        Dim r As Integer, c As Integer

        NumericFlag = 2
        If frmBlockEdit.ShowDialog() = DialogResult.OK Then
            frmMDIForm.Cursor = Cursors.WaitCursor
            For r = sx To ex
                For c = sy To ey
                    Result = CalibrateData(FGIndex, MBIndex, CShort(r), CShort(c))
                    Result += UnitDeConversion(NumericValue, FGIndex, MBIndex, r) ' changes uint to hex if FuelDt is on
                    DecalibrateData(FGIndex, MBIndex, CShort(r), CShort(c), Result)
                Next c
            Next r
            frmMDIForm.Cursor = Cursors.Default
            DoSelectedMap()
        End If
    End Sub

    ''' <summary>
    ''' Replaces each cell of a 2-D block with the average of itself and its neighbors, first along
    ''' Y in every row, then along X in every column. Values are written back as the loop goes, so
    ''' later averages already include smoothed neighbors. At the edges only neighbors inside the
    ''' block count: for c = 1, Base starts at 0, which is skipped, so cells 1 and 2 are averaged.
    ''' Changed-cell flags are reset and the graph redrawn for every block type.
    ''' </summary>
    Public Sub SmoothMapSurface()
        Dim Avg As Single
        Dim Cnt As Integer, Base As Integer
        Dim X As Single   ' used to hold avg value of three adjacent blocks
        Dim NumBlocks As Integer = 3
        Dim r As Integer, c As Integer

        If FunctionGroup(FGIndex).MapBlock(MBIndex).Dimensions = 2 Then
            For r = 1 To FunctionGroup(FGIndex).MapBlock(MBIndex).XDim
                For c = 1 To FunctionGroup(FGIndex).MapBlock(MBIndex).YDim
                    Avg = 0 : Cnt = 0
                    ' Int(3/2) = 1, so the window covers c-1, c and c+1.
                    Base = c - Int(NumBlocks / 2)
                    For i As Integer = 1 To NumBlocks
                        If Base <= FunctionGroup(FGIndex).MapBlock(MBIndex).YDim And Base > 0 Then
                            Avg += CalibrateData(FGIndex, MBIndex, CShort(r), CShort(Base))
                            Cnt += 1
                        End If
                        Base += 1
                    Next i
                    X = Avg / Cnt
                    DecalibrateData(FGIndex, MBIndex, CShort(r), CShort(c), X)
                Next c
            Next r
            For c = 1 To FunctionGroup(FGIndex).MapBlock(MBIndex).YDim
                For r = 1 To FunctionGroup(FGIndex).MapBlock(MBIndex).XDim
                    Avg = 0 : Cnt = 0
                    Base = r - Int(NumBlocks / 2)
                    For i As Integer = 1 To NumBlocks
                        If Base <= FunctionGroup(FGIndex).MapBlock(MBIndex).XDim And Base > 0 Then
                            Avg += CalibrateData(FGIndex, MBIndex, CShort(Base), CShort(c))
                            Cnt += 1
                        End If
                        Base += 1
                    Next i
                    X = Avg / Cnt
                    DecalibrateData(FGIndex, MBIndex, CShort(r), CShort(c), X)
                Next r
            Next c
        End If

        ResetMapChangedFlags()
        DoSelectedMap()
    End Sub

    ''' <summary>
    ''' Fills the cells strictly between sy and ey in each column of the block with evenly spaced
    ''' values, keeping the two end cells as anchors; it needs at least one cell between them.
    ''' Example: 10 at sy = 1 and 30 at ey = 5 give a step of 5, writing 15, 20 and 25 to cells 2 to
    ''' 4.
    ''' </summary>
    Public Sub InterpolateVerticalGraph()
        Dim NewScaledDataPoint As Single, data As Single
        Dim r As Integer, c As Integer

        If ey - sy > 1 Then
            frmMDIForm.Cursor = Cursors.WaitCursor
            For r = sx To ex
                If FunctionGroup(FGIndex).MapBlock(MBIndex).Dimensions = 2 Then
                    NewScaledDataPoint = (CalibrateData(FGIndex, MBIndex, CShort(r), ey) - CalibrateData(FGIndex, MBIndex, CShort(r), sy)) / (ey - sy)
                    data = CalibrateData(FGIndex, MBIndex, CShort(r), sy)
                Else
                    ' Other map types take the step from indices sy and ey with second index 1.
                    NewScaledDataPoint = (CalibrateData(FGIndex, MBIndex, ey, 1) - CalibrateData(FGIndex, MBIndex, sy, 1)) / (ey - sy)
                    data = CalibrateData(FGIndex, MBIndex, sy, CShort(r))
                End If

                For c = sy + 1 To ey - 1
                    ' The value is accumulated, so each write is the start value plus c - sy
                    ' steps.
                    data += NewScaledDataPoint
                    DecalibrateData(FGIndex, MBIndex, CShort(r), CShort(c), data)
                Next c
            Next r
            frmMDIForm.Cursor = Cursors.Default
            DoSelectedMap()
        End If
    End Sub

    ''' <summary>
    ''' Same linear fill along X: for each row c of the block, cells strictly between sx and ex step
    ''' evenly from the sx cell's value to the ex cell's; nothing happens unless at least one cell
    ''' lies between.
    ''' </summary>
    Public Sub InterpolateHorizontalGraph()
        Dim NewScaledDataPoint As Single, data As Single
        Dim r As Integer, c As Integer
        If ex - sx > 1 Then
            frmMDIForm.Cursor = Cursors.WaitCursor
            For c = sy To ey
                NewScaledDataPoint = (CalibrateData(FGIndex, MBIndex, ex, CShort(c)) - CalibrateData(FGIndex, MBIndex, sx, CShort(c))) / (ex - sx)
                data = CalibrateData(FGIndex, MBIndex, sx, CShort(c))
                For r = sx + 1 To ex - 1
                    data += NewScaledDataPoint
                    DecalibrateData(FGIndex, MBIndex, CShort(r), CShort(c), data)
                Next r
            Next c
            frmMDIForm.Cursor = Cursors.Default
            DoSelectedMap()
        End If
    End Sub

    ''' <summary>
    ''' Puts xCursor and yCursor into a new shape container whose parent is picMap, so they draw
    ''' over the graph, and disables both.
    ''' </summary>
    Public Sub CreateCursor()
        Dim SC As New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        SC.Parent = frmMDIForm.picMap

        xCursor.Parent = SC
        xCursor.Enabled = False
        yCursor.Parent = SC
        yCursor.Enabled = False
    End Sub

    ''' <summary>
    ''' Places xCursor as a 16-pixel box centered on the screen point of cell (i, j), as last
    ''' computed by a draw routine, with a 4-pixel border.
    ''' </summary>
    Public Sub MoveCursor(ByVal i As Integer, ByVal j As Integer)
        Dim Dx As Integer = DataPointsX(i, j)
        Dim Dy As Integer = DataPointsY(i, j)

        xCursor.Left = Dx - 8
        xCursor.Top = Dy - 8
        xCursor.Width = 16
        xCursor.Height = 16
        xCursor.BorderWidth = 4
    End Sub

End Module
