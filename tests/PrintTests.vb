''' <summary>
''' Checks embossing. File &gt; Print has its Emboss and printer dialogs answered by timers, and the
''' page range and copies must reach the output, with the print count written back into the
''' encrypted book. The tests also cover refusal at the limit, how the text is split into pages and
''' copies, and the Emboss dialog rejecting input that is not a whole number.
''' </summary>
Public Class PrintTests
    Inherits DialogTest

    Const FF As Char = Chr(12)
    ''' <summary>
    ''' Three pages, each closed by a form feed.
    ''' </summary>
    Private ReadOnly Pages As String = "P1" & vbCrLf & FF & "P2" & vbCrLf & FF & "P3" & vbCrLf & FF

    ''' <summary>File > Print with the Emboss dialog answered as given and the printer dialog accepted.</summary>
    Private Function Emboss(ByVal f As PrintBraille.Form1, ByVal answer As Action(Of PrintBraille.frmPrintSelect)) As String
        ' TempFile without text creates only the folder, so the file exists afterwards only if
        ' something printed to it.
        Dim out As String = TempFile("embosser.out")
        Environment.SetEnvironmentVariable("EMBOSSER_OUTPUT", out)
        WhenShown("Emboss", Sub(d)
                                answer(CType(d, PrintBraille.frmPrintSelect))
                                CType(d, PrintBraille.frmPrintSelect).comOK.PerformClick()
                            End Sub)
        WhenShown("Print", Sub(d) d.AcceptButton.PerformClick())
        f.PrintToolStripMenuItem.PerformClick()
        Return If(File.Exists(out), File.ReadAllText(out), Nothing)
    End Function

    <Fact>
    Sub EmbossSendsTheRangeAndCopiesAndCountsThePrintInTheBook()
        Dim key As New PrintBraille.Module1.RijndaelEnhanced("BRAILLE-1", "@1B2c3D4e5F6g7H8")
        ' LIMIT 0,2 means no prints used of 2 allowed.
        Dim book As String = TempFile("book.pbf", key.Encrypt("<HEADER>" & vbCrLf & "Title: T" & vbCrLf & "</HEADER>" & vbCrLf & "<LIMIT>0,2</LIMIT>" & vbCrLf & Pages))
        Dim f As New PrintBraille.Form1
        OpenInForm1(f, book)
        ' Pages 2 to 3 in 2 copies: P2 and P3, each with its form feed, sent twice back to back.
        Dim sent As String = Emboss(f, Sub(d)
                                           d.chkAllPage.Checked = False
                                           d.nudRangeStart.Text = "2"
                                           d.nudRangeEnd.Text = "3"
                                           d.nudCopy.Text = "2"
                                       End Sub)
        Dim range As String = "P2" & vbCrLf & FF & "P3" & vbCrLf & FF
        Assert.Equal(range & range, sent)
        ' One print is used, so 0,2 becomes 1,2 and is saved encrypted; reopening the book shows 2
        ' - 1 = 1 allowed.
        Assert.Contains("<LIMIT>1,2</LIMIT>", key.Decrypt(File.ReadAllText(book)))
        Assert.Contains("Embossing Allow: 1", OpenInForm1(New PrintBraille.Form1, book))
    End Sub

    <Fact>
    Sub EmbossIsRefusedOnceTheCountReachesTheLimit()
        Dim f As New PrintBraille.Form1
        ' Book state is set directly; curPrint equal to maxPrint leaves no prints.
        f.ss = Pages
        f.sx = PrintBraille.ExtractMol.DividePage(Pages)
        f.curPrint = 2
        f.maxPrint = 2
        f.PrintToolStripMenuItem.Enabled = True
        Dim refusal As Timer = WhenShown("Error", Sub(d) d.Close())
        Dim dialog As Timer = WhenShown("Emboss", Sub(d) d.Close())
        f.PrintToolStripMenuItem.PerformClick()
        ' The Error timer stopped, so the refusal appeared; the Emboss timer still running shows
        ' that the dialog never opened.
        Assert.False(refusal.Enabled)
        Assert.True(dialog.Enabled)
    End Sub

    <Fact>
    Sub AllPagesSendsTheWholeTextEachCopyApartAndATrailingFormFeedGivesAnEmptyLastPage()
        Dim d As New PrintBraille.frmPrintSelect
        ' 4 is the count DividePage gives here, counting the empty piece after the final form
        ' feed.
        d.setMaxPage(4)
        Assert.Equal(Pages, PrintBraille.ExtractMol.ExtractString(Pages, d))
        Dim unended As String = "P1" & vbCrLf & FF & "P2"
        d.nudCopy.Text = "2"
        ' Two copies of text with no final form feed are joined by a form feed: "P1" CRLF FF "P2",
        ' then FF, then the same again.
        Assert.Equal(unended & FF & unended, PrintBraille.ExtractMol.ExtractString(unended, d))
        ' Splits at each form feed, and the CRLF stays with its page; the trailing form feed
        ' leaves an empty last element.
        Assert.Equal(New String() {"P1" & vbCrLf, "P2" & vbCrLf, "P3" & vbCrLf, ""}, PrintBraille.ExtractMol.DividePage(Pages))
    End Sub

    <Fact>
    Sub EmbossDialogKeepsAValueThatIsNoWholeNumberFromPassing()
        Dim d As New PrintBraille.frmPrintSelect
        d.setMaxPage(3)
        d.nudCopy.Text = "two"
        Dim stayed As Boolean = False
        Dim message As Timer = WhenShown("Error", Sub(m) m.Close())
        ' The dialog is shown modally below, so OK is clicked from the timer while it is up;
        ' Cancel then closes it, and isOK gives False.
        WhenShown("Emboss", Sub(e)
                                d.comOK.PerformClick()
                                stayed = d.Visible
                                d.comCancel.PerformClick()
                            End Sub)
        d.ShowDialog()
        Assert.False(message.Enabled)
        Assert.True(stayed)
        Assert.False(d.isOK())
    End Sub
End Class
