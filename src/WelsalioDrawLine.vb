Option Explicit On
Public Class WelsalioDrawLine

    Private dxPixel As Single ' the graphing region width in pixels
    Private pX As Single ' Pixel X coordinate
    Private dX As Single ' The X difference between the two extremes
    Private dyPixel As Single ' the graphing region height in pixels
    Private pY As Single ' Pixel y coordinate
    Private dY As Single ' The y difference between the two extremes

    Public graFix As Graphics
    Public g2 As Graphics
    Private pX1 As Single, pY1 As Single, pX2 As Single, pY2 As Single
    Private smallX As Single, smallY As Single
    Private rectF As RectangleF
    Private pictureBoxHeight As Integer
    Private pictureBoxWidth As Integer
    Private width As Single
    Private height As Single
    Public bmp As Bitmap
    Public bmp2 As Bitmap
    Public DrawMovingImage As Image
    Public PictureBoxScale As Single ' Scale factor for conversions
    Public pictureBoxControl As PictureBox ' The picture box control drawn on
    Public leftMargin As Integer = 25 ' Left margin in pixels
    Public rightMargin As Integer = 10 ' Right margin in pixels
    Public bottomMargin As Integer = 25 ' Bottom margin in pixels
    Public topMargin As Integer = 20 ' Top Margin in pixels
    Public penColor As Color = Color.Black
    Public Style As Drawing2D.DashStyle = Drawing2D.DashStyle.Solid
    Public lineWidth As Integer = 2
    Public fillBrush As Brush = Brushes.Black
    Public stringBrush As Brush = Brushes.Black
    Public drawPenR As Pen

    ' String drawing variables
    Private stF As New StringFormat
    Private StringFFamily As New FontFamily("arial")
    Private StringFont As New Font(StringFFamily, 10, _
        FontStyle.Regular, GraphicsUnit.Pixel)
    Public gridSpacing As Single = 0.5 ' Grid line spacing (default value)

    Public xMax As Single = 10.0
    Public xMin As Single = 0.0
    Public yMax As Single = 10.0
    Public yMin As Single = 0.0

    ' Constructor
    Public Sub New(ByVal picbox As PictureBox)
        ' Set the picture box
        pictureBoxControl = picbox
        ' The size is read only here, so the margins must fit inside the box and later resizing is
        ' not picked up.
        pictureBoxWidth = pictureBoxControl.Width
        pictureBoxHeight = pictureBoxControl.Height
        dxPixel = pictureBoxWidth - leftMargin - rightMargin
        dyPixel = pictureBoxHeight - bottomMargin - topMargin
        graFix = GetGraphicsObject()
        SetMinMaxForPictureBox()
    End Sub
    Public Function Clear() As Single
        graFix.Clear(pictureBoxControl.BackColor)
    End Function

    Public Sub SetMinMaxForPictureBox()
        ' Equal extremes would divide by zero, so the scale and limits are left as they were.
        If xMax = xMin Or yMax = yMin Then
            Exit Sub
        End If
        Dim ratioX As Single, ratioY As Single
        ratioX = (xMax - xMin) / dxPixel
        ratioY = (yMax - yMin) / dyPixel
        ' Both axes share one scale so shapes keep their proportions; the axis with the larger
        ' units-per-pixel ratio fills its pixel span exactly. Example: a 200 by 100 pixel region
        ' with 0..10 on both axes gives ratios 0.05 and 0.1, so the scale is 100 / 10 = 10 pixels
        ' per unit.
        If ratioX > ratioY Then
            PictureBoxScale = dxPixel / (xMax - xMin)
        Else
            PictureBoxScale = dyPixel / (yMax - yMin)
        End If
        ' The other axis is stretched to fill its pixels, so in the example above xMax becomes 0 +
        ' 200 / 10 = 20. YCoord relies on yMax being set here.
        xMax = xMin + dxPixel / PictureBoxScale
        yMax = yMin + dyPixel / PictureBoxScale

    End Sub
    ' PixelsX: Convert math x to pixels
    Public Function PixelsX(ByVal X As Single) As Single
        PixelsX = leftMargin + (X - xMin) * PictureBoxScale
    End Function

    ' PixelsY: Convert math y to pixels
    Public Function PixelsY(ByVal Y As Single) As Single
        ' Pixel rows grow downward, so y is measured from yMax. Example: yMax 10, scale 10,
        ' topMargin 20 gives y = 10 at row 20 and y = 0 at row 120.
        PixelsY = (yMax - Y) * PictureBoxScale + topMargin
    End Function

    Public Function GetGraphicsObjectFromBmp() As Graphics
        bmp2 = New Bitmap(pictureBoxWidth, pictureBoxHeight)
        bmp2 = bmp
        pictureBoxControl.Image = bmp2
        graFix = Graphics.FromImage(bmp2)
        Return graFix
    End Function


    ' GetGraphicsObject: get an object to draw on the picture box
    Public Function GetGraphicsObject() As Graphics
        ' With no usable size, no bitmap is made and Nothing is returned.
        If pictureBoxWidth <= 0 Or pictureBoxHeight <= 0 Then
            ' in this case when the form is minimised
            ' one tends to get -ve widths and heights which ultimately lead
            ' NEGATIVE WIDTH IS NOT ALLOWED illegal parameter in graphics
        Else
            bmp = New Bitmap(pictureBoxWidth, pictureBoxHeight)
            pictureBoxControl.Image = bmp
            graFix = Graphics.FromImage(bmp)
            Return graFix

        End If

    End Function

    ' Line: Draw line between two points in math coordinates
    Public Sub Line(ByVal x1 As Single, ByVal y1 As Single, _
                        ByVal x2 As Single, ByVal y2 As Single)
        Dim drawPen As New Pen(penColor, lineWidth)
        pX1 = PixelsX(x1)
        pX2 = PixelsX(x2)
        pY1 = PixelsY(y1)
        pY2 = PixelsY(y2)
        ' Draw a line on the image
        graFix.DrawLine(drawPen, pX1, pY1, pX2, pY2)
        drawPen.Dispose()
    End Sub

    ' Rectangle: Draw rectangle for two points (x1,y1) is the left   (x2,y2) is the opposite
    Public Sub Rectangle(ByVal x1 As Single, ByVal y1 As Single, _
                        ByVal x2 As Single, ByVal y2 As Single)
        If drawPenR IsNot Nothing Then drawPenR.Dispose()
        drawPenR = New Pen(penColor, lineWidth)
        drawPenR.DashStyle = Style
        pX1 = PixelsX(x1)
        pX2 = PixelsX(x2)
        pY1 = PixelsY(y1)
        pY2 = PixelsY(y2)
        ' Take the smaller pixel of each pair so the corners can be given in any order.
        If pY1 < pY2 Then smallY = pY1 Else smallY = pY2
        If pX1 < pX2 Then smallX = pX1 Else smallX = pX2
        width = Math.Abs(pX1 - pX2)
        height = Math.Abs(pY1 - pY2)
        ' Draw a rectangle on the image
        graFix.DrawRectangle(drawPenR, smallX, smallY, width, height)
    End Sub

    Public Sub RectangleN(ByVal x1 As Single, ByVal y1 As Single, _
                      ByVal dimX As Single, ByVal dimY As Single)
        ' in this case (X1,Y1)is the left point with the dimX and dimY dimensions given
        Dim drawPen As New Pen(penColor, lineWidth)
        drawPen.DashStyle = Style
        Dim left As Single = x1
        Dim bottom As Single = y1
        Dim right As Single = left + dimX
        Dim top As Single = bottom + dimY
        Call Rectangle(left, bottom, right, top)
        drawPen.Dispose()
    End Sub

    ' Two functions that draw a filled rectangle
    Public Sub RectangleF(ByVal x1 As Single, ByVal y1 As Single, _
                        ByVal x2 As Single, ByVal y2 As Single)
        Dim drawPen As New Pen(penColor, lineWidth)
        pX1 = PixelsX(x1)
        pX2 = PixelsX(x2)
        pY1 = PixelsY(y1)
        pY2 = PixelsY(y2)
        If pY1 < pY2 Then smallY = pY1 Else smallY = pY2
        If pX1 < pX2 Then smallX = pX1 Else smallX = pX2
        width = Math.Abs(pX1 - pX2)
        height = Math.Abs(pY1 - pY2)

        rectF.X = smallX
        rectF.Y = smallY
        rectF.Width = width
        rectF.Height = height

        ' Draw a rectangle on the image
        graFix.FillRectangle(fillBrush, rectF)
        drawPen.Dispose()
    End Sub

    Public Sub RectangleFN(ByVal x1 As Single, ByVal y1 As Single, _
                               ByVal dimX As Single, ByVal dimY As Single)

        ' in this case (X1,Y1)is the left point with the dimX and dimY dimensions given
        Dim drawPen As New Pen(penColor, lineWidth)
        Dim left As Single = x1
        Dim bottom As Single = y1
        Dim right As Single = left + dimX
        Dim top As Single = bottom + dimY
        Call RectangleF(left, bottom, right, top)
        drawPen.Dispose()
    End Sub

    ' Draw a filled TRIANGLE UP
    Public Sub TriangleP(ByVal x As Single, ByVal y As Single, ByVal height As Single, ByVal color As Color)
        Dim drawPen As New Pen(color, lineWidth)
        Dim pX As Single = PixelsX(x)
        Dim pY As Single = PixelsY(y)
        ' The colour stays set for later drawing calls.
        Me.penColor = color
        Dim j As Single
        ' The triangle is filled with horizontal lines every half pixel, and each row is 2j below
        ' the apex with half-width j. So height is in pixels: height 5 gives a base 10 pixels
        ' wide, 10 pixels below (x, y).
        For j = 0 To height Step 0.5

            graFix.DrawLine(drawPen, pX - j, pY + 2 * j, pX + j, pY + 2 * j)
        Next
        drawPen.Dispose()
    End Sub
    ' Draw a filled TRIANGLE DOWN
    Public Sub TriangleD(ByVal x As Single, ByVal y As Single, ByVal height As Single, ByVal color As Color)
        Dim drawPen As New Pen(color, lineWidth)
        Dim pX As Single = PixelsX(x)
        Dim pY As Single = PixelsY(y)
        Me.penColor = color
        Dim j As Single
        ' This is the same shape with its point at (x, y) and its base above it.
        For j = height To 0 Step -0.5

            graFix.DrawLine(drawPen, pX - j, pY - 2 * j, pX + j, pY - 2 * j)
        Next
        drawPen.Dispose()
    End Sub

    ' Text: write the text centered around the given point
    Public Sub Text(ByVal Str As String, ByVal x As Single, ByVal y As Single)
        Dim stringSize As SizeF
        pX1 = PixelsX(x)
        pY1 = PixelsY(y)
        ' Shifting by half the measured size centres the text on the point.
        stringSize = graFix.MeasureString(Str, StringFont)
        graFix.DrawString(Str, _
            StringFont, stringBrush, pX1 - stringSize.Width / 2, _
                pY1 - stringSize.Height / 2)
    End Sub
    Public Sub TextL(ByVal Str As String, ByVal x As Single, ByVal y As Single)
        ' Write the text to the left of the given point
        pX1 = PixelsX(x)
        pY1 = PixelsY(y)
        stF.Alignment = StringAlignment.Far
        stF.LineAlignment = StringAlignment.Near
        graFix.DrawString(Str, _
            StringFont, stringBrush, pX1, pY1, stF)
    End Sub
    Public Sub TextR(ByVal Str As String, ByVal x As Single, ByVal y As Single)
        ' Write the text to the right of the given point
        pX1 = PixelsX(x)
        pY1 = PixelsY(y)
        stF.Alignment = StringAlignment.Near
        stF.LineAlignment = StringAlignment.Far
        graFix.DrawString(Str, _
            StringFont, stringBrush, pX1, pY1, stF)
    End Sub

    ' Draw grid and set clipping region
    Public Sub DrawGrid()

        Dim I As Short
        Dim xmin1 As Single, ymin1 As Single, xmax1 As Single, _
            ymax1 As Single
        Dim dX As Single, dY As Single
        Dim ncol As Integer, nrow As Integer

        ' Very small spacings are skipped, which also keeps SNAP off a zero increment.
        If gridSpacing < 0.001 Then Exit Sub
        ' Reset the line width to 1.
        lineWidth = 1

        ' Clear erases everything drawn before, and lineWidth stays 1 for later calls.
        Clear()

        pictureBoxControl.Invalidate()
        dX = xMax - xMin
        dY = yMax - yMin

        ' The grid extends a tenth of the range past each side and is snapped so lines fall on
        ' multiples of gridSpacing. Example: 0..20 with spacing 0.5 gives -2..22 and 96 columns.
        xmin1 = SNAP(xMin - dX / 10, gridSpacing)
        ymin1 = SNAP(yMin - dY / 10, gridSpacing)
        xmax1 = SNAP(xMax + dX / 10, gridSpacing)
        ymax1 = SNAP(yMax + dY / 10, gridSpacing)
        ncol = (xmax1 - xmin1) / gridSpacing
        nrow = (ymax1 - ymin1) / gridSpacing
        ' Past 200 lines in either direction, no grid is drawn at all.
        If ncol > 200 Or nrow > 200 Then Exit Sub

        ' Lines go at indexes 0 to ncol - 1, so none is drawn at xmax1 itself.
        For I = 1 To ncol
            Line(xmin1 + (I - 1) * gridSpacing, ymin1, xmin1 + (I - 1) * _
                gridSpacing, ymax1)

        Next I

        For I = 1 To nrow
            Line(xmin1, ymin1 + (I - 1) * gridSpacing, xmax1, ymin1 + (I - 1) _
                * gridSpacing)

        Next I
    End Sub

    ' Round the number to the nearest increment
    Public Function SNAP(ByVal X As Single, ByVal SnapIncrement As Single) As Single
        Dim temp As Long
        Dim temp1 As Decimal

        ' A zero increment returns 0.
        If SnapIncrement = 0 Then Exit Function

        ' Converting to Long rounds to the nearest whole step, with halves going to the even step.
        ' Example: 1.25 with increment 0.5 gives 2.5, then 2, then 1.0.
        temp = X / SnapIncrement
        Dim tempDecimal As New Decimal(temp)
        Dim incrementDecimal As New Decimal(SnapIncrement)
        temp1 = System.Decimal.Multiply(tempDecimal, incrementDecimal)
        SNAP = CType(temp1, Single)
    End Function

    ' XCoord: Convert pixels to math x
    Public Function XCoord(ByVal PX As Single) As Single
        XCoord = xMin + (PX - leftMargin) / PictureBoxScale
    End Function

    ' YCoord: Convert pixels to math y
    Public Function YCoord(ByVal PY As Single) As Single
        ' This is measured from the bottom edge and inverts PixelsY only while yMax = yMin +
        ' dyPixel / PictureBoxScale, as SetMinMaxForPictureBox leaves it.
        YCoord = yMin + (pictureBoxHeight - PY - _
            bottomMargin) / PictureBoxScale
    End Function

    ' TextWidth: Width of text string in pixels
    Public Function TextWidth(ByVal str As String) As Single
        Dim stringSize As SizeF
        stringSize = graFix.MeasureString(str, StringFont)


        TextWidth = stringSize.Width

    End Function

End Class
