' Builds a plain-text header block from the encoding form's fields, and offers helpers that read a
' whole text file or write a string to a file. Both file helpers replace any I/O failure with a
' new exception that carries only a fixed message.
Imports System.IO

Module EncodeMol

    Function getEncodeText(ByVal FF As frmEncode) As String
        getEncodeText = "<HEADER>" & vbCrLf
        getEncodeText = getEncodeText & "Title: " & FF.txtBookName.Text & vbCrLf
        getEncodeText = getEncodeText & "Author: " & FF.txtAuthorName.Text & vbCrLf
        getEncodeText = getEncodeText & "Year of Publication: " & FF.dtpPrint.Text & vbCrLf
        ' The encoding date is the current clock time as day/month/year, so the header differs
        ' between days.
        getEncodeText = getEncodeText & "Date of Encoding: " & Date.Now.ToString("dd/MM/yyyy") & vbCrLf
        getEncodeText = getEncodeText & "Edition: " & FF.nudPrintNum.Text & vbCrLf
        getEncodeText = getEncodeText & "Publisher: " & FF.txtPublisher.Text & vbCrLf
        ' The section count is the number of entries in the file list.
        getEncodeText = getEncodeText & "Total Number of Section: " & FF.lstFilelist.Items.Count.ToString & vbCrLf
        getEncodeText = getEncodeText & "Remark: " & FF.txtDetail.Text & vbCrLf
        getEncodeText = getEncodeText & "</HEADER>" & vbCrLf
        getEncodeText = getEncodeText & "<LIMIT>"
        getEncodeText = getEncodeText & "0"
        ' For example, a maximum print value of 5 yields <LIMIT>0,5</LIMIT>.
        getEncodeText = getEncodeText & "," & FF.nudMaxPrint.Text
        getEncodeText = getEncodeText & "</LIMIT>" & vbCrLf
    End Function

    Function readTextFile(ByVal filename As String) As String
        Dim objReader As StreamReader = Nothing
        readTextFile = ""
        Try
            objReader = File.OpenText(filename)
            readTextFile = objReader.ReadToEnd()
            objReader.Close()
        Catch ex As Exception
            Throw New Exception("Cannot Read TextFile")
        Finally
            ' Disposing in Finally releases the file even when ReadToEnd throws before Close runs.
            If objReader IsNot Nothing Then objReader.Dispose()
        End Try

    End Function

    Function SaveTextToFile(ByVal strData As String, ByVal FullPath As String, Optional ByVal ErrInfo As String = "") As Boolean
        Dim bAns As Boolean = False
        Try
            ' StreamWriter with a path overwrites any existing file.
            Using objWriter As New StreamWriter(FullPath)
                objWriter.Write(strData)
                objWriter.Close()
            End Using
            ' Any failure throws instead, so the function never returns False.
            bAns = True
        Catch ex As Exception
            Throw New Exception("Cannot Save File")
        End Try
        Return bAns
    End Function
End Module
