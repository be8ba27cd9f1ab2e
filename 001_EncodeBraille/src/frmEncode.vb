Imports System.IO
Imports System.Security.Cryptography

Public Class frmEncode
    ''' <summary>
    ''' Keeps Remove, Move Up and Move Down usable only while an entry is selected, so the move
    ''' handlers never run with an index of -1.
    ''' </summary>
    Private Sub lstFilelist_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFilelist.SelectedIndexChanged
        If lstFilelist.SelectedIndex = -1 Then
            comRemove.Enabled = False
            comMoveUp.Enabled = False
            comMoveDown.Enabled = False
        Else
            comRemove.Enabled = True
            comMoveUp.Enabled = True
            comMoveDown.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Appends the chosen path to the end of the list, and that order is the order files are
    ''' concatenated on export; a cancelled dialog or an empty name adds nothing.
    ''' </summary>
    Private Sub comAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comAdd.Click
        Dim strFileName As String = ""
        Dim dlgToolBox As DialogResult = dlgOpenFile.ShowDialog()

        If dlgToolBox <> DialogResult.OK Then
            Return
        End If
        strFileName = dlgOpenFile.FileName

        If strFileName = "" Then
            Return
        End If
        lstFilelist.Items.Add(strFileName)
    End Sub

    Private Sub comRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comRemove.Click
        ' Stops RemoveAt from receiving -1 when nothing is selected.
        If lstFilelist.SelectedIndex <> -1 Then
            lstFilelist.Items.RemoveAt(lstFilelist.SelectedIndex)
        End If
    End Sub

    Private Sub comMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comMoveUp.Click
        Dim i As Integer
        ' The top item is skipped because there is no previous item to swap with.
        If lstFilelist.SelectedIndex <> 0 Then
            i = lstFilelist.SelectedIndex
            ' Copies the previous item to just after the selection, then deletes the original; for
            ' [A,B,C] with B at 1, inserting A at 2 gives [A,B,A,C] and removing index 0 gives
            ' [B,A,C].
            lstFilelist.Items.Insert(i + 1, lstFilelist.Items(i - 1))
            lstFilelist.Items.RemoveAt(i - 1)
        End If

    End Sub

    Private Sub comMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comMoveDown.Click
        Dim i As Integer
        ' The last item is skipped because there is no next item.
        If lstFilelist.SelectedIndex <> lstFilelist.Items.Count - 1 Then
            i = lstFilelist.SelectedIndex
            ' Mirrors the move-up swap; for [A,B,C] with B at 1, inserting C at 1 gives [A,C,B,C]
            ' and removing index 3 gives [A,C,B].
            lstFilelist.Items.Insert(i, lstFilelist.Items(i + 1))
            lstFilelist.Items.RemoveAt(i + 2)
        End If
    End Sub

    Private Sub comExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comExport.Click
        ' Every metadata field must be non-blank after trimming before any dialog opens.
        If Trim(txtBookName.Text) = "" Or Trim(dtpPrint.Text) = "" Or _
           Trim(nudPrintNum.Text) = "" Or Trim(txtAuthorName.Text) = "" Or _
           Trim(txtPublisher.Text) = "" Or Trim(nudMaxPrint.Text) = "" Or _
           Trim(txtDetail.Text) = "" Then
            MsgBox("Please complete all fields before exporting the file.", , "Warning")
            Return
        End If

        Dim i_MaxPrinting As String
        Try
            ' If the maximum print value fails to parse, the same warning is shown and the save
            ' dialog never opens.
            i_MaxPrinting = Integer.Parse(nudMaxPrint.Text)
        Catch ex As Exception
            MsgBox("Please complete all fields before exporting the file.", , "Warning")
            Return
        End Try

        Dim strText As String = ""
        Try
            Dim dlgToolBox As DialogResult = dlgSaveFile.ShowDialog()
            If dlgToolBox <> DialogResult.OK Then
                Return
            End If
            Dim strFileName As String
            strFileName = dlgSaveFile.FileName
            ' The header from getEncodeText comes first, then each listed file's contents in list
            ' order, with no separator between them.
            strText = getEncodeText(Me)
            For i = 0 To lstFilelist.Items.Count - 1
                strText = strText + readTextFile(lstFilelist.Items(i))
            Next

            Dim strTextout As String = ""
            Dim strKey As String = "BRAILLE-1"
            Dim strIV As String = "@1B2c3D4e5F6g7H8"
            ' The same key and IV strings are used on every export.
            Dim rijEnhanced = New RijndaelEnhanced(strKey, strIV)
            strTextout = rijEnhanced.Encrypt(strText)
            ' A False result and any exception in this block, such as one raised while reading a
            ' listed file, both show the same error message.
            If Not SaveTextToFile(strTextout, strFileName, "") Then
                MsgBox("Export Error", , "Warning")
            End If
        Catch ex As Exception
            MsgBox("Export Error", , "Warning")

        End Try
    End Sub

End Class
