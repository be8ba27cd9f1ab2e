<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintSelect
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents comOK As System.Windows.Forms.Button
    Friend WithEvents comCancel As System.Windows.Forms.Button
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkAllPage = New System.Windows.Forms.CheckBox
        Me.nudRangeEnd = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.nudRangeStart = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.comOK = New System.Windows.Forms.Button
        Me.comCancel = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.nudCopy = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkAllPage)
        Me.GroupBox1.Controls.Add(Me.nudRangeEnd)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.nudRangeStart)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(418, 101)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Emboss Mode"
        '
        'chkAllPage
        '
        Me.chkAllPage.AutoSize = True
        Me.chkAllPage.Checked = True
        Me.chkAllPage.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAllPage.Location = New System.Drawing.Point(16, 19)
        Me.chkAllPage.Name = "chkAllPage"
        Me.chkAllPage.Size = New System.Drawing.Size(105, 17)
        Me.chkAllPage.TabIndex = 1
        Me.chkAllPage.Text = "Emboss All Page"
        Me.chkAllPage.UseVisualStyleBackColor = True
        '
        'nudRangeEnd
        '
        Me.nudRangeEnd.Location = New System.Drawing.Point(78, 66)
        Me.nudRangeEnd.Name = "nudRangeEnd"
        Me.nudRangeEnd.Size = New System.Drawing.Size(100, 20)
        Me.nudRangeEnd.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "End Page"
        '
        'nudRangeStart
        '
        Me.nudRangeStart.Location = New System.Drawing.Point(78, 42)
        Me.nudRangeStart.Name = "nudRangeStart"
        Me.nudRangeStart.Size = New System.Drawing.Size(100, 20)
        Me.nudRangeStart.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Start Page"
        '
        'comOK
        '
        Me.comOK.Location = New System.Drawing.Point(280, 186)
        Me.comOK.Name = "comOK"
        Me.comOK.Size = New System.Drawing.Size(71, 24)
        Me.comOK.TabIndex = 10
        Me.comOK.Text = "OK"
        Me.comOK.UseVisualStyleBackColor = True
        '
        'comCancel
        '
        Me.comCancel.Location = New System.Drawing.Point(357, 186)
        Me.comCancel.Name = "comCancel"
        Me.comCancel.Size = New System.Drawing.Size(71, 24)
        Me.comCancel.TabIndex = 11
        Me.comCancel.Text = "Cancel"
        Me.comCancel.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.nudCopy)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Location = New System.Drawing.Point(14, 120)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(417, 60)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Copies"
        '
        'nudCopy
        '
        Me.nudCopy.Location = New System.Drawing.Point(105, 26)
        Me.nudCopy.Name = "nudCopy"
        Me.nudCopy.Size = New System.Drawing.Size(100, 20)
        Me.nudCopy.TabIndex = 9
        Me.nudCopy.Text = "1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 29)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Number of Copy"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmPrintSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(438, 216)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.comCancel)
        Me.Controls.Add(Me.comOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmPrintSelect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Emboss"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nudRangeEnd As System.Windows.Forms.TextBox
    Friend WithEvents nudRangeStart As System.Windows.Forms.TextBox
    Friend WithEvents nudCopy As System.Windows.Forms.TextBox
    Friend WithEvents chkAllPage As System.Windows.Forms.CheckBox
End Class
