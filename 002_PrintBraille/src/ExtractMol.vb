' Selects the text to print from a print-selection form, either the whole string or a page range,
' and then repeats it for the requested number of copies. Pages are delimited by form-feed
' characters: DividePage splits on them and ExtractString puts them back. SaveTextToFile writes a
' string to a file.
Imports System.IO
Module ExtractMol

    Function ExtractString(ByVal s As String, ByVal PrintSelectForm As frmPrintSelect) As String

        Dim Result As String = ""
        If PrintSelectForm.chkAllPage.Checked = True Then

            Result = s

        Else
            Dim sPages As String() = DividePage(s)

            Dim RangeStart, RangeEnd As Integer

            RangeStart = Integer.Parse(PrintSelectForm.nudRangeStart.Text)
            RangeEnd = Integer.Parse(PrintSelectForm.nudRangeEnd.Text)

            ' The range is 1-based and inclusive, and each page gets a trailing form feed. For
            ' example, "A\fB\fC" with range 2 to 3 yields "B\fC\f". RangeEnd must not exceed the
            ' page count.
            For i = RangeStart To RangeEnd

                Result = Result & sPages(i - 1) & Chr(12)

            Next

        End If


        Dim Copy As Integer = Integer.Parse(PrintSelectForm.nudCopy.Text)
        Dim SingleCopy As String = Result
        ' Copies are kept apart by a form feed, so one copy's last page never runs into the next.
        If Not SingleCopy.EndsWith(Chr(12)) Then SingleCopy = Chr(12) & SingleCopy

        ' A copy count of 1 or less skips this loop and returns a single copy.
        For i = 2 To Copy

            Result = Result & SingleCopy

        Next

        Return Result

    End Function


    Function DividePage(ByVal s As String) As String()


        Dim sPages As String() = s.Split(Chr(12))

        For i = 1 To sPages.Length - 1

            sPages(i) = sPages(i).Replace(Chr(12), "")
        Next


        Return sPages


    End Function


    Function SaveTextToFile(ByVal strData As String, _
                                  ByVal FullPath As String, _
                                    Optional ByVal ErrInfo As String = "") As Boolean

        Dim bAns As Boolean = False
        Dim objWriter As StreamWriter = Nothing

        Try

            objWriter = New StreamWriter(FullPath)
            objWriter.Write(strData)

            objWriter.Close()

            bAns = True

        Catch Ex As Exception
            ' Any failure, such as a bad path or denied access, surfaces as this one generic
            ' exception, so the function only ever returns True.
            Throw New Exception("Cannot Save File")
        Finally
            If objWriter IsNot Nothing Then objWriter.Dispose()
        End Try

        Return bAns

    End Function

End Module
