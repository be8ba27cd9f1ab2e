''' <summary>
''' Starts both programs through their entry points, and a timer closes each main window so that
''' Main returns. The manager's window must carry its zoom image and create the About form, and the
''' encoder's window must have an icon.
''' </summary>
Public Class StartTests
    Inherits DialogTest

    <Fact>
    Sub PrintBrailleOpensItsMainWindow()
        Dim zoomImage As Image = Nothing
        WhenShown("CET Embossing Manager V.1.2.4", Sub(f)
                                                      zoomImage = CType(f, PrintBraille.Form1).comZoomIn.Image
                                                      f.Close()
                                                  End Sub)
        PrintBraille.MainMol.Main()
        Assert.NotNull(zoomImage)
        Assert.NotNull(PrintBraille.MainMol.AboutForm)
    End Sub

    <Fact>
    Sub EncodeBrailleOpensItsMainWindow()
        Dim icon As Icon = Nothing
        WhenShown("Braille Book Encoder", Sub(f)
                                              icon = f.Icon
                                              f.Close()
                                          End Sub)
        EncodeBraille.My.MyApplication.Main(New String() {})
        Assert.NotNull(icon)
    End Sub
End Class
