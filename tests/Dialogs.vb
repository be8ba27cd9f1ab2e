<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the modal windows that a handler opens: a Windows Forms timer on the test's thread
''' waits for the window in Application.OpenForms and hands it to the answer. A timer still
''' running is a window that never came.
''' </summary>
Module Dialogs
    Private ReadOnly Pending As New List(Of Timer)

    Function WhenShown(ByVal title As String, ByVal answer As Action(Of Form)) As Timer
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.Text = title AndAlso f.Visible Then
                                       t.Stop()
                                       answer(f)
                                       Return
                                   End If
                               Next
                           End Sub
        t.Start()
        Pending.Add(t)
        Return t
    End Function

    Sub StopWaiting()
        For Each t As Timer In Pending
            t.Stop()
        Next
        Pending.Clear()
    End Sub

    ''' <summary>Types the path into the file dialog's name box and accepts it.</summary>
    Sub AnswerFileDialog(ByVal title As String, ByVal path As String)
        WhenShown(title, Sub(f)
                             f.Controls.OfType(Of ComboBox)().First(Function(c) c.Text = "").Text = path
                             f.AcceptButton.PerformClick()
                         End Sub)
    End Sub

    ''' <summary>A new file in a folder of its own, holding the given text.</summary>
    Function TempFile(ByVal name As String, Optional ByVal text As String = Nothing) As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(dir)
        Dim file As String = Path.Combine(dir, name)
        If text IsNot Nothing Then IO.File.WriteAllText(file, text)
        Return file
    End Function

    ''' <summary>Opens the file through File > Open and returns what the information window said.</summary>
    Function OpenInForm1(ByVal f As PrintBraille.Form1, ByVal file As String) As String
        Dim info As String = Nothing
        AnswerFileDialog("Open File", file)
        WhenShown("Information", Sub(d)
                                     info = CType(d, PrintBraille.frmInfo).txtInfo.Text
                                     d.Close()
                                 End Sub)
        f.OpenToolStripMenuItem.PerformClick()
        Return info
    End Function
End Module

''' <summary>Stops the answers still waiting when a test ends, so that none is left for the next test.</summary>
Public MustInherit Class DialogTest
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        StopWaiting()
    End Sub
End Class
