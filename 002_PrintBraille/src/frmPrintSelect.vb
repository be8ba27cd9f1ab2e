''' <summary>
''' Collects a page range and a copy count for printing, and reports through isOK whether the user
''' confirmed valid entries. The caller calls setMaxPage before showing the dialog and reads isOK
''' after it closes. OK checks the three text fields as integers. It stops at the first bad field
''' with a message and keeps the dialog open. Cancel, or closing without OK, leaves mOK False.
''' </summary>
Public Class frmPrintSelect
    ''' <summary>
    ''' Becomes True only after all three fields parse in comOK_Click.
    ''' </summary>
    Dim mOK As Boolean = False

    Public Function isOK() As Boolean
        Return mOK
    End Function

    Public Sub setMaxPage(ByVal max As Integer)
        Me.nudRangeStart.Text = "1"
        ' Assigning max to Text turns the number into a string, so 12 shows as "12".
        Me.nudRangeEnd.Text = max
    End Sub
    Private Sub nudCustomStart_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub nudCustomEnd_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub comAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub comRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub comOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comOK.Click
        Try
            Dim dummy As String
            ' Parse throws on empty or non-numeric text such as "abc". Only the check matters, so
            ' the result is thrown away.
            dummy = Integer.Parse(Me.nudRangeStart.Text)
        Catch ex As Exception
            MsgBox("Start page value is not correct.", MsgBoxStyle.OkOnly, "Error")
            Exit Sub
        End Try

        Try
            Dim dummy As String
            dummy = Integer.Parse(Me.nudRangeEnd.Text)
        Catch ex As Exception
            MsgBox("End page value is not correct.", MsgBoxStyle.OkOnly, "Error")
            Exit Sub
        End Try

        Try
            Dim dummy As String
            dummy = Integer.Parse(Me.nudCopy.Text)
        Catch ex As Exception
            MsgBox("Copies value is not correct.", MsgBoxStyle.OkOnly, "Error")
            Exit Sub
        End Try
        mOK = True
        Me.Close()

    End Sub

    Private Sub comCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comCancel.Click
        mOK = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Range values are still checked by OK even while these fields are disabled.
    ''' </summary>
    Private Sub chkAllPage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllPage.CheckedChanged
        If chkAllPage.Checked Then
            nudRangeStart.Enabled = False
            nudRangeEnd.Enabled = False
        Else
            nudRangeStart.Enabled = True
            nudRangeEnd.Enabled = True
        End If
    End Sub

End Class
