' The rules of the skin that the window and its buttons rest on.
Public Class SkinRules

    ''' <summary>
    ''' Renders the control into an off-screen bitmap and returns the centre pixel. For a 40×20
    ''' advertisement with no image or text, that pixel is the "Back" fill.
    ''' </summary>
    Private Shared Function Middle(ByVal c As Control) As Integer
        Using shot As New Bitmap(c.Width, c.Height)
            c.DrawToBitmap(shot, c.ClientRectangle)
            Return shot.GetPixel(c.Width \ 2, c.Height \ 2).ToArgb()
        End Using
    End Function

    <Fact> Public Sub PaletteTakesMatchingNamesAndEmptyValuesLeaveIt()
        Dim plain As New SkypeAdvertisement With {.Size = New Size(40, 20)}
        ' An empty Customization splits into one empty part with no "=", so it gives no Bloom.
        ' Both empty inputs leave the palette as built.
        Dim ad As New SkypeAdvertisement With {.Size = New Size(40, 20), .Colors = New Bloom() {}, .Customization = ""}
        Assert.Equal(Middle(plain), Middle(ad))
        ad.Colors = {New Bloom With {.Name = "Back", .Value = Color.Red}}
        Assert.Equal(Color.Red.ToArgb(), Middle(ad))
        ad.Customization = "Back=#0000FF"
        Assert.Equal(Color.Blue.ToArgb(), Middle(ad))
        ad.Customization = ""
        ad.Colors = {}
        Assert.Equal(Color.Blue.ToArgb(), Middle(ad))
    End Sub

    <Fact> Public Sub HeaderDragMovesTheFormWithinTheScreen()
        Using form As New Form1()
            form.Show()
            form.Location = New Point(100, 100)
            ' The press at (50,10) lies in the 30-pixel header and away from the edges, so it
            ' moves the form. The shift of (30,15) gives 100+30=130 and 100+15=115.
            Drag(form.SkypeTheme1, New Point(50, 10), New Point(80, 25))
            Assert.Equal(New Point(130, 115), form.Location)
            ' SmartBounds clamps this far move to the working area's top-left.
            Drag(form.SkypeTheme1, New Point(50, 10), New Point(-5000, -5000))
            Assert.Equal(Screen.FromControl(form).WorkingArea.Location, form.Location)
        End Using
    End Sub

    <Fact> Public Sub EdgeDragResizesTheForm()
        Using form As New Form1()
            form.Show()
            Dim theme As SkypeTheme = form.SkypeTheme1, size As Size = form.Size
            ' The press 2 pixels inside the bottom-right corner falls within Edge, so it sizes
            ' both ways: (W+38)−(W−2)=40 and (H+28)−(H−2)=30.
            Drag(theme, New Point(theme.Width - 2, theme.Height - 2), New Point(theme.Width + 38, theme.Height + 28))
            Assert.Equal(size + New Size(40, 30), form.Size)
            ' Y=100 is above the bottom 6 pixels, so only the width changes: (W−12)−(W−2)=−10,
            ' taking +40 down to +30, while the height stays at +30.
            Drag(theme, New Point(theme.Width - 2, 100), New Point(theme.Width - 12, 150))
            Assert.Equal(size + New Size(30, 30), form.Size)
        End Using
    End Sub
End Class
