Imports System.Runtime.InteropServices

Public Class DisplayTests

    <Fact>
    Sub ThePanelDrawsTheWaveformsIntoItsCanvasOnPaint()
        Panel.WithUnit(
            Sub(form)
                ' Channel 0 gets full scale and channels 1 to 3 get code 0 at every point, giving
                ' flat traces on known rows.
                For i As Integer = 0 To ZENRILIO.TotalWfmPoints - 1
                    ZENRILIO.WFM_Data(0, i) = 16383
                    For ch As Integer = 1 To 3
                        ZENRILIO.WFM_Data(ch, i) = 0
                    Next
                Next
                ZENRILIO.DisplayMode = 0
                form.MainDisplay.Invalidate()

                ' Full scale draws at 98% of the height and code 0 at 2%; the canvas is bottom-up.
                Dim display As IxmeVia.IxmeVia = form.MainDisplay
                Dim x As Integer = display.Width \ 2
                ' Invalidate only queues the paint, so this wait also covers the paint happening
                ' before any pixel is read.
                Panel.WaitFor(Function() Panel.Pixel(display, x, CInt(display.Height * 0.98)).ToArgb() = Color.Yellow.ToArgb())
                Assert.Equal(Color.DodgerBlue.ToArgb(), Panel.Pixel(display, x, CInt(display.Height * 0.02)).ToArgb())
                ' Mid height and three quarters carry no trace, so they show DimGray and black.
                Assert.Equal(Color.DimGray.ToArgb(), Panel.Pixel(display, x, CInt(display.Height * 0.5)).ToArgb())
                Assert.Equal(Color.Black.ToArgb(), Panel.Pixel(display, x, CInt(display.Height * 0.75)).ToArgb())
            End Sub)
    End Sub

    <Fact>
    Sub AnImageShowsInTheColormapsColoursRightWayUp()
        ' Index 0 is red, 1 green, 2 blue, 3 white.
        Dim colormap(767) As Byte
        ' Entries are three bytes each in red, green, blue order: byte 4 is index 1's green, byte
        ' 8 is index 2's blue, and bytes 9 to 11 make index 3 white.
        colormap(0) = 255
        colormap(4) = 255
        colormap(8) = 255
        colormap(9) = 255 : colormap(10) = 255 : colormap(11) = 255
        Dim image() As Byte = {0, 1, 2, 3, 3, 2, 1, 0}
        ' The image is pinned so the address handed to the display stays valid until Free in
        ' Finally.
        Dim pinned As GCHandle = GCHandle.Alloc(image, GCHandleType.Pinned)
        Dim form As New Form()
        Dim display As New IxmeVia.IxmeVia()
        Try
            form.Controls.Add(display)
            ' The old canvas is kept so the checks after the resize can see that its handles were
            ' released.
            Dim before As IxmeVia.DIBSection = display.Canvas
            Dim beforeDC As IntPtr = before.hDC
            display.Size = New Size(40, 20)
            ' The canvas for the new size replaces the old one, whose handles are let go.
            Assert.Equal(IntPtr.Zero, before.hDC)
            Assert.Equal(beforeDC, display.Canvas.hDC)
            form.Show()
            display.LoadNewColormap(colormap)
            ' The source is 4 pixels wide and 2 high, so the 40 by 20 display scales each source
            ' pixel tenfold.
            display.SpecifyImageSource(pinned.AddrOfPinnedObject().ToInt64(), 4, 2)
            display.DisplaySourceImage()

            ' Each image pixel covers 10 by 10 display pixels; the image's first row is on top.
            Dim topRow As Integer = display.Canvas.Height - 1
            ' Memory runs bottom-up, so the first image row, 0 1 2 3, fills memory rows 10 to 19
            ' and the second, 3 2 1 0, fills rows 0 to 9.
            Assert.Equal(Color.Red.ToArgb(), Panel.Pixel(display, 0, topRow).ToArgb())
            Assert.Equal(Color.Lime.ToArgb(), Panel.Pixel(display, 19, topRow).ToArgb())
            Assert.Equal(Color.Blue.ToArgb(), Panel.Pixel(display, 20, topRow - 9).ToArgb())
            Assert.Equal(Color.White.ToArgb(), Panel.Pixel(display, 39, topRow).ToArgb())
            Assert.Equal(Color.White.ToArgb(), Panel.Pixel(display, 0, 0).ToArgb())
            ' x 39 at row 9 is the last column of the second image row, index 0, so red.
            Assert.Equal(Color.Red.ToArgb(), Panel.Pixel(display, 39, 9).ToArgb())
        Finally
            display._Finalize_()
            form.Close()
            pinned.Free()
        End Try
    End Sub

End Class
