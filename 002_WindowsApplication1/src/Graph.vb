Imports System.Drawing.Drawing2D

Public Class Graph
    Public g As Graphics 'currently when resized, graph does not rescale itself
    Private minX As Double ' for controlling scaling of displayed graph
    Private maxX As Double
    Private Xorigin As Double
    Private minY As Double
    Private maxY As Double
    Private Yorigin As Double
    Private GOriginX As Integer ' for displaying axis lines at X,Y
    Private GOriginY As Integer
    Private GWidthX As Integer 'for displaying width and height of graph
    Private GWidthY As Integer
    Private UnitX As Double 'for scaling the X values in the graph
    Private UnitY As Double 'for scaling the Y values in the graph
    Private picImg As Bitmap 'to prevent flickering (double-buffering)
    Private PBorigin As PictureBox
    Private flushTimer As New System.Windows.Forms.Timer  'to update the screen at about 30Hz
    Private frameRate As Double = 30 'in Hz
    Public Sub New(ByRef PB As PictureBox, ByVal min_X As Double, ByVal max_X As Double, ByVal min_Y As Double, ByVal max_Y As Double) 'Min, Max values do not have to be literal min-max values
        PBorigin = PB
        Dim g2 As Graphics = Graphics.FromHwnd(PB.Handle) 'bugged, does not fill the entire picture
        picImg = New Bitmap(PB.ClientRectangle.Width, PB.ClientRectangle.Height, g2) 'anti-bug fix
        g2.Dispose()

        ' 1000 / 30 is about 33.3, stored as a 33 ms interval.
        flushTimer.Interval = 1000 / frameRate
        AddHandler PB.Paint, AddressOf Paint
        AddHandler flushTimer.Tick, AddressOf flushBuffer

        g = Graphics.FromImage(picImg) 'drawing to g occurs instantly, but nothing appears on screen
        'the data is then drawn to the screen when flushBuffer is called, after triggering the paint event
        'these values to lessen the need to enter as many parameters when using the graphing function. Must be modified to take window resizing into account.
        GOriginX = PB.Width * 0.1
        GOriginY = PB.Height * 0.9
        GWidthX = PB.Width * 0.85
        GWidthY = PB.Height * 0.85

        'set member variables and calculate values
        minX = min_X
        maxX = max_X
        minY = min_Y
        maxY = max_Y

        ' Screen Y grows downward, so UnitY is negative to make larger values plot higher. For
        ' example, height 400 and Y from 0 to 10 give GWidthY 340 and UnitY -34, so value 5 lands
        ' at 360 - 170 = 190. Equal min and max give an infinite unit.
        UnitX = GWidthX / (maxX - minX)
        UnitY = -GWidthY / (maxY - minY)
    End Sub
    Public Sub DrawAxis(ByVal IntervalX As Double, ByVal IntervalY As Double, ByVal gTitle As String, ByVal FontSize As Integer) 'draws X-Y axis lines with intervals and titles
        Dim OriginYPen As New Pen(Color.Cyan, 1)
        Dim OriginXPen As New Pen(Color.Black, 1)
        Dim i As Double
        Dim ix1, ix2, iy1, iy2 As Integer
        Dim intervalStrX As String
        Dim FontBrush As Brush
        Dim GAxisFont As New Font("Arial", FontSize)
        FontBrush = New SolidBrush(Color.Black)

        'whenever DrawAxis is called, paint() is also called. repaint occurs automatically with resize but also must be manually called.
        g.Clear(Color.White)

        ' X-Axis
        i = minX
        ' Runs at least once. IntervalX must be positive or the loop never ends. The same holds
        ' for IntervalY below.
        Do
            'Draws the grid for X-Values
            ix1 = GOriginX + UnitX * (i - minX)
            iy1 = GOriginY
            ix2 = ix1
            iy2 = GOriginY + UnitY * (maxY - minY)

            g.DrawLine(OriginYPen, ix1, iy1, ix2, iy2)
            intervalStrX = i

            'Draws the Interval of X Labels
            g.DrawString(intervalStrX, GAxisFont, FontBrush, ix1 - FontSize, iy1 + CInt(FontSize * 0.5))
            i = i + IntervalX
        Loop While (i <= maxX)

        ' Y-Axis 
        i = minY
        Do
            ix1 = GOriginX
            iy1 = GOriginY + UnitY * (i - minY)
            ix2 = GOriginX + UnitX * (maxX - minX)
            iy2 = iy1
            g.DrawLine(OriginYPen, ix1, iy1, ix2, iy2)

            intervalStrX = Format(i, "##.######")
            ' Display The Labels
            g.DrawString(intervalStrX, GAxisFont, FontBrush, ix1 - (3 * FontSize), iy1 - CInt(FontSize * 0.5))

            i = i + IntervalY
        Loop While (i <= maxY)

        ' Draws X-Axis
        i = 0
        iy1 = GOriginY + UnitY * (i - minY)
        iy2 = iy1
        ' ix1 and ix2 still hold the ends of the last Y grid line, so this axis spans the full
        ' plot width at value 0.
        g.DrawLine(OriginXPen, ix1, iy1, ix2, iy2)

        ' Draws the title
        ix1 = GOriginX
        iy1 = GOriginY + UnitY * (maxY - minY)
        g.DrawString(gTitle, GAxisFont, FontBrush, ix1, iy1 - CInt(FontSize * 0.5))
        OriginYPen.Dispose()
        OriginXPen.Dispose()
        GAxisFont.Dispose()
        FontBrush.Dispose()
        flushTimer.Enabled = True
    End Sub
    Public Sub PlotLine(ByVal valueXL As Double, ByVal valueYL As Double, ByVal valueXR As Double, ByVal valueYR As Double, ByVal color As Pen)
        ' Any exception while converting or drawing is dropped, and the caller sees no error.
        Try
            Dim ix1Line As Integer
            Dim iy1Line As Integer
            Dim ix2Line As Integer
            Dim iy2Line As Integer

            ix1Line = GOriginX + UnitX * (valueXL - minX)
            iy1Line = GOriginY + UnitY * (valueYL - minY)
            ix2Line = GOriginX + UnitX * (valueXR - minX)
            iy2Line = GOriginY + UnitY * (valueYR - minY)

            g.DrawLine(color, ix1Line, iy1Line, ix2Line, iy2Line)
            flushTimer.Enabled = True
        Catch ex As Exception

        End Try
    End Sub
    Public Sub PlotPoint(ByVal valueX As Double, ByVal valueY As Double, ByVal color As Pen)
        Try
            Dim ixLine As Integer
            Dim iyLine As Integer
            ixLine = GOriginX + UnitX * (valueX - minX)
            iyLine = GOriginY + UnitY * (valueY - minY)
            g.DrawEllipse(color, ixLine, iyLine, 1, 1)
            flushTimer.Enabled = True
        Catch ex As Exception

        End Try
    End Sub

    Public Sub Clear()
        g.Clear(Color.White)
        flushTimer.Enabled = True
    End Sub

    Public Sub LogPlotPoint(ByVal valueX As Double, ByVal valueY As Double, ByVal minimumValue As Double, ByVal color As Pen)
        Dim ixLine As Integer
        Dim iyLine As Integer

        ixLine = GOriginX + UnitX * (valueX - minX)
        ' Y is measured in decades above minimumValue and is not offset by minY. For example,
        ' valueY 1000 with minimumValue 1 plots at 3. The ratio must be positive.
        iyLine = GOriginY + UnitY * (Math.Log10(valueY / minimumValue))
        g.DrawEllipse(color, ixLine, iyLine, 1, 1)
        flushTimer.Enabled = True
    End Sub
    Public Sub PlotVerticalLine(ByVal valueX As Double, ByVal minY1 As Double, ByVal maxY1 As Double, ByVal color As Pen)
        Dim ixLine1 As Integer
        Dim iyLine1 As Integer
        Dim ixLine2 As Integer
        Dim iyLine2 As Integer

        ixLine1 = GOriginX + UnitX * (valueX - minX)
        iyLine1 = GOriginY + UnitY * (maxY1 - minY)
        ixLine2 = GOriginX + UnitX * (valueX - minX)
        iyLine2 = GOriginY + UnitY * (minY1 - minY)
        g.DrawLine(color, ixLine1, iyLine1, ixLine2, iyLine2)
        ' The line is marked with a small circle at its top end.
        g.DrawEllipse(color, ixLine1, iyLine1, 3, 3)
        flushTimer.Enabled = True

    End Sub
    Public Sub plotArea(ByVal valueX As Double, ByVal currentsArray() As Double, ByVal colorsArray() As Pen)
        plotArea(valueX, currentsArray, colorsArray, False, 0)
    End Sub
    Public Sub plotArea(ByVal valueX As Double, ByVal currentsArray() As Double, ByVal colorsArray() As Pen, ByVal total As Boolean)
        plotArea(valueX, currentsArray, colorsArray, total, 0)
    End Sub
    Public Sub plotArea(ByVal valueX As Double, ByVal currentsArray() As Double, ByVal colorsArray() As Pen, ByVal percent As Boolean, ByVal total As Double)
        Dim ixLine As Double
        Dim iy1Line As Double
        Dim iy2Line As Double
        Dim i As Integer
        Dim addedPDC As Double = 0 'addedPositiveDataCurrentTotal
        Dim addedNDC As Double = 0

        ixLine = GOriginX + UnitX * (valueX - minX)

        ' A total of 0 means the sum of absolute values is used. For 3 and -1 the total is 4, so
        ' one bar goes from 0 to 75 and the other from 0 to -25.
        If percent And total = 0 Then
            For i = 0 To currentsArray.Length - 1
                total += Math.Abs(currentsArray(i))
            Next
        End If

        ' Positive values stack upward from 0, and zero or negative values stack downward in their
        ' own running sum. colorsArray needs at least as many pens as there are values.
        For i = 0 To currentsArray.Length - 1
            If Math.Sign(currentsArray(i)) = 1 Then
                iy1Line = GOriginY + UnitY * (addedPDC - minY)

                If percent Then addedPDC += (currentsArray(i) / total * 100) Else addedPDC += currentsArray(i)

                iy2Line = GOriginY + UnitY * (addedPDC - minY)
            Else
                iy1Line = GOriginY + UnitY * (addedNDC - minY)

                If percent Then addedNDC += (currentsArray(i) / total * 100) Else addedNDC += currentsArray(i)

                iy2Line = GOriginY + UnitY * (addedNDC - minY)
            End If
            g.DrawLine(colorsArray(i), CInt(ixLine), CInt(iy1Line), CInt(ixLine), CInt(iy2Line))

        Next
        flushTimer.Enabled = True

    End Sub
    ''' <summary>
    ''' Drawing into g changes only picImg. It reaches the screen when this handler copies the
    ''' bitmap.
    ''' </summary>
    Public Sub Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        e.Graphics.DrawImage(picImg, 0, 0)
    End Sub
    ''' <summary>
    ''' Each drawing call only enables the timer. The first tick repaints once and stops it, so many
    ''' plots within one interval share a single repaint.
    ''' </summary>
    Private Sub flushBuffer(ByVal Sender As Object, ByVal e As EventArgs)
        PBorigin.Invalidate(False)
        flushTimer.Enabled = False
    End Sub
    Public Class gradientPen 'Allows colors to be generated based on the value passed
        'this can easily be modified to take any number of color combinations
        Public minGradient As Double = 1000000
        Public maxGradient As Double = -1000000
        Private colorValue As Double
        ''' <summary>
        ''' One pen is reused and recoloured on every call, so a returned pen changes at the next
        ''' call.
        ''' </summary>
        Private gPen As New System.Drawing.Pen(Color.Red, 1)
        Public Function Pen(ByVal gradientVariable As Double)
            ' The range only widens. The first value after a reset is both ends of it, so it spans
            ' nothing and is drawn red.
            If gradientVariable >= maxGradient Then
                maxGradient = gradientVariable
            End If
            If gradientVariable < minGradient Then
                minGradient = gradientVariable
            End If

            ' For example, a range of 0 to 10 and value 2.5 give 64, drawn as RGB(64, 0, 191),
            ' from blue toward red.
            colorValue = Math.Round(((gradientVariable - minGradient) / (maxGradient - minGradient)) * 255)
            If colorValue > 255 Or Double.IsNaN(colorValue) Then colorValue = 255 Else If colorValue < 0 Then colorValue = 0
            gPen.Color = Color.FromArgb(CInt(colorValue), 0, CInt(255 - colorValue))
            Return gPen
        End Function
        Public Function Pen(ByVal gradientVariable As Double, ByVal min As Double, ByVal max As Double)
            colorValue = Math.Round(((gradientVariable - min) / (max - min)) * 255)
            ' Clamps values outside the given range to pure blue or pure red.
            If colorValue > 255 Then colorValue = 255 Else If colorValue < 0 Then colorValue = 0
            gPen.Color = Color.FromArgb(CInt(colorValue), 0, CInt(255 - colorValue))
            Return gPen
        End Function
        ''' <summary>
        ''' Resets the range so the next value starts a new calibration.
        ''' </summary>
        Public Sub startCalibration()
            minGradient = 1000000
            maxGradient = -1000000
        End Sub
    End Class
End Class
