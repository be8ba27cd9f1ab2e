''' <summary>
''' Covers viewing in the manager: mapping Braille ASCII characters to six-dot cells, drawing cells
''' as Braille and as simulated Braille, view modes, zoom bounds, page stepping, closing a book, and
''' the Info and About windows.
''' </summary>
Public Class ViewTests
    Inherits DialogTest

    Const FF As Char = Chr(12)

    ''' <summary>
    ''' PNG bytes allow two renderings to be compared byte for byte.
    ''' </summary>
    Private Shared Function Png(ByVal img As Image) As Byte()
        Using m As New MemoryStream()
            img.Save(m, Imaging.ImageFormat.Png)
            Return m.ToArray()
        End Using
    End Function

    ''' <summary>
    ''' Counts the pixels in r whose red channel is below 128; Right and Bottom are exclusive.
    ''' </summary>
    Private Shared Function Dark(ByVal b As Bitmap, ByVal r As Rectangle) As Integer
        Dim count As Integer = 0
        For x As Integer = r.Left To r.Right - 1
            For y As Integer = r.Top To r.Bottom - 1
                If b.GetPixel(x, y).R < 128 Then count += 1
            Next
        Next
        Return count
    End Function

    <Fact>
    Sub CharToBCharGivesTheCellOfEachBrailleAsciiCharacter()
        Dim a As PrintBraille.FontMol.BChar = PrintBraille.FontMol.CharToBChar("a"c)
        Assert.Equal(a, PrintBraille.FontMol.CharToBChar("A"c))
        ' 'a' sets m11 alone, '1' sets m21 alone, and '-' sets m31 and m32 only.
        Assert.True(a.m11 And Not (a.m12 Or a.m21 Or a.m22 Or a.m31 Or a.m32))
        Dim one As PrintBraille.FontMol.BChar = PrintBraille.FontMol.CharToBChar("1"c)
        Assert.True(one.m21 And Not (one.m11 Or one.m12 Or one.m22 Or one.m31 Or one.m32))
        Dim hyphen As PrintBraille.FontMol.BChar = PrintBraille.FontMol.CharToBChar("-"c)
        Assert.True(hyphen.m31 And hyphen.m32 And Not (hyphen.m11 Or hyphen.m12 Or hyphen.m21 Or hyphen.m22))
        Assert.NotEqual(hyphen, PrintBraille.FontMol.CharToBChar("'"c))
        ' A character outside the table gives the cell with no dots.
        Assert.Equal(New PrintBraille.FontMol.BChar, PrintBraille.FontMol.CharToBChar(ChrW(233)))
    End Sub

    <Fact>
    Sub SimBrailleMarksTheEmptyPositionsThatBrailleLeavesWhite()
        Dim a As PrintBraille.FontMol.BChar = PrintBraille.FontMol.CharToBChar("a"c)
        ' Both areas lie at the same height of a 100 by 150 cell, dot1 on the left and dot4 on the
        ' right.
        Dim dot1 As New Rectangle(10, 15, 24, 24)
        Dim dot4 As New Rectangle(60, 15, 24, 24)
        Dim braille As Bitmap = PrintBraille.FontMol.getCharBitmap(a, 100, 150, PrintBraille.FontMol.BRAILLE)
        Dim sim As Bitmap = PrintBraille.FontMol.getCharBitmap(a, 100, 150, PrintBraille.FontMol.SIMBRAILLE)
        Assert.True(Dark(braille, dot1) > 0)
        Assert.Equal(0, Dark(braille, dot4))
        ' Braille leaves the unused right position white, while simulated Braille marks it with
        ' fewer dark pixels than a real dot.
        Assert.InRange(Dark(sim, dot4), 1, Dark(sim, dot1) - 1)
    End Sub

    <Fact>
    Sub ViewModesZoomPagesAndCloseActOnTheOpenBook()
        Dim f As New PrintBraille.Form1
        f.Show()
        Dim info As String = OpenInForm1(f, TempFile("book.brf", "AB" & vbCrLf & "-'C" & vbCrLf & FF & "D" & vbCrLf & FF & "E" & vbCrLf & FF))
        Assert.Contains("Total number of page: 3" & vbCrLf & "Editing protection: No", info)
        ' The longest line, "-'C", has three characters, so the image is three cells of trbSize
        ' wide.
        Assert.Equal(3 * f.trbSize.Value, f.pImage.Width)

        Dim views As New List(Of Byte())
        For Each item As ToolStripMenuItem In {f.SimBrailleCtrlSToolStripMenuItem, f.NormalToolStripMenuItem, f.BrialleToolStripMenuItem}
            item.PerformClick()
            views.Add(Png(f.pImage))
        Next
        ' The three modes must draw three different images.
        Assert.Equal(3, views.Select(Function(v) Convert.ToBase64String(v)).Distinct().Count())

        ' Each step changes the size by 3: two zoom-ins give 26, sixteen more stop at 50, two
        ' zoom-outs give 44, and further zoom-outs stop at 20.
        f.ZoomInToolStripMenuItem.PerformClick()
        f.comZoomIn.PerformClick()
        Assert.Equal(26, f.trbSize.Value)
        For i As Integer = 1 To 8
            f.comZoomIn.PerformClick()
            f.ZoomInToolStripMenuItem.PerformClick()
        Next
        Assert.Equal(50, f.trbSize.Value)
        f.comZoomOut.PerformClick()
        f.ZoomOutToolStripMenuItem.PerformClick()
        Assert.Equal(44, f.trbSize.Value)
        For i As Integer = 1 To 30
            f.ZoomOutToolStripMenuItem.PerformClick()
        Next
        f.comZoomOut.PerformClick()
        Assert.Equal(20, f.trbSize.Value)

        Dim first As Byte() = Png(f.pImage)
        f.NextPageToolStripMenuItem.PerformClick()
        Assert.Equal(2D, f.nudPage.Value)
        Assert.NotEqual(first, Png(f.pImage))
        For i As Integer = 1 To 5
            f.NextPageToolStripMenuItem.PerformClick()
        Next
        ' Next stops at page sx.Length, which counts the empty piece after the last form feed;
        ' Previous stops at page 1.
        Assert.Equal(f.sx.Length, CInt(f.nudPage.Value))
        For i As Integer = 1 To 5
            f.PreviousPageToolStripMenuItem.PerformClick()
        Next
        Assert.Equal(1D, f.nudPage.Value)

        f.NextPageToolStripMenuItem.PerformClick()
        ' Closing clears the picture and disables each menu that needs an open book.
        f.CloseToolMenuItem.PerformClick()
        Assert.Null(f.picShow.Image)
        Assert.False(f.PrintToolStripMenuItem.Enabled Or f.InfoToolStripMenuItem.Enabled Or f.ViewToolStripMenuItem.Enabled Or f.CloseToolMenuItem.Enabled)
        f.Close()
    End Sub

    <Fact>
    Sub InfoShowsTheOpenBooksDetails()
        Dim f As New PrintBraille.Form1
        f.filename = "/books/book.pbf"
        ' Three pieces, the last empty, so the page count shown is 3 - 1 = 2.
        f.sx = New String() {"A", "B", ""}
        f.sinfo = vbCrLf & "Title: T" & vbCrLf
        f.curPrint = 1
        ' Embossing Allow is the limit less the prints used: 5 - 1 = 4.
        f.maxPrint = 5
        f.InfoToolStripMenuItem.Enabled = True
        Dim info As String = Nothing
        WhenShown("Information", Sub(d)
                                     info = CType(d, PrintBraille.frmInfo).txtInfo.Text
                                     d.Close()
                                 End Sub)
        f.InfoToolStripMenuItem.PerformClick()
        Assert.Equal("File location: /books/book.pbf" & vbCrLf & "Total number of page: 2" & vbCrLf & "Editing protection: Yes" & vbCrLf &
                     vbCrLf & "Title: T" & vbCrLf & vbCrLf & "Embossing Limit: 5" & vbCrLf & "Embossing Allow: 4", info)
    End Sub

    <Fact>
    Sub AboutShowsTheProgramsNameEachTime()
        Dim f As New PrintBraille.Form1
        ' The loop opens the same About form twice, and the name must show both times.
        PrintBraille.MainMol.AboutForm = New PrintBraille.frmAbout()
        For i As Integer = 1 To 2
            Dim name As String = Nothing
            WhenShown("About CET-EM", Sub(d)
                                          name = CType(d, PrintBraille.frmAbout).Label1.Text
                                          d.Close()
                                      End Sub)
            f.AboutToolStripMenuItem.PerformClick()
            Assert.Equal("CET Embossing Manager V.1.2.4", name)
        Next
    End Sub
End Class
