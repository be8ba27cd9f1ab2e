''' <summary>
''' Drives the encoder form through its buttons. The tests cover reordering the file list, exporting
''' a .pbf book that the embossing manager then opens with its header and limit, stopping an export
''' with a bad field, and a wrong pass phrase. Each modal dialog is answered by a timer that is
''' armed before the click that opens it.
''' </summary>
Public Class EncodeTests
    Inherits DialogTest

    ''' <summary>
    ''' A form feed ends each page of Braille text.
    ''' </summary>
    Const FF As Char = Chr(12)

    ''' <summary>
    ''' Takes the embossing limit as text, so values that are not whole numbers can be typed in; the
    ''' form is shown so its controls accept input.
    ''' </summary>
    Private Function FilledForm(ByVal limit As String) As EncodeBraille.frmEncode
        Dim f As New EncodeBraille.frmEncode
        f.txtBookName.Text = "My Book"
        f.dtpPrint.Text = "2020"
        f.nudPrintNum.Text = "1"
        f.txtAuthorName.Text = "Jane Doe"
        f.txtPublisher.Text = "CET Press"
        f.nudMaxPrint.Text = limit
        f.txtDetail.Text = "Remark"
        f.Show()
        Return f
    End Function

    <Fact>
    Sub FileListRemovesAndSwapsTheSelectedRow()
        Dim f As New EncodeBraille.frmEncode
        f.Show()
        f.lstFilelist.Items.AddRange(New Object() {"a.brf", "b.brf", "c.brf"})
        Assert.False(f.comRemove.Enabled)
        f.lstFilelist.SelectedIndex = 1
        ' Row 1 moves up past row 0, so a,b,c becomes b,a,c.
        f.comMoveUp.PerformClick()
        Assert.Equal(New Object() {"b.brf", "a.brf", "c.brf"}, f.lstFilelist.Items.Cast(Of Object)())
        f.lstFilelist.SelectedIndex = 1
        ' Row 1, now a, moves down past c to give b,c,a; removing row 0 then leaves c,a.
        f.comMoveDown.PerformClick()
        Assert.Equal(New Object() {"b.brf", "c.brf", "a.brf"}, f.lstFilelist.Items.Cast(Of Object)())
        f.lstFilelist.SelectedIndex = 0
        f.comRemove.PerformClick()
        Assert.Equal(New Object() {"c.brf", "a.brf"}, f.lstFilelist.Items.Cast(Of Object)())
        f.Close()
    End Sub

    <Fact>
    Sub ExportedBookOpensInPrintBrailleWithItsHeaderAndLimit()
        Dim page1 As String = "AB C" & vbCrLf & FF
        Dim page2 As String = "-'" & vbCrLf & FF
        Dim f As EncodeBraille.frmEncode = FilledForm("2")
        f.lstFilelist.Items.Add(TempFile("one.brf", page1))
        f.lstFilelist.Items.Add(TempFile("two.brf", page2))
        Dim book As String = TempFile("book.pbf")
        ' Armed before the click, since Export opens the dialog modally and waits for it.
        AnswerFileDialog("Save As", book)
        f.comExport.PerformClick()
        f.Close()
        ' No header tag appears as plain text in the saved book.
        Assert.DoesNotContain("HEADER", File.ReadAllText(book))

        Dim p As New PrintBraille.Form1
        Dim info As String = OpenInForm1(p, book)
        Assert.Equal(page1 & page2, p.ss)
        Assert.Equal(0, p.curPrint)
        Assert.Equal(2, p.maxPrint)
        Assert.Contains("Editing protection: Yes", info)
        Assert.Contains("Title: My Book" & vbCrLf & "Author: Jane Doe", info)
        Assert.Contains("Total Number of Section: 2", info)
        Assert.Contains("Embossing Limit: 2" & vbCrLf & "Embossing Allow: 2", info)
        Assert.True(p.PrintToolStripMenuItem.Enabled)
    End Sub

    <Fact>
    Sub ExportWarnsOnAnEmptyFieldOrALimitThatIsNoWholeNumber()
        ' Both a blank limit and a word must raise the warning; the Save As timer still running
        ' shows that export stopped before asking for a file.
        For Each limit As String In {" ", "two"}
            Dim f As EncodeBraille.frmEncode = FilledForm(limit)
            Dim warning As Timer = WhenShown("Warning", Sub(d) d.Close())
            Dim save As Timer = WhenShown("Save As", Sub(d) d.Close())
            f.comExport.PerformClick()
            Assert.False(warning.Enabled, limit)
            Assert.True(save.Enabled, limit)
            save.Stop()
            f.Close()
        Next
    End Sub

    <Fact>
    Sub AWrongPassPhraseDoesNotGiveTheTextBack()
        ' Encrypted with the encoder's class and decrypted with the manager's, using the same init
        ' vector and a different pass phrase.
        Dim secret As String = New EncodeBraille.Module1.RijndaelEnhanced("BRAILLE-1", "@1B2c3D4e5F6g7H8").Encrypt("<HEADER>")
        Dim wrong As New PrintBraille.Module1.RijndaelEnhanced("BRAILLE-2", "@1B2c3D4e5F6g7H8")
        Dim back As String = Nothing
        Try
            ' A wrong key can throw on decryption, which is caught; if it returns text instead,
            ' that text must still differ.
            back = wrong.Decrypt(secret)
        Catch ex As Security.Cryptography.CryptographicException
        End Try
        Assert.NotEqual("<HEADER>", back)
    End Sub
End Class
