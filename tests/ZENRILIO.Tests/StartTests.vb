''' <summary>
''' Starts the panel with no unit opened and checks that its display control got a bitmap matching
''' the control's size.
''' </summary>
Public Class StartTests

    <Fact>
    Sub TheProgramShowsItsPanelWithADisplayCanvas()
        Dim form As ZENRILIO.AWGControlPanel = Panel.Start()
        Try
            Panel.WaitFor(Function() form.Visible)
            Assert.NotEqual(IntPtr.Zero, form.MainDisplay.Canvas.BitmapDataPtr)
            Assert.Equal(form.MainDisplay.Size, New Size(form.MainDisplay.Canvas.Width, form.MainDisplay.Canvas.Height))
        Finally
            form.Close()
        End Try
    End Sub

End Class
