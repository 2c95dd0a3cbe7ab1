''' <summary>
''' Renders SSPanel into a bitmap. A vertical red-to-blue gradient must give a nearly pure red top
''' row and a nearly pure blue bottom row at y 99. A zero-height panel must paint without throwing.
''' </summary>
Public Class SSPanelTests

    <Fact>
    Public Sub PanelPaintsAGradientFromStartToEndColor()
        Dim panel As New SSPanel With {.StartColor = Color.Red, .EndColor = Color.Blue, .LGradientMode = Drawing2D.LinearGradientMode.Vertical}
        Dim picture As New Bitmap(panel.Width, panel.Height)
        panel.DrawToBitmap(picture, New Rectangle(0, 0, panel.Width, panel.Height))
        Assert.True(picture.GetPixel(50, 0).R > 240 And picture.GetPixel(50, 0).B < 15)
        Assert.True(picture.GetPixel(50, 99).B > 240 And picture.GetPixel(50, 99).R < 15)
    End Sub

    <Fact>
    Public Sub CollapsedPanelPaintsWithoutError()
        Dim panel As New SSPanel With {.Height = 0}
        panel.DrawToBitmap(New Bitmap(10, 10), New Rectangle(0, 0, 10, 10))
    End Sub

End Class
