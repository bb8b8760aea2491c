''' <summary>
''' Checks velrivan_skin's Form1: it loads its flags, records its version, keeps the flags'
''' positions on resize, moves them on hover and sends an unregistered user off.
''' </summary>
Public Class SkinTests
    <Fact>
    Public Sub StartLoadsTheFlagsAndRecordsTheVersion()
        Fresh()
        Using f = Shown(Of velrivan_skin.Form1)()
            Assert.NotNull(f.PictureBox1.Image)
            Assert.NotNull(f.PictureBox2.Image)
            Assert.NotNull(Value("other", "ver skin"))
        End Using
    End Sub

    <Fact>
    Public Sub ResizingKeepsTheFlagsThirtyPixelsApartFromTheRightEdge()
        Fresh()
        Using f = Shown(Of velrivan_skin.Form1)()
            ' Width is set to 900 first, so that setting it to 721 is a real change.
            f.Width = 900
            f.Width = 721
            ' The designer's flags are 60 pixels wide.
            Assert.Equal(631, f.PictureBox2.Left)
            Assert.Equal(541, f.PictureBox1.Left)
        End Using
    End Sub

    <Fact>
    Public Sub HoverDropsAFlagAndLeavingLiftsIt()
        Fresh()
        Using f = Shown(Of velrivan_skin.Form1)()
            Raise(f.PictureBox1, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 1, 1, 0))
            ' Hovering drops the flag from Top 12 to 20, and leaving lifts it back.
            Assert.Equal(20, f.PictureBox1.Top)
            Raise(f.PictureBox1, "OnMouseLeave", EventArgs.Empty)
            Assert.Equal(12, f.PictureBox1.Top)
        End Using
    End Sub

    <Fact>
    Public Sub AnUnregisteredUserIsSentToPrimaryWindowAndTheWindowCloses()
        Fresh(reg:="0")
        Dim f = Shown(Of velrivan_skin.Form1)()
        Assert.True(Appeared("primary window.exe"))
        Assert.True(f.IsDisposed)
    End Sub
End Class
