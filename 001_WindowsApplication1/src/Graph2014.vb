Public Class Graph2014
    ''' <summary>
    ''' Drawing straight through g does not start the refresh timer, so the screen updates only
    ''' after a later call on this class.
    ''' </summary>
    Public g As Graphics                                     'Graphics to be drawn to

    Private minX As Double                                       'Axis Ranges
    Private maxX As Double
    Private Xorigin As Double                                    '0, unless specified
    Private minY As Double
    Private maxY As Double
    Private Yorigin As Double

    Private GOriginX As Integer                                  'Origin of Graph Axis (pixels)
    Private GOriginY As Integer
    Private GWidthX As Integer                                   'Graph in pixels
    Private GWidthY As Integer

    Private UnitX As Double                                      'Pixels per Unit
    Private UnitY As Double

    Private picImg As Bitmap                            'To allow double buffering
    Private PBorigin As PictureBox                               'For turning double buffering on and off
    Private flushTimer As New Timer                              'For double buffering
    Private frameRate As Double = 30                             'Screen refreshes after this time interval

    Public Sub New(ByRef PB As PictureBox, ByVal min_X As Double, ByVal max_X As Double, ByVal min_Y As Double, ByVal max_Y As Double)

        PBorigin = PB
        Dim gx As Graphics = Graphics.FromHwnd(PB.Handle)
        ' The image keeps the size the PictureBox had at this point.
        picImg = New Bitmap(PB.ClientRectangle.Width, PB.ClientRectangle.Height, gx)
        gx.Dispose()
        ' Interval takes whole milliseconds, so 1000 / 30 becomes 33. Every drawing call enables
        ' the timer, and its single tick repaints and disables it, so a burst of calls gives one
        ' repaint.
        flushTimer.Interval = 1000 / frameRate

        AddHandler PB.Paint, AddressOf Paint
        AddHandler flushTimer.Tick, AddressOf flushBuffer

        g = Graphics.FromImage(picImg)
        ' The origin sits 10% in from the left and 10% up from the bottom. With 85% spans, this
        ' leaves 5% at the right and at the top.
        Me.GOriginX = PB.Width * 0.1
        Me.GOriginY = PB.Height * 0.9
        Me.GWidthX = PB.Width * 0.85                              'n% of width
        Me.GWidthY = PB.Height * 0.85                             'n% of height
        Me.minX = min_X
        Me.maxX = max_X
        Me.minY = min_Y
        Me.maxY = max_Y
        Me.UnitX = GWidthX / (maxX - minX)
        ' Negative because screen Y grows downwards. For a height of 400, GOriginY is 360 and
        ' GWidthY is 340; with Y from 0 to 10, UnitY is -34 and y = 5 lands at 360 - 170 = 190.
        ' Min and max must differ on both axes.
        Me.UnitY = -GWidthY / (maxY - minY)

    End Sub

    'DrawAxis
    'Draws the x and y axis, with specified intervals between major ticks (Lines)
    'gTitle is printed on the axis
    'FontSize is the font size of the text
    Public Sub DrawAxis(ByVal IntervalX As Double, ByVal IntervalY As Double, ByVal gTitle As String, ByVal FontSize As Integer)
        Dim ColorAxis As New Pen(Color.Cyan, 1)
        Dim OriginPen As New Pen(Color.Black, 1)
        Dim XPos, YPos As Integer
        Dim XPos2, YPos2 As Integer
        Dim Text As String
        Dim myFont As New Font("Arial", FontSize)
        Dim SB As Brush = New SolidBrush(Color.Black)
        Dim i As Double

        i = minX
        ' Do...Loop While always draws at least one gridline. IntervalX must be above zero or the
        ' loop never ends. Added fractions can drift, so the gridline at maxX may be missed.
        Do
            XPos = GOriginX + UnitX * (i - minX)
            YPos = GOriginY
            XPos2 = XPos
            YPos2 = GOriginY + UnitY * (maxY - minY)
            g.DrawLine(ColorAxis, XPos, YPos, XPos2, YPos2)
            Text = CStr(i)
            g.DrawString(Text, myFont, SB, XPos - FontSize, YPos + CInt(FontSize * 0.5))
            i += IntervalX
        Loop While i <= maxX

        i = minY
        ' IntervalY follows the same rule as IntervalX.
        Do
            XPos = GOriginX
            YPos = GOriginY + UnitY * (i - minY)
            XPos2 = GOriginX + UnitX * (maxX - minX)
            YPos2 = YPos
            g.DrawLine(ColorAxis, XPos, YPos, XPos2, YPos2)
            Text = Format(i, "##.######")
            g.DrawString(Text, myFont, SB, XPos - 3 * FontSize, YPos - CInt(FontSize * 0.5))
            i += IntervalY
        Loop While i <= maxY

        ' Draw Origin
        i = 0
        YPos = GOriginY + UnitY * (i - minY)
        YPos2 = YPos
        g.DrawLine(OriginPen, XPos, YPos, XPos2, YPos2)

        XPos = GOriginX
        YPos = GOriginY + UnitY * (maxY - minY)
        g.DrawString(gTitle, myFont, SB, XPos, YPos - CInt(FontSize * 0.5))
        ColorAxis.Dispose()
        OriginPen.Dispose()
        myFont.Dispose()
        SB.Dispose()
        flushTimer.Enabled = True
    End Sub

    'PlotLine & PlotPoint
    'These should be self explanatory
    Public Sub PlotLine(ByVal valueXL As Double, ByVal valueYL As Double, ByVal valueXR As Double, ByVal valueYR As Double, ByVal color As Pen)
        ' Any exception, such as an overflow when a far out-of-range value is converted to
        ' Integer, is dropped and nothing is drawn.
        Try
            Dim XPosL As Integer
            Dim XPosR As Integer
            Dim YPosL As Integer
            Dim YPosR As Integer
            XPosL = GOriginX + UnitX * (valueXL - minX)
            YPosL = GOriginY + UnitY * (valueYL - minY)
            XPosR = GOriginX + UnitX * (valueXR - minX)
            YPosR = GOriginY + UnitY * (valueYR - minY)
            g.DrawLine(color, XPosL, YPosL, XPosR, YPosR)
            flushTimer.Enabled = True
        Catch ex As Exception

        End Try
    End Sub
    Public Sub PlotPoint(ByVal valueX As Double, ByVal valueY As Double, ByVal color As Pen)
        Try
            Dim XPos As Integer
            Dim YPos As Integer

            ' Subtracting half the pen width centres the circle, whose diameter is the pen width,
            ' on the value.
            XPos = GOriginX + UnitX * (valueX - minX) - color.Width / 2
            YPos = GOriginY + UnitY * (valueY - minY) - color.Width / 2
            g.DrawEllipse(color, CSng(XPos), CSng(YPos), color.Width, color.Width)
            flushTimer.Enabled = True
        Catch ex As Exception

        End Try
    End Sub
    Public Sub PlotFillPoint(ByVal valueX As Double, ByVal valueY As Double, ByVal color As SolidBrush, ByVal width As Integer)
        Try
            Dim XPos As Integer
            Dim YPos As Integer

            XPos = GOriginX + UnitX * (valueX - minX) - width / 2
            YPos = GOriginY + UnitY * (valueY - minY) - width / 2
            g.FillEllipse(color, XPos, YPos, width, width)
            flushTimer.Enabled = True
        Catch ex As Exception

        End Try
    End Sub
    Public Sub PlotRectangle(ByVal color As Pen, ByVal valueX As Double, ByVal valueY As Double, ByVal width As Double, ByVal height As Double)
        Try
            Dim XPos As Integer
            Dim YPos As Integer
            Dim drawHeight As Integer
            Dim drawWidth As Integer

            XPos = GOriginX + UnitX * (valueX - minX)
            YPos = GOriginY + UnitY * (valueY - minY)
            drawWidth = UnitX * width
            ' (valueX, valueY) is the top-left corner. UnitY is negative, so negating it gives a
            ' positive height that extends down to valueY - height.
            drawHeight = -UnitY * height
            g.DrawRectangle(color, XPos, YPos, drawWidth, drawHeight)
            flushTimer.Enabled = True
        Catch ex As Exception

        End Try

    End Sub

    'Clear
    'Clear screen 
    Public Sub Clear()
        g.Clear(Color.White)
        flushTimer.Enabled = True
    End Sub

    'LogPlotPoint
    'Logscale
    Public Sub LogPlotPoint(ByVal valueX As Double, ByVal valueY As Double, ByVal minimumValue As Double, ByVal color As Pen)
        Dim XPos As Integer
        Dim YPos As Integer

        XPos = GOriginX + UnitX * (valueX - minX)
        ' Y counts decades above minimumValue and ignores minY: 1000 over 1 is 3 units up. valueY
        ' / minimumValue must be positive, or the conversion to Integer throws and nothing here
        ' catches it.
        YPos = GOriginY + UnitY * Math.Log10(valueY / minimumValue)
        g.DrawEllipse(color, XPos, YPos, 1, 1)
        flushTimer.Enabled = True
    End Sub

    'PlotVerticalLine
    'Leftover code
    Public Sub PlotVerticalLine(ByVal valueX As Double, ByVal minY1 As Double, ByVal maxY1 As Double, ByVal color As Pen)
        Dim XPos As Integer
        Dim YPos As Integer
        Dim XPos1 As Integer
        Dim YPos1 As Integer

        XPos = GOriginX + UnitX * (valueX - minX)
        YPos = GOriginY + UnitY * (maxY1 - minY)
        XPos1 = GOriginX + UnitX * (valueX - minX)
        YPos1 = GOriginY + UnitY * (minY1 - minY)
        g.DrawLine(color, XPos, YPos, XPos1, YPos1)
        g.DrawEllipse(color, XPos, YPos, 3, 3)
        flushTimer.Enabled = True
    End Sub

    'plotArea
    'Draws stacked bar graphs, as a line on the graph
    'valueX is the time (x-axis value)
    'currentsArray is the array of values that is stacked
    'currentsArray and colorsArray should have equal lengths.
    'So each value in currentsArray is the height to be plotted and the color used for plotting that value is given in the same index of the colorsArray
    Public Sub plotArea(ByVal valueX As Double, ByVal currentsArray() As Double, ByVal colorsArray() As Pen) 'plot positive value upwards and negative downwards (only one column)
        plotArea(valueX, currentsArray, colorsArray, False, 0)
    End Sub
    Public Sub plotArea(ByVal valueX As Double, ByVal currentsArray() As Double, ByVal colorsArray() As Pen, ByVal total As Boolean) 'plot positive value upwards and negative downwards (only one column)
        ' The flag turns percent mode on or off; a total of 0 makes percent mode sum the total itself.
        plotArea(valueX, currentsArray, colorsArray, total, 0)
    End Sub
    Public Sub plotArea(ByVal valueX As Double, ByVal currentsArray() As Double, ByVal colorsArray() As Pen, ByVal percent As Boolean, ByVal total As Double) 'plot positive value upwards and negative downwards (only one column)
        Dim x As Double = GOriginX + UnitX * (valueX - minX)
        Dim nY As Double
        Dim pY As Double
        Dim yNegative As Double
        Dim yPositive As Double

        ' The total defaults to the sum of absolute values, so both stacks together span 100:
        ' values 3 and -1 give +75 and -25. If every value is zero, the total stays 0 and the
        ' division makes NaN, which CInt rejects.
        If percent And total = 0 Then
            Dim currentsCounter As Integer
            For currentsCounter = 0 To currentsArray.Length - 1
                total += Math.Abs(currentsArray(currentsCounter))
            Next
        End If

        Dim i As Integer
        For i = 0 To currentsArray.Length - 1
            ' Zero goes to the negative stack as a zero-length segment. Each segment starts where
            ' the previous one of the same sign ended, so positives grow up from 0 and negatives
            ' grow down from 0. colorsArray must be at least as long as currentsArray.
            If Math.Sign(currentsArray(i)) = 1 Then
                nY = GOriginY + UnitY * (yPositive - minY)
                If percent Then
                    yPositive += currentsArray(i) / total * 100
                Else
                    yPositive += currentsArray(i)
                End If
                pY = GOriginY + UnitY * (yPositive - minY)
            Else
                nY = GOriginY + UnitY * (yNegative - minY)
                If percent Then
                    yNegative += currentsArray(i) / total * 100
                Else
                    yNegative += currentsArray(i)
                End If
                pY = GOriginY + UnitY * (yNegative - minY)
            End If
            g.DrawLine(colorsArray(i), CInt(x), CInt(nY), CInt(x), CInt(pY))
        Next i
        flushTimer.Enabled = True
    End Sub

    'Paint
    Public Sub Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        e.Graphics.DrawImage(picImg, 0, 0)
    End Sub
    Private Sub flushBuffer(ByVal Sender As System.Object, ByVal e As EventArgs)
        ' False leaves child controls out of the repaint.
        PBorigin.Invalidate(False)
        flushTimer.Enabled = False
    End Sub

    Public Class GradientPen
        Public minGradient As Double = 10 ^ 6
        Public maxGradient As Double = -10 ^ 6
        Dim colorValue As Double
        ''' <summary>
        ''' Each Pen function recolours and returns this one Pen, so a pen kept from an earlier call
        ''' changes colour too.
        ''' </summary>
        Dim colorPen As Pen

        'Creates Pen from Red to Blue 
        'width is the width of the Pen
        Public Sub New(ByVal width As Integer)
            colorPen = New Pen(Color.Red, width)
        End Sub

        'Returns a pen colored based on its relative value to all gradient values (Red to Blue)
        Public Function Pen(ByVal gradientVariable As Double)
            ' The range only widens. The first value after a calibration is both ends of it, so
            ' it spans nothing and is drawn red.
            If gradientVariable >= maxGradient Then
                maxGradient = gradientVariable
            End If
            If gradientVariable < minGradient Then
                minGradient = gradientVariable
            End If
            ' 0 gives pure blue and 255 pure red. With a range of 0 to 10, a value of 2.5 rounds
            ' 63.75 to 64, giving RGB(64, 0, 191).
            colorValue = Math.Round((gradientVariable - minGradient) / (maxGradient - minGradient) * 255)
            If colorValue > 255 Or Double.IsNaN(colorValue) Then
                colorValue = 255
            ElseIf colorValue < 0 Then
                colorValue = 0
            End If
            colorPen.Color = Color.FromArgb(CInt(colorValue), 0, CInt(255 - colorValue))
            Return colorPen
        End Function

        'Returns a pen colored based on its value between min and max (Red to Blue)
        Public Function PenRedBlue(ByVal gradientVariable As Double, ByVal min As Double, ByVal max As Double)
            ' Values outside min to max clamp to the end colours, and min and max must differ.
            colorValue = Math.Round((gradientVariable - min) / (max - min) * 255)

            If colorValue > 255 Then
                colorValue = 255
            ElseIf colorValue < 0 Then
                colorValue = 0
            End If
            colorPen.Color = Color.FromArgb(CInt(colorValue), 0, CInt(255 - colorValue))
            Return colorPen
        End Function

        'Returns a pen colored based on its value between min and max (Green to Blue)
        Public Function PenGreenBlue(ByVal gradientVariable As Double, ByVal min As Double, ByVal max As Double)

            colorValue = Math.Round((gradientVariable - min) / (max - min) * 255)

            If colorValue > 255 Then
                colorValue = 255
            ElseIf colorValue < 0 Then
                colorValue = 0
            End If
            colorPen.Color = Color.FromArgb(0, CInt(colorValue), CInt(255 - colorValue))
            Return colorPen
        End Function

        'call this to set or reset gradient calibration. Usualy done before new measurements
        Public Sub startCalibration()
            ' Resets to the starting bounds so extremes from earlier measurements do not squeeze
            ' the new colour range.
            minGradient = 10 ^ 6
            maxGradient = -10 ^ 6
        End Sub
    End Class

End Class
