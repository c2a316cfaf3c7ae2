Imports System.Runtime.InteropServices

Public NotInheritable Class RadialChart
    <DllImport("gdi32.dll", EntryPoint:="BitBlt", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Private Shared Function BitBlt(ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) As Boolean
    End Function

    Private bmpBack, bmpMaster, bmpLabel As Bitmap
    Private bmpFore As Bitmap = Nothing
    Private mySeriesName As New ArrayList
    Private mySeriesValue As New ArrayList
    Private myOldHot As Integer = -1
    Private ArrPoints() As Single = {0, 10, 45, 75, 100, 130, 170, 200, 225, 250, 270, 300, 315, 345, 360}

    Sub New()
        Dim i As Short
        Dim d As Integer

        ' Pairs each angle from 270 down to 90 with its mirror above 270, so 270 goes with 271 and
        ' 269 with 272. At 90 the mirror 451 wraps to 90 and is skipped as a duplicate.
        For i = 270 To 90 Step -1
            mirroredAngles.Add(i)
            'for other side 
            d = 270 + (270 - i) + 1
            d = d Mod 361
            If Not d = i Then
                mirroredAngles.Add(d)
            End If

        Next

        'sub new end
    End Sub

    Dim PieColors() As Color = {Color.Blue, Color.Green, Color.Cyan, Color.Red, Color.Magenta, Color.Yellow, Color.BlueViolet, Color.Orange, Color.LightBlue, Color.LightGreen, Color.LightCyan, Color.Pink, Color.Maroon, Color.LightYellow, Color.SkyBlue}
    Dim mirroredAngles As New ArrayList

    ''' <summary>
    ''' Setting myOldHot to -1 makes the next hover redraw. The bitmaps from the last Render are
    ''' kept, so Present still shows the old chart until Render runs again.
    ''' </summary>
    Public Sub Reset()
        mySeriesName.Clear()
        mySeriesValue.Clear()
        myOldHot = -1

        If bmpFore IsNot Nothing Then bmpFore.Dispose()
        bmpFore = Nothing
    End Sub

    ''' <summary>
    ''' The value is kept as text and parsed again on every Render and hover test.
    ''' </summary>
    Public Sub AddEntry(ByVal SeriesName As String, ByVal ValueForSeries As String)
        mySeriesName.Add(SeriesName)
        mySeriesValue.Add(ValueForSeries)
    End Sub

    Public Sub Render(ByRef PbxSource As PictureBox)
        Dim MidAngle As Integer
        Dim ConsHeight, ConsWidth As Integer
        Dim GFX, GFXBack, GFXLabel As Graphics
        Dim ConsBorder As Double
        Dim clrNumber As Short
        Dim LineEndX, LabelX, LineEndY, LabelY As Integer
        Dim PieHeightPercent, PieWidthPercent, PounterSngl, PieRatio As Single
        Dim ConsX, LastLabelY, ConsLabelDistance, PieHeight, IcnPieHeight, PieX, PieY, Counter, PieWidth, PieDiameter As Integer
        Dim AngleRad As Double
        Dim SliceCount As Short
        Dim Radius, ConsDegree, LineStartX, LineStartY, TextX, TextY, ConsYDistance As Integer
        Dim ClrDark As Color
        Dim OuterDistance, LineGap, ConsHeightDistance As Double
        Dim SngDirection As Integer
        Dim SngLabelText As Short
        Dim LblFont As Font
        Dim TxtHeight, SngLen, PntStart As Integer
        Dim SngGapSpace As Short
        Dim SngAngle As Single
        Dim SngTextHeight, SngLabelHeight, SngLabelWidth As Integer

        Dim myValues As Array = ToSliceBoundaries(mySeriesValue.ToArray)

        If bmpBack IsNot Nothing Then bmpBack.Dispose()
        If bmpMaster IsNot Nothing Then bmpMaster.Dispose()
        If bmpLabel IsNot Nothing Then bmpLabel.Dispose()
        bmpBack = Nothing
        bmpMaster = Nothing
        bmpLabel = Nothing

        Dim GFXOrg As Graphics = PbxSource.CreateGraphics

        bmpBack = New Bitmap(PbxSource.ClientSize.Width, PbxSource.ClientSize.Height, GFXOrg)
        bmpMaster = New Bitmap(PbxSource.ClientSize.Width, PbxSource.ClientSize.Height, GFXOrg)
        bmpLabel = New Bitmap(PbxSource.ClientSize.Width, PbxSource.ClientSize.Height, GFXOrg)

        GFXBack = Graphics.FromImage(bmpBack)
        GFX = Graphics.FromImage(bmpMaster)
        GFXLabel = Graphics.FromImage(bmpLabel)

        'get image height, width
        ConsHeight = PbxSource.Height
        ConsWidth = PbxSource.Width
        PieHeightPercent = 0.6
        ' calculate pie Height percentage
        IcnPieHeight = ConsHeight * PieHeightPercent

        'calculate pie width percentage
        PieWidthPercent = 0.625
        ' Example: a 400 x 300 box gives IcnPieHeight 180, PieDiameter 250, ConsX 75,
        ' ConsYDistance 60, PieHeight 140, PieWidth 230 and PieRatio about 0.61. FindHotArea
        ' and ShowHotArea repeat this layout and must match it to find the same slice positions.
        PieDiameter = ConsWidth * PieWidthPercent

        'cordinates---
        ConsYDistance = (ConsHeight - IcnPieHeight) / 2
        ConsX = (ConsWidth - PieDiameter) / 2
        ConsBorder = 10
        ConsDegree = ConsBorder * 2
        ConsLabelDistance = 20
        PieHeight = IcnPieHeight - ConsDegree - ConsLabelDistance
        PieWidth = PieDiameter - ConsDegree
        PounterSngl = 1
        PieRatio = PieHeight / PieWidth

        ' For a pie taller than it is wide, the vertical factor becomes 1 and the horizontal
        ' factor shrinks instead.
        If PieHeight > PieWidth Then
            PounterSngl = PieWidth / PieHeight
            PieRatio = 1
        End If

        'count of slices drawn, which picks the colour
        SliceCount = 0

        'Draw back image
        For Counter = myValues.GetLowerBound(0) To myValues.GetUpperBound(0) - 1
            ' Equal boundaries mean a zero value and no slice is filled for it. Counter still
            ' indexes mySeriesName, so names stay matched to values by position.
            If myValues(Counter + 1) <> myValues(Counter) Then
                MidAngle = myValues(Counter) + (myValues(Counter + 1) - myValues(Counter)) / 2

                AngleRad = MidAngle / (180 / Math.PI)

                ' Cycles through only the first 14 colours (Mod 14). SliceCount counts drawn
                ' slices, so a skipped zero-width entry does not use up a colour.
                clrNumber = SliceCount Mod (PieColors.Length - 1)

                ClrDark = Darken(PieColors(clrNumber))

                ' Moves each slice 10 px outward along its mid-angle to split the slices apart.
                ' PounterSngl and PieRatio scale the offset to the ellipse, with factor 1 on the
                ' longer axis. GDI+ measures angles clockwise from the x-axis, which matches
                ' cos/sin with y pointing down.
                PieX = Convert.ToInt32(ConsBorder * (Math.Cos(AngleRad) * PounterSngl)) + ConsBorder + ConsX
                PieY = Convert.ToInt32(ConsBorder * (Math.Sin(AngleRad) * PieRatio)) + ConsBorder + ConsYDistance

                GFXBack.FillPie(New SolidBrush(ClrDark), PieX, PieY, PieWidth, PieHeight, myValues(Counter), myValues(Counter + 1) - myValues(Counter))

                SliceCount += 1

                GFX.FillPie(New SolidBrush(PieColors(clrNumber)), PieX, PieY, PieWidth, PieHeight, myValues(Counter), myValues(Counter + 1) - myValues(Counter))
            End If
        Next

        'radius for the label lines
        If PieHeight > PieWidth Then
            ' Uses the larger half-axis, so leader lines start 10 px outside the pie and end 30 px
            ' further out.
            Radius = PieHeight / 2
        Else
            Radius = PieWidth / 2
        End If

        'label
        LastLabelY = 0
        For Counter = myValues.GetLowerBound(0) To myValues.GetUpperBound(0) - 1

            'for line distance in array
            ConsHeightDistance = Radius + 10
            LineGap = 30
            OuterDistance = ConsHeightDistance + LineGap

            If myValues(Counter + 1) <> myValues(Counter) Then

                MidAngle = myValues(Counter) + (myValues(Counter + 1) - myValues(Counter)) / 2

                AngleRad = MidAngle / (180 / Math.PI)

                '//line

                'first pnt
                LineStartX = Convert.ToInt32(ConsHeightDistance * (Math.Cos(AngleRad) * PounterSngl)) + ConsBorder + ConsX
                LineStartY = Convert.ToInt32(ConsHeightDistance * (Math.Sin(AngleRad) * PieRatio)) + ConsBorder + ConsYDistance

                'next pnt
                LineEndX = Convert.ToInt32(OuterDistance * (Math.Cos(AngleRad) * PounterSngl)) + ConsBorder + ConsX
                LineEndY = Convert.ToInt32(OuterDistance * (Math.Sin(AngleRad) * PieRatio)) + ConsBorder + ConsYDistance

                'shifting line according to the pie chart
                LineStartX = LineStartX + (PieWidth / 2)
                ' Offsets are measured from the pie's top-left corner; adding half the size moves
                ' them to the centre.
                LineStartY = LineStartY + (PieHeight / 2)

                LineEndX = LineEndX + (PieWidth / 2)
                LineEndY = LineEndY + (PieHeight / 2)

                'line
                LabelX = LineEndX
                LabelY = LineEndY

                GFXLabel.DrawLine(Pens.DarkGray, LineStartX, LineStartY, LineEndX, LineEndY)

                If LineEndY > LineStartY Then
                    SngDirection = 1
                    SngLen = LineEndY
                    SngTextHeight = LineStartY
                Else
                    SngDirection = -1
                    SngLen = LineStartY
                    SngTextHeight = LineEndY
                End If

                'label
                SngLabelText = 5
                SngGapSpace = 3
                ' Ratio of the smaller to the larger line Y, so PntStart adds at most 5 px in the
                ' line's direction.
                SngAngle = SngTextHeight / SngLen

                SngLabelHeight = 9
                SngLabelWidth = 20

                PntStart = SngAngle * SngLabelText * SngDirection
                TxtHeight = SngLabelHeight * 0.66

                SngGapSpace *= SngDirection

                ' Pushes the label away from the centre, 1 px at a time, until it is more than 7
                ' px from the previous label's Y. Only the previous label is checked. LastLabelY
                ' starts at 0, so the first label is also moved away from the top edge.
                Do While Math.Abs(LabelY - LastLabelY) <= SngLabelHeight - 2
                    LabelY += (1 * SngDirection)
                Loop

                LastLabelY = LabelY

                LabelY += PntStart

                TextX = (LabelX - SngLabelWidth)
                TextY = (LabelY + PntStart) - TxtHeight + SngGapSpace

                ' This line is vertical because LabelX equals LineEndX. Its length is the shift
                ' made by the loop above.
                GFXLabel.DrawLine(Pens.DarkGray, LineEndX, LineEndY, LabelX, LabelY)

                'draw text
                LblFont = New Font(FontFamily.GenericSansSerif, SngLabelHeight, FontStyle.Regular, GraphicsUnit.Pixel)
                GFXLabel.DrawString(mySeriesName(Counter), LblFont, Brushes.Black, Convert.ToSingle(TextX), Convert.ToSingle(TextY))

                LblFont.Dispose()

            End If

        Next

        GFXBack.Dispose()
        GFX.Dispose()
        GFXLabel.Dispose()
        GFXOrg.Dispose()
        Present(PbxSource)
    End Sub

    ''' <summary>
    ''' Redraws only when the hovered slice changes. Clearing bmpFore before Present removes the old
    ''' outline, then ShowHotArea builds a new one and presents again.
    ''' </summary>
    Public Function UpdateHover(ByVal X As Integer, ByVal Y As Integer, ByRef PbxSource As PictureBox) As Integer
        Dim H As Integer = FindHotArea(X, Y, PbxSource)
        'if hot area is diffrent than last hot area..
        If Not H = myOldHot Then
            'refresh the display
            If bmpFore IsNot Nothing Then bmpFore.Dispose()
            bmpFore = Nothing
            Present(PbxSource)
            If H > -1 Then ShowHotArea(H, PbxSource)
            myOldHot = H
        End If
        'return hot area number
        Return H
    End Function

    Private Function FindHotArea(ByVal X As Integer, ByVal Y As Integer, ByVal PbxSource As PictureBox) As Integer
        Dim MidAngle As Integer
        Dim myValues As Array = ToSliceBoundaries(mySeriesValue.ToArray)
        Dim ConsHeight, ConsWidth As Integer
        Dim GFX As Graphics
        Dim ConsBorder As Double

        Dim GFXORG As Graphics = PbxSource.CreateGraphics
        Dim PieHeightPercent, PieWidthPercent, PounterSngl, PieRatio As Single
        Dim ConsX As Integer
        Dim TempBOT As Bitmap

        Dim ConsLabelDistance, PieHeight, IcnPieHeight, PieX, PieY, Counter, PieWidth, PieDiameter, ConsDegree, ConsYDistance As Integer
        Dim AngleRad As Double
        Dim HotArea As Integer

        'create graphics object 
        TempBOT = New Bitmap(PbxSource.ClientSize.Width, PbxSource.ClientSize.Height, GFXORG)
        GFX = Graphics.FromImage(TempBOT)

        'get image height, width
        ConsHeight = PbxSource.Height
        ConsWidth = PbxSource.Width
        PieHeightPercent = 0.6

        'get 60% of image paint from height
        IcnPieHeight = ConsHeight * PieHeightPercent

        'get 62.5% of image width
        PieWidthPercent = 0.625

        'diameter for pie
        PieDiameter = ConsWidth * PieWidthPercent

        '' cordinates of pie chart at center of image
        ConsYDistance = (ConsHeight - IcnPieHeight) / 2
        ConsX = (ConsWidth - PieDiameter) / 2

        'gap bet. all four sides of image and pie-chart 
        ConsBorder = 10
        ConsDegree = ConsBorder * 2

        'calc pie draw area height and width
        ConsLabelDistance = 20
        PieHeight = IcnPieHeight - ConsDegree - ConsLabelDistance
        PieWidth = PieDiameter - ConsDegree

        'pie width different from pie height, so the different radius is introduced by the pointer 
        PounterSngl = 1
        PieRatio = PieHeight / PieWidth

        If PieHeight > PieWidth Then
            PounterSngl = PieWidth / PieHeight
            PieRatio = 1
        End If

        HotArea = -1

        ' Each slice is filled black on the same scratch bitmap and the pixel is tested straight
        ' after, so the result is the first slice in order that covers (X, Y), or -1. X and Y must
        ' lie inside the client area, or GetPixel throws.
        For Counter = myValues.GetLowerBound(0) To myValues.GetUpperBound(0) - 1
            If myValues(Counter + 1) <> myValues(Counter) Then

                'degree calculation of value
                MidAngle = myValues(Counter) + (myValues(Counter + 1) - myValues(Counter)) / 2

                AngleRad = MidAngle / (180 / Math.PI)

                PieX = Convert.ToInt32(ConsBorder * (Math.Cos(AngleRad) * PounterSngl)) + ConsBorder + ConsX
                PieY = Convert.ToInt32(ConsBorder * (Math.Sin(AngleRad) * PieRatio)) + ConsBorder + ConsYDistance

                ' Only the raised top-layer position of a slice is tested; the shadow layers that
                ' Present draws lower down are not counted.
                GFX.FillPie(Brushes.Black, PieX, PieY, PieWidth, PieHeight, myValues(Counter), myValues(Counter + 1) - myValues(Counter))

                'get clicked color
                Dim HotPnt As Color = TempBOT.GetPixel(X, Y)
                If HotPnt.ToArgb = Color.Black.ToArgb Then
                    'The first black pixel I find will do
                    HotArea = Counter
                    Exit For
                End If
            End If
        Next

        'release graphics object
        GFX.Dispose()
        TempBOT.Dispose()
        GFXORG.Dispose()

        'return hot area
        Return HotArea
    End Function

    ''' <summary>
    ''' Render must have run first, because bmpFore is cloned from bmpMaster. HotArea must be a
    ''' slice index that has a following boundary.
    ''' </summary>
    Private Sub ShowHotArea(ByVal HotArea As Integer, ByVal PbxSource As PictureBox)
        'make appropriate area "black"
        'copy the visible one
        bmpFore = CType(bmpMaster.Clone, Bitmap)

        Dim MidAngle As Integer
        'get values
        Dim myValues As Array = ToSliceBoundaries(mySeriesValue.ToArray)

        Dim ConsHeight, ConsWidth As Integer
        Dim GFX As Graphics
        Dim ConsBorder As Double
        'Get graphics object
        Dim GFXOR As Graphics = PbxSource.CreateGraphics
        Dim PieHeightPercent, PieWidthPercent, PounterSngl, PieRatio As Single
        Dim IcnPieHeight, PieDiameter, ConsYDistance, ConsX, ConsDegree, ConsLabelDistance, PieHeight, PieWidth As Integer
        Dim X, PieX, PieY As Integer
        Dim AngleRad As Double

        '' draw pie chart
        GFX = Graphics.FromImage(bmpFore)

        'get image height, width
        ConsHeight = PbxSource.Height
        ConsWidth = PbxSource.Width
        PieHeightPercent = 0.6

        'get 60% of image paint from height
        IcnPieHeight = ConsHeight * PieHeightPercent

        'get 62.5% of image width
        PieWidthPercent = 0.625

        'diameter for pie
        PieDiameter = ConsWidth * PieWidthPercent

        '' cordinates of pie chart at center of image
        ConsYDistance = (ConsHeight - IcnPieHeight) / 2
        ConsX = (ConsWidth - PieDiameter) / 2

        'gap bet. all four sides of image and pie-chart 
        ConsBorder = 10
        ConsDegree = ConsBorder * 2

        'calc pie draw area height and width
        ConsLabelDistance = 20
        PieHeight = IcnPieHeight - ConsDegree - ConsLabelDistance
        PieWidth = PieDiameter - ConsDegree

        'pie width different from pie height, so the different radius is introduced by the pointer 
        PounterSngl = 1
        PieRatio = PieHeight / PieWidth

        If PieHeight > PieWidth Then
            PounterSngl = PieWidth / PieHeight
            PieRatio = 1
        End If

        X = HotArea

        'this should give me the pie angle of the middle of the current pie slice area  
        MidAngle = myValues(X) + (myValues(X + 1) - myValues(X)) / 2

        'convert to radians
        AngleRad = MidAngle / ((360 / 2) / Math.PI)

        PieX = Convert.ToInt32(ConsBorder * (Math.Cos(AngleRad) * PounterSngl)) + ConsBorder + ConsX
        PieY = Convert.ToInt32(ConsBorder * (Math.Sin(AngleRad) * PieRatio)) + ConsBorder + ConsYDistance

        GFX.DrawPie(Pens.Black, PieX, PieY, PieWidth, PieHeight, myValues(X), myValues(X + 1) - myValues(X))

        'using graphics object 
        GFX.Dispose()
        GFXOR.Dispose()
        Present(PbxSource)
    End Sub

    ''' <summary>
    ''' Render must have run first, since bmpBack and bmpLabel are drawn without a Nothing check.
    ''' </summary>
    Public Sub Present(ByRef PbxSource As PictureBox)
        'make the final circle
        'fake a semi 3d pie chart
        Dim GFXOR As Graphics

        'temporary bitmap
        Dim TempBOT As Bitmap

        'image
        Dim TempImage As Image

        Dim DuplicateCount As Short = 10
        GFXOR = PbxSource.CreateGraphics
        Dim X As Short

        ' A blank bitmap the size of the client area is set and then cloned to give an empty
        ' canvas. The image it replaces is released.
        Dim OldImage As Image = PbxSource.Image
        TempBOT = New Bitmap(PbxSource.ClientSize.Width, PbxSource.ClientSize.Height, GFXOR)
        PbxSource.Image = TempBOT
        GFXOR.Dispose()
        If OldImage IsNot Nothing Then OldImage.Dispose()

        'get a copy of the image
        TempImage = CType(PbxSource.Image.Clone, Image)

        'get image graphics
        GFXOR = Graphics.FromImage(TempImage)

        ' Stacks the dark image 10 times, from 10 px down to 1 px below, to fake the pie's
        ' thickness. The top layer and then the labels are drawn last so nothing covers them.
        For X = DuplicateCount To 1 Step -1
            GFXOR.DrawImage(bmpBack, 0, 0 + X)

            If Not bmpFore Is Nothing Then
                GFXOR.DrawImage(bmpFore, 0, 0 + X - 1)
            End If
        Next
        'if the fore object exists then it is drawn, if not, draw normal
        If Not bmpFore Is Nothing Then
            GFXOR.DrawImage(bmpFore, 0, 0)
        ElseIf Not bmpMaster Is Nothing Then
            GFXOR.DrawImage(bmpMaster, 0, 0)
        End If
        GFXOR.DrawImage(bmpLabel, 0, 0)

        GFXOR.Dispose()

        PbxSource.Image = TempImage
        TempBOT.Dispose()
    End Sub

    ''' <summary>
    ''' Turns the raw values into cumulative slice boundaries in degrees, starting at 0, so n
    ''' entries give n+1 boundaries and slice k spans boundary k to k+1. For values 1, 1, 2 the
    ''' result is 0, 90, 180, 360. With no entries the result is just {0} and nothing is drawn.
    ''' </summary>
    Private Function ToSliceBoundaries(ByVal inputvalues As Array) As Array

        Dim degree As Short
        Dim result As New ArrayList
        result.Add(0)
        Dim total As Long

        'get all values and cal. total
        For Each objTemp As Object In inputvalues
            total += Convert.ToInt64(objTemp.ToString)
        Next

        'cal. degrees
        For Each objValue As Object In inputvalues
            ' degree is a Short, so each running sum is rounded and the last boundary can miss
            ' 360: seven equal values end at 357. Each value must be whole-number text, or
            ' Convert.ToInt64 throws. If the total is zero this division has no number result and
            ' the conversion to Short throws.
            degree += Convert.ToInt64(objValue.ToString) / total * 360
            result.Add(degree)
        Next

        Return result.ToArray
    End Function

    ''' <summary>
    ''' Lowers each channel by 40, clamped at 0, and keeps alpha. Orange (255, 165, 0) becomes (215,
    ''' 125, 0).
    ''' </summary>
    Public Function Darken(ByVal Col As Color) As Color
        Dim Temp As Short = -40

        Dim RE As Integer = Col.R + Temp
        Dim GR As Integer = Col.G + Temp
        Dim BL As Integer = Col.B + Temp
        If RE > 255 Then RE = 255
        If GR > 255 Then GR = 255
        If BL > 255 Then BL = 255
        If RE < 0 Then RE = 0
        If GR < 0 Then GR = 0
        If BL < 0 Then BL = 0
        Return Color.FromArgb(Col.A, RE, GR, BL)
    End Function

    'End of class
End Class
