' Creates the shared about and main forms, then shows the main form modally.
Imports System.Windows
Module MainMol
    Public MainForm As Form1
    Public AboutForm As frmAbout
    Public Sub Main()
        AboutForm = New frmAbout()
        MainForm = New Form1()
        MainForm.ShowDialog()
    End Sub

End Module
