Imports System.IO
Imports Microsoft.Win32

''' <summary>
''' Main viewer window. It loads a plain or protected Braille file, keeps its pages in sx, renders
''' the current page into pImage at the zoom chosen on trbSize, and shows a scrolled window of it in
''' picShow. Printing is allowed only while curPrint is below maxPrint.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Pages in order as returned by ExtractMol.DividePage; page n of nudPage is sx(n - 1). Nothing
    ''' when no document is open, which genPageBitmap, getCharCount, getLineCount and setTopTab
    ''' check for.
    ''' </summary>
    Public sx() As String = Nothing 'Split Page
    ''' <summary>
    ''' Body text after any protected header and limit record are stripped; the print path prepends
    ''' them again before re-encrypting, so it must hold only the body.
    ''' </summary>
    Public ss As String = Nothing 'Full File
    ''' <summary>
    ''' Gets a leading vbCrLf on open; the print path strips exactly that prefix before writing the
    ''' header back.
    ''' </summary>
    Public sinfo As String = Nothing 'Information
    ''' <summary>
    ''' Printing is refused once curPrint reaches maxPrint. Protected files load both from their
    ''' LIMIT record; other files reset them to 1 and 99999.
    ''' </summary>
    Public maxPrint As Integer = 99999
    Public curPrint As Integer = 1
    Public filename As String = ""
    Public Const FontRatio As Double = 1.5 'ImageWidth*ImageRatio = ImageHeight
    Public Const FontStep As Integer = 3  'scroll in 3 times width
    ''' <summary>
    ''' Full page at the current zoom, rebuilt only on a page, zoom or view-mode change; ShowSubPage
    ''' crops it for each scroll step, so scrolling doesn't rerender.
    ''' </summary>
    Public pImage As Bitmap = Nothing
    Public dragStartX As Single
    Public dragStartY As Single
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        Dim infile As StreamReader = Nothing
        Dim filetype() As String
        Dim type As String
        dlgOpenFile.Filter = _
            "Protected Braille (*.pbf) |*.pbf|" + _
            "Formatted Braille (*.brf, *.brl, *.cet)|*.brf;*.brl;*.cet |All file | *.*"
        dlgOpenFile.Title = "Open File"

        If dlgOpenFile.ShowDialog <> DialogResult.OK Then
            Exit Sub
        End If
        filename = dlgOpenFile.FileName
        Try
            infile = File.OpenText(filename)
            ss = infile.ReadToEnd()
            infile.Close()
        Catch ex As Exception
            MsgBox("Error reading", , "Error")
            Exit Sub
        Finally
            ' Close already ran on success; Dispose here also covers a ReadToEnd that throws.
            If infile IsNot Nothing Then infile.Dispose()
        End Try


        ' Type is the text after the last dot of the full path, trimmed and lower-cased; a path
        ' without a dot yields the whole path, which never equals "pbf".
        filetype = filename.Split(".")
        type = filetype(filetype.Length - 1)
        type = LCase(Trim(type))
        If type = "pbf" Then
            Dim index As Integer
            ' The print path re-encrypts with identical literals, so the file it writes is read
            ' back through this same Decrypt call.
            Dim passPhrase As String = "BRAILLE-1"
            Dim initVector As String = "@1B2c3D4e5F6g7H8"
            Dim enc1 As Module1.RijndaelEnhanced = New Module1.RijndaelEnhanced(passPhrase, initVector)
            ss = enc1.Decrypt(ss) 'Decrypt here ss

            ' Decrypted layout is a HEADER block, a LIMIT record, then the body, each closing tag
            ' followed by vbCrLf. InStr is 1-based: with "</HEADER>" at 0-based 15 it returns 16,
            ' Substring(0, 24) ends on the tag's last character and Substring(26) starts after the
            ' tag and its vbCrLf.
            index = InStr(ss, "</HEADER>")    'Extract information string
            sinfo = ss.Substring(0, index + 8)
            sinfo = sinfo.Replace("<HEADER>" + vbCrLf, "")
            sinfo = sinfo.Replace("</HEADER>", "")
            ss = ss.Substring(index + 10)


            ' Same arithmetic for the 8-character "</LIMIT>": for "<LIMIT>3,10</LIMIT>" InStr
            ' gives 12, Substring(0, 19) takes the record and Substring(21) skips its vbCrLf.
            index = InStr(ss, "</LIMIT>")     'Extract limit string
            Dim limit As String = ss.Substring(0, index + 7)
            limit = limit.Replace("<LIMIT>", "")
            limit = limit.Replace("</LIMIT>", "")
            ' Record is "current,maximum": "3,10" gives curPrint 3 and maxPrint 10. A non-numeric
            ' part makes Integer.Parse throw, and nothing in this handler catches it.
            Dim sarr As String() = limit.Split(",")
            curPrint = Integer.Parse(sarr(0))
            maxPrint = Integer.Parse(sarr(1))
            ss = ss.Substring(index + 9)
        Else
            sinfo = ""
            curPrint = 1
            maxPrint = 99999
        End If
        ' Added for every file type; the Substring(vbCrLf.Length) in the print path relies on it.
        sinfo = vbCrLf + sinfo
        sx = ExtractMol.DividePage(ss)
        ' Start at the top of page 1 before building the page image.
        vscPage.Value = 0
        hscPage.Enabled = False
        vscPage.Enabled = True
        hscPage.Enabled = True

        ' setTopTab sets nudPage to 1, but ValueChanged fires only if the value actually changed,
        ' so the image, scroll ranges and view are rebuilt explicitly here.
        setTopTab()
        updateChangePageBitmap()
        updateScrollBar()
        ShowSubPage()
        PrintToolStripMenuItem.Enabled = True
        InfoToolStripMenuItem.Enabled = True
        ViewToolStripMenuItem.Enabled = True
        CloseToolMenuItem.Enabled = True

        ' For protected files "Embossing Allow" is maxPrint - curPrint, e.g. 7 for a record of
        ' 3,10.
        Dim frm As New frmInfo
        filetype = filename.Split(".")
        type = filetype(filetype.Length - 1)
        type = LCase(Trim(type))
        If type = "pbf" Then
            frm.txtInfo.Text = "File location: " + filename + vbCrLf
            frm.txtInfo.Text += "Total number of page: " + (sx.Length - 1).ToString + vbCrLf 'first page is 1
            frm.txtInfo.Text += "Editing protection: Yes" + vbCrLf
            frm.txtInfo.Text += sinfo + vbCrLf
            frm.txtInfo.Text += "Embossing Limit: " + maxPrint.ToString + vbCrLf
            frm.txtInfo.Text += "Embossing Allow: " + (maxPrint - curPrint).ToString
        Else
            frm.txtInfo.Text = "File location: " + filename + vbCrLf
            frm.txtInfo.Text += "Total number of page: " + (sx.Length - 1).ToString + vbCrLf 'first page is 1
            frm.txtInfo.Text += "Editing protection: No"
        End If
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' End stops the program at once, so form closing events do not run.
    ''' </summary>
    Private Sub ExitToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem1.Click
        End
    End Sub

    ''' <summary>
    ''' Maximum becomes sx.Length, one more than the page count shown in the info text; with no
    ''' document the page panel is disabled.
    ''' </summary>
    Sub setTopTab()
        If sx Is Nothing Then
            Me.nudPage.Value = 1
            Me.panPage.Enabled = False
        Else
            Me.nudPage.Value = 1
            Me.nudPage.Maximum = sx.Length
            Me.panPage.Enabled = True
        End If
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ' For non-protected files curPrint stays 1 and is never incremented, so this guard only
        ' trips for protected files.
        If curPrint >= maxPrint Then
            MsgBox("Cannot print anymore.", , "Error")
            Exit Sub
        End If

        ' Cancelling the selection dialog (isOK False) aborts before any printer is chosen.
        Dim fpc As New frmPrintSelect
        fpc.setMaxPage(sx.Length)
        fpc.ShowDialog()
        If fpc.isOK = False Then
            Exit Sub
        End If

        ' Text for the printer is built from the body ss and the choices held by fpc.
        Dim temp_String As String = ExtractMol.ExtractString(ss, fpc)
        Dim MyPrDialog As New PrintDialog   'เพื่อกำหนดเครื่องพิมพ์
        Dim type As String
        Dim filetype() As String

        MyPrDialog.PrinterSettings = New System.Drawing.Printing.PrinterSettings
        If MyPrDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            RawPrinterHelper.SendStringToPrinter(MyPrDialog.PrinterSettings.PrinterName, temp_String)
            filetype = filename.Split(".")
            type = filetype(filetype.Length - 1)
            type = LCase(Trim(type))
            ' Only protected files persist the count. The record is rebuilt as HEADER, LIMIT, body
            ' and re-encrypted over the opened file, so the next open reads the new curPrint. The
            ' counter advances only in this OK branch.
            If type = "pbf" Then
                curPrint = curPrint + 1
                'Add Info Here
                Dim out As String = "<HEADER>" & vbCrLf
                out += sinfo.Substring(vbCrLf.Length) 'without the line break put before it on open
                out += "</HEADER>" & vbCrLf
                'Add Limit Here
                out += "<LIMIT>" + curPrint.ToString + "," + maxPrint.ToString + "</LIMIT>" & vbCrLf
                'Add Content
                out += ss
                Dim passPhrase As String = "BRAILLE-1"
                Dim initVector As String = "@1B2c3D4e5F6g7H8"
                Dim enc1 As Module1.RijndaelEnhanced = New Module1.RijndaelEnhanced(passPhrase, initVector)
                out = enc1.Encrypt(out) 'Input string
                ExtractMol.SaveTextToFile(out, filename, "") 'Save encrypt pbf
            End If
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        setTopTab()
    End Sub

    ''' <summary>
    ''' The old bitmap is disposed before it is replaced; with no document genPageBitmap returns
    ''' Nothing, which makes ShowSubPage return early.
    ''' </summary>
    Sub updateChangePageBitmap()
        If pImage IsNot Nothing Then pImage.Dispose()
        pImage = genPageBitmap(sx, nudPage.Value, trbSize.Value)
    End Sub

    ''' <summary>
    ''' Renders 1-based page num as a grid of cells charwidth wide and charwidth * 1.5 high,
    ''' converted to Integer. Width 10 gives height 15, so a 3-line page whose longest line has 20
    ''' characters becomes 200 by 45 pixels. The caller owns the returned bitmap.
    ''' </summary>
    Private Function genPageBitmap(ByVal ss() As String, ByVal num As Integer, ByVal charwidth As Integer) As Bitmap
        If ss Is Nothing Then
            Return Nothing
        End If
        Dim page As String = ss(num - 1)
        ' Only vbCrLf separates lines; a lone line feed stays inside a line as one more character.
        Dim lines() As String = page.Split(New String() {vbCrLf}, StringSplitOptions.None)
        Dim charheight As Integer = charwidth * FontRatio
        Dim maxstring As Integer = 0
        For i = 0 To lines.Length - 1 Step 1
            If maxstring < lines(i).Length Then
                maxstring = lines(i).Length
            End If
        Next
        ' An empty page would need a zero-width Bitmap, which the constructor rejects, so at least
        ' one cell is kept.
        If maxstring < 1 Then
            maxstring = 1
        End If
        Dim fimg As New Bitmap(maxstring * charwidth, charheight * lines.Length)
        Dim g As Graphics = Graphics.FromImage(fimg)
        g.Clear(Color.White)

        For j = 0 To lines.Length - 1 Step 1
            For i = 0 To lines(j).Length - 1 Step 1
                Dim line As String = lines(j)
                ' Braille takes precedence, then simulated Braille, else plain text; both Braille
                ' modes map the character through CharToBChar first.
                If BrialleToolStripMenuItem.Checked = True Then
                    ' Using disposes each cell bitmap right after it is copied onto the page.
                    Using cell As Bitmap = FontMol.getCharBitmap(FontMol.CharToBChar(line.Chars(i)), charwidth, charheight, FontMol.BRAILLE)
                        g.DrawImage(cell, i * charwidth, j * charheight)
                    End Using
                ElseIf SimBrailleCtrlSToolStripMenuItem.Checked = True Then
                    Using cell As Bitmap = FontMol.getCharBitmap(FontMol.CharToBChar(line.Chars(i)), charwidth, charheight, FontMol.SIMBRAILLE)
                        g.DrawImage(cell, i * charwidth, j * charheight)
                    End Using
                Else
                    Using cell As Bitmap = FontMol.getCharNormal(line.Chars(i), charwidth, charheight)
                        g.DrawImage(cell, i * charwidth, j * charheight)
                    End Using
                End If
            Next
            g.DrawLine(Pens.Gray, 0, j * charheight, maxstring * charwidth, j * charheight)
        Next
        For j = 0 To lines.Length - 1 Step 1
            ' Runs to maxstring inclusive so the right border of the last column is drawn.
            For i = 0 To maxstring Step 1
                g.DrawLine(Pens.Gray, i * charwidth, j * charheight, i * charwidth, (j + 1) * charheight)
            Next
            g.DrawLine(Pens.Gray, 0, j * charheight, maxstring * charwidth, j * charheight)
        Next
        g.Dispose()
        Return fimg
    End Function

    Private Sub ShowFullPage(ByVal ss() As String, ByVal num As Integer, ByVal charwidth As Integer)
        picShow.Image = genPageBitmap(ss, num, charwidth)
    End Sub
    ''' <summary>
    ''' Offsets step FontStep cells per scroll unit: at width 10 with hscPage at 2 the crop starts
    ''' 60 pixels in, unlike the parameterless ShowSubPage, which steps one cell.
    ''' </summary>
    Private Sub ShowSubPage(ByVal ss() As String, ByVal num As Integer, ByVal charwidth As Integer)
        Dim imgfin As Bitmap = genPageBitmap(ss, num, charwidth)
        picShow.Image = CropImage(imgfin, hscPage.Value * FontStep * trbSize.Value, vscPage.Value * FontStep * trbSize.Value * FontRatio, picShow.Width, picShow.Height)
    End Sub

    ''' <summary>
    ''' Longest line times getWidthMaxStep, e.g. 20 characters at zoom 10 give 20 * 3 = 60.
    ''' </summary>
    Private Function getPageWidth(ByVal pageNum As Integer, ByVal s() As String) As Integer
        Return getCharCount(pageNum, s) * getWidthMaxStep()
    End Function

    ''' <summary>
    ''' Longest line length of 1-based pageNum, or 0 with no document; used as the horizontal scroll
    ''' range, one unit per cell.
    ''' </summary>
    Function getCharCount(ByVal pageNum As Integer, ByVal s() As String) As Integer
        If s Is Nothing Then
            Return 0
        End If
        Dim line() As String = s(pageNum - 1).Split(New String() {vbCrLf}, StringSplitOptions.None)
        Dim width As Integer = 0
        For i = 0 To line.Length - 1 Step 1
            If width < line(i).Length Then
                width = line(i).Length
            End If
        Next
        Return width
    End Function

    ''' <summary>
    ''' Text ending in vbCrLf counts one extra empty line; the result is the vertical scroll range.
    ''' </summary>
    Function getLineCount(ByVal pageNum As Integer, ByVal s() As String) As Integer
        If s Is Nothing Then
            Return 0
        End If
        Dim line() As String = s(pageNum - 1).Split(New String() {vbCrLf}, StringSplitOptions.None)
        Return line.Length
    End Function

    ''' <summary>
    ''' sx.Length times the height step, e.g. 5 pages at zoom 10 give 5 * 5 = 25.
    ''' </summary>
    Private Function getPageHeight() As Integer
        If sx Is Nothing Then
            Return 0
        Else
            Return sx.Length * getHeightMaxStep()
        End If
    End Function

    ''' <summary>
    ''' The Integer conversion rounds: zoom 10 gives 3.33, so 3; zoom 5 gives 1.67, so 2.
    ''' </summary>
    Private Function getWidthMaxStep() As Integer
        Return trbSize.Value / FontStep
    End Function
    ''' <summary>
    ''' Zoom 10 gives 10 * 1.5 / 3 = 5; zoom 7 gives 3.5, which VB rounds to the even 4.
    ''' </summary>
    Private Function getHeightMaxStep() As Integer
        Return trbSize.Value * FontRatio / FontStep
    End Function

    ''' <summary>
    ''' Copies a viewport-sized window at (StartX, StartY) out of Im into a new bitmap the caller
    ''' owns. Im is only read, through a copy disposed here, so callers such as ShowSubPage can keep
    ''' reusing pImage.
    ''' </summary>
    Function CropImage(ByVal Im As Bitmap, ByVal StartX As Long, ByVal StartY As Long, ByVal nWidth As Long, ByVal nHeight As Long) As Bitmap
        Dim Cropped As Bitmap = New Bitmap(Im)
        Dim g As Graphics
        Dim sourceRectangle As New Rectangle(CInt(StartX), CInt(StartY), CInt(nWidth), CInt(nHeight))
        Dim destinationRectangle As Rectangle
        Dim nCropped As Bitmap

        ' A zero-sized Bitmap cannot be created, so a collapsed viewport becomes 1 pixel, while
        ' the destination rectangle keeps the requested size.
        If sourceRectangle.Width = 0 Then sourceRectangle.Width = 1
        If sourceRectangle.Height = 0 Then sourceRectangle.Height = 1
        nCropped = New Bitmap(sourceRectangle.Width, sourceRectangle.Height, Cropped.PixelFormat)
        g = System.Drawing.Graphics.FromImage(nCropped)
        destinationRectangle = New Rectangle(0, 0, CInt(nWidth), CInt(nHeight))
        g.DrawImage(Cropped, destinationRectangle, sourceRectangle.X, sourceRectangle.Y, sourceRectangle.Width, sourceRectangle.Height, GraphicsUnit.Pixel)
        g.Dispose()
        g = Nothing
        Cropped.Dispose()
        Cropped = Nothing

        Return nCropped
    End Function

    ''' <summary>
    ''' Hands focus back to the form so the mouse wheel reaches Form1_MouseWheel instead of stepping
    ''' the page selector.
    ''' </summary>
    Private Sub nudPage_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudPage.GotFocus
        Me.Focus()
    End Sub

    Private Sub nudPage_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nudPage.MouseUp
        Me.Focus()
    End Sub

    ''' <summary>
    ''' Rebuilds the bitmap, resizes both bars to the new page and redraws; this also serves the
    ''' wheel, scroll-bar and menu handlers that only set nudPage.Value.
    ''' </summary>
    Private Sub nudPage_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudPage.ValueChanged
        updateChangePageBitmap()
        updateScrollBar()
        ShowSubPage()
    End Sub

    ''' <summary>
    ''' Ranges are in cells: a page whose longest line has 20 characters and which has 30 lines
    ''' gives 20 and 30, matching the per-cell offsets ShowSubPage applies.
    ''' </summary>
    Private Sub updateScrollBar()
        hscPage.Maximum = getCharCount(nudPage.Value, sx)
        vscPage.Maximum = getLineCount(nudPage.Value, sx)
    End Sub

    Private Sub trbSize_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trbSize.MouseDown
        Me.Focus()
    End Sub

    ''' <summary>
    ''' Zoom changes the cell size, so the bitmap must be regenerated; the ranges, counted in cells,
    ''' do not depend on zoom.
    ''' </summary>
    Private Sub trbSize_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trbSize.ValueChanged
        updateChangePageBitmap()
        updateScrollBar()
        ShowSubPage()
    End Sub

    ''' <summary>
    ''' Crop starts hscPage.Value cells across and vscPage.Value rows down: zoom 10, hscPage 4,
    ''' vscPage 2 give (40, 30). The old image is detached before disposal so picShow never holds a
    ''' disposed bitmap.
    ''' </summary>
    Private Sub ShowSubPage()
        If pImage Is Nothing Then
            Exit Sub
        End If
        Dim img As Bitmap = CropImage(pImage, hscPage.Value * trbSize.Value, vscPage.Value * trbSize.Value * FontRatio, picShow.Width, picShow.Height)
        Dim shown As Image = picShow.Image
        picShow.Image = img
        If shown IsNot Nothing Then shown.Dispose()
    End Sub

    Private Sub hscPage_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hscPage.ValueChanged
        ShowSubPage()
    End Sub
    Private Sub vscPage_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles vscPage.ValueChanged
        ShowSubPage()
    End Sub

    ''' <summary>
    ''' Each notch moves two rows, up for positive Delta. With fewer than two rows left it moves to
    ''' the bottom of the previous page or the top of the next; on the first or last page nothing
    ''' happens.
    ''' </summary>
    Private Sub Form1_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        If e.Delta > 0 Then
            ' At Minimum 0, Value 1 gives 0 > -1, so the page changes; Value 2 gives 0 > 0, false,
            ' and Value drops to 0.
            If vscPage.Minimum > (vscPage.Value - 2) Then
                If nudPage.Value > nudPage.Minimum Then
                    ' Position is set before the page number, because changing nudPage raises
                    ' ValueChanged, which rebuilds and redraws at that position.
                    vscPage.Value = vscPage.Maximum
                    nudPage.Value -= 1
                End If
            Else
                vscPage.Value -= 2
            End If
        Else
            If vscPage.Maximum < (vscPage.Value + 2) Then
                If nudPage.Value < nudPage.Maximum Then
                    vscPage.Value = vscPage.Minimum
                    nudPage.Value += 1
                End If
            Else
                vscPage.Value += 2
            End If
        End If
    End Sub

    ''' <summary>
    ''' The crop size follows picShow, so it is redone after resizing; the page bitmap itself is
    ''' unchanged.
    ''' </summary>
    Private Sub Form1_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        updateScrollBar()
        ShowSubPage()
    End Sub

    ''' <summary>
    ''' Reads sx.Length, so it needs a loaded document; the menu item is enabled on open and
    ''' disabled by ResetToNew.
    ''' </summary>
    Private Sub InfoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoToolStripMenuItem.Click
        Dim type As String
        Dim filetype() As String
        Dim infoFrm As New frmInfo
        filetype = filename.Split(".")
        type = filetype(filetype.Length - 1)
        type = LCase(Trim(type))

        If type = "pbf" Then
            infoFrm.txtInfo.Text = "File location: " + filename + vbCrLf
            infoFrm.txtInfo.Text += "Total number of page: " + (sx.Length - 1).ToString + vbCrLf 'because of index from 0 and last page is null
            infoFrm.txtInfo.Text += "Editing protection: Yes" + vbCrLf
            infoFrm.txtInfo.Text += sinfo + vbCrLf
            infoFrm.txtInfo.Text += "Embossing Limit: " + maxPrint.ToString + vbCrLf
            infoFrm.txtInfo.Text += "Embossing Allow: " + (maxPrint - curPrint).ToString
        Else
            infoFrm.txtInfo.Text = "File location: " + filename + vbCrLf
            infoFrm.txtInfo.Text += "Total number of page: " + (sx.Length - 1).ToString + vbCrLf 'because of index from 0 and last page is null
            infoFrm.txtInfo.Text += "Editing protection: No" + vbCrLf
        End If
        infoFrm.ShowDialog()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        MainMol.AboutForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The three view modes are exclusive checks read by genPageBitmap, so the page is rerendered
    ''' after switching.
    ''' </summary>
    Private Sub BrialleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrialleToolStripMenuItem.Click
        Me.BrialleToolStripMenuItem.Checked = True
        Me.SimBrailleCtrlSToolStripMenuItem.Checked = False
        Me.NormalToolStripMenuItem.Checked = False
        updateChangePageBitmap()
        updateScrollBar()
        ShowSubPage()
    End Sub

    Private Sub NormalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NormalToolStripMenuItem.Click
        Me.BrialleToolStripMenuItem.Checked = False
        Me.SimBrailleCtrlSToolStripMenuItem.Checked = False
        Me.NormalToolStripMenuItem.Checked = True
        updateChangePageBitmap()
        updateScrollBar()
        ShowSubPage()
    End Sub

    ''' <summary>
    ''' Steps the zoom by one within range; the trbSize ValueChanged handler does the redraw.
    ''' </summary>
    Private Sub ZoomInToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomInToolStripMenuItem.Click
        If trbSize.Value < trbSize.Maximum Then
            trbSize.Value += 1
        End If
    End Sub

    Private Sub ZoomOutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomOutToolStripMenuItem.Click
        If trbSize.Value > trbSize.Minimum Then
            trbSize.Value -= 1
        End If
    End Sub

    ''' <summary>
    ''' Steps by five only if the result stays in range, so near the minimum nothing changes; the
    ''' view is rebuilt either way.
    ''' </summary>
    Private Sub comZoomOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comZoomOut.Click
        If trbSize.Value - 5 >= trbSize.Minimum Then
            trbSize.Value -= 5
        End If
        updateChangePageBitmap()
        updateScrollBar()
        ShowSubPage()
    End Sub

    Private Sub comZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comZoomIn.Click
        If trbSize.Value + 5 <= trbSize.Maximum Then
            trbSize.Value += 5
        End If
        updateChangePageBitmap()
        updateScrollBar()
        ShowSubPage()
    End Sub

    Private Sub picShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picShow.Click
        Me.Focus()
    End Sub

    ''' <summary>
    ''' An arrow click that leaves the value unchanged means the bar is at an end. The page then
    ''' changes: forward if the value is in the upper half, back otherwise. With Maximum 40, a stuck
    ''' value of 30 turns to the top of the next page.
    ''' </summary>
    Private Sub vscPage_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles vscPage.Scroll
        If e.NewValue = e.OldValue And (e.Type = ScrollEventType.SmallIncrement Or e.Type = ScrollEventType.SmallDecrement) Then
            If e.NewValue >= vscPage.Maximum / 2 Then
                If nudPage.Value < nudPage.Maximum Then
                    vscPage.Value = vscPage.Minimum
                    nudPage.Value += 1
                End If
            Else
                If nudPage.Value > nudPage.Minimum Then
                    vscPage.Value = vscPage.Maximum
                    nudPage.Value -= 1
                End If
            End If
            updateChangePageBitmap()
            updateScrollBar()
        End If
        ShowSubPage()
    End Sub

    Private Sub picShow_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picShow.MouseDown
        Me.Focus()
    End Sub

    Private Sub trbSize_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trbSize.Scroll
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Moves one page within nudPage's range; its ValueChanged handler redraws.
    ''' </summary>
    Private Sub NextPageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NextPageToolStripMenuItem.Click
        If nudPage.Value < nudPage.Maximum Then
            nudPage.Value += 1
        End If
    End Sub

    ''' <summary>
    ''' Lower bound is 1, the value setTopTab gives nudPage.
    ''' </summary>
    Private Sub PreviousPageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviousPageToolStripMenuItem.Click
        If Me.nudPage.Value > 1 Then
            nudPage.Value -= 1
        End If
    End Sub

    Private Sub SimBrailleCtrlSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimBrailleCtrlSToolStripMenuItem.Click
        Me.BrialleToolStripMenuItem.Checked = False
        Me.SimBrailleCtrlSToolStripMenuItem.Checked = True
        Me.NormalToolStripMenuItem.Checked = False
        updateChangePageBitmap()
        updateScrollBar()
        ShowSubPage()
    End Sub

    ''' <summary>
    ''' sx is cleared first so setTopTab disables the page panel. pImage is cleared before the
    ''' scroll values change, so any ShowSubPage calls they trigger return at once. Menus that need
    ''' a document are disabled again.
    ''' </summary>
    Sub ResetToNew()
        sx = Nothing
        setTopTab()
        pImage = Nothing
        picShow.Image = Nothing
        hscPage.Maximum = 1
        vscPage.Maximum = 1
        hscPage.Value = 1
        vscPage.Value = 1
        PrintToolStripMenuItem.Enabled = False
        InfoToolStripMenuItem.Enabled = False
        ViewToolStripMenuItem.Enabled = False
        CloseToolMenuItem.Enabled = False
    End Sub

    Private Sub CloseToolMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolMenuItem.Click
        ResetToNew()
    End Sub
End Class
