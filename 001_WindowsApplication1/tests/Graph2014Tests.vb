''' <summary>
''' The drawing rules of the graphs that every form draws on.
''' </summary>
Public Class Graph2014Tests

    <Fact>
    Public Sub PlotAreaStacksPercentOnlyWhenAsked()
        Using box As New PictureBox With {.Width = 200, .Height = 200}
            ' x from 0 to 10 and y from -100 to 100: x 2 is pixel 54, x 8 pixel 156, y 50 pixel 52.
            Dim graph As New Graph2014(box, 0, 10, -100, 100)
            Dim pens() As Pen = {New Pen(Color.Red), New Pen(Color.Blue)}
            graph.plotArea(2, {3, -1}, pens, True)
            graph.plotArea(8, {3, -1}, pens, False)
            Dim picture = CType(Field(graph, "picImg"), Bitmap)
            ' In percent, 3 of the total 4 stands 75 up in red; as it is, it stands 3 up.
            Assert.Equal(Color.Red.ToArgb(), picture.GetPixel(54, 52).ToArgb())
            Assert.NotEqual(Color.Red.ToArgb(), picture.GetPixel(156, 52).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub GradientPenColoursAValueWithinTheRangeSeen()
        Dim gradient As New Graph2014.GradientPen(1)
        Assert.Equal(255, gradient.Pen(1).Color.R)
        gradient.Pen(3)
        ' 2 lies halfway between the smallest and the largest value seen.
        Assert.Equal(128, gradient.Pen(2).Color.R)
    End Sub
End Class
