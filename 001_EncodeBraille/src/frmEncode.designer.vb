<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEncode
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEncode))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.lstFilelist = New System.Windows.Forms.ListBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.comExport = New System.Windows.Forms.Button
        Me.comMoveDown = New System.Windows.Forms.Button
        Me.comMoveUp = New System.Windows.Forms.Button
        Me.comRemove = New System.Windows.Forms.Button
        Me.comAdd = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtpPrint = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.nudMaxPrint = New System.Windows.Forms.TextBox
        Me.nudPrintNum = New System.Windows.Forms.TextBox
        Me.txtDetail = New System.Windows.Forms.TextBox
        Me.txtPublisher = New System.Windows.Forms.TextBox
        Me.txtAuthorName = New System.Windows.Forms.TextBox
        Me.txtBookName = New System.Windows.Forms.TextBox
        Me.dlgOpenFile = New System.Windows.Forms.OpenFileDialog
        Me.dlgSaveFile = New System.Windows.Forms.SaveFileDialog
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lstFilelist)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox2)
        Me.SplitContainer1.Size = New System.Drawing.Size(657, 476)
        Me.SplitContainer1.SplitterDistance = 337
        Me.SplitContainer1.TabIndex = 0
        '
        'lstFilelist
        '
        Me.lstFilelist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstFilelist.FormattingEnabled = True
        Me.lstFilelist.Location = New System.Drawing.Point(139, 0)
        Me.lstFilelist.Name = "lstFilelist"
        Me.lstFilelist.Size = New System.Drawing.Size(518, 329)
        Me.lstFilelist.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.comExport)
        Me.Panel1.Controls.Add(Me.comMoveDown)
        Me.Panel1.Controls.Add(Me.comMoveUp)
        Me.Panel1.Controls.Add(Me.comRemove)
        Me.Panel1.Controls.Add(Me.comAdd)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(139, 337)
        Me.Panel1.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(87, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 17)
        Me.Label8.TabIndex = 0
        Me.Label8.Tag = "File List"
        Me.Label8.Text = "File List"
        Me.Label8.UseCompatibleTextRendering = True
        Me.Label8.UseWaitCursor = True
        '
        'comExport
        '
        Me.comExport.Location = New System.Drawing.Point(9, 263)
        Me.comExport.Name = "comExport"
        Me.comExport.Size = New System.Drawing.Size(121, 40)
        Me.comExport.TabIndex = 6
        Me.comExport.Text = "Export"
        Me.comExport.UseVisualStyleBackColor = True
        '
        'comMoveDown
        '
        Me.comMoveDown.Enabled = False
        Me.comMoveDown.Location = New System.Drawing.Point(9, 162)
        Me.comMoveDown.Name = "comMoveDown"
        Me.comMoveDown.Size = New System.Drawing.Size(121, 23)
        Me.comMoveDown.TabIndex = 5
        Me.comMoveDown.Text = "Move Down"
        Me.comMoveDown.UseVisualStyleBackColor = True
        '
        'comMoveUp
        '
        Me.comMoveUp.Enabled = False
        Me.comMoveUp.Location = New System.Drawing.Point(9, 133)
        Me.comMoveUp.Name = "comMoveUp"
        Me.comMoveUp.Size = New System.Drawing.Size(121, 23)
        Me.comMoveUp.TabIndex = 4
        Me.comMoveUp.Text = "Move Up"
        Me.comMoveUp.UseVisualStyleBackColor = True
        '
        'comRemove
        '
        Me.comRemove.Enabled = False
        Me.comRemove.Location = New System.Drawing.Point(9, 90)
        Me.comRemove.Name = "comRemove"
        Me.comRemove.Size = New System.Drawing.Size(121, 23)
        Me.comRemove.TabIndex = 3
        Me.comRemove.Text = "Remove"
        Me.comRemove.UseVisualStyleBackColor = True
        '
        'comAdd
        '
        Me.comAdd.Location = New System.Drawing.Point(9, 61)
        Me.comAdd.Name = "comAdd"
        Me.comAdd.Size = New System.Drawing.Size(121, 23)
        Me.comAdd.TabIndex = 2
        Me.comAdd.Text = "Add File"
        Me.comAdd.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.dtpPrint)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.nudMaxPrint)
        Me.GroupBox2.Controls.Add(Me.nudPrintNum)
        Me.GroupBox2.Controls.Add(Me.txtDetail)
        Me.GroupBox2.Controls.Add(Me.txtPublisher)
        Me.GroupBox2.Controls.Add(Me.txtAuthorName)
        Me.GroupBox2.Controls.Add(Me.txtBookName)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(657, 135)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Documet Description"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(34, 85)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 17)
        Me.Label7.TabIndex = 20
        Me.Label7.Tag = "Remark"
        Me.Label7.Text = "Remark"
        Me.Label7.UseCompatibleTextRendering = True
        Me.Label7.UseWaitCursor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(464, 59)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(87, 17)
        Me.Label6.TabIndex = 18
        Me.Label6.Tag = "Embossing Limit"
        Me.Label6.Text = "Embossing Limit"
        Me.Label6.UseCompatibleTextRendering = True
        Me.Label6.UseWaitCursor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(219, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 17)
        Me.Label5.TabIndex = 16
        Me.Label5.Tag = "Publisher"
        Me.Label5.Text = "Publisher"
        Me.Label5.UseCompatibleTextRendering = True
        Me.Label5.UseWaitCursor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(34, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 17)
        Me.Label4.TabIndex = 14
        Me.Label4.Tag = "Author"
        Me.Label4.Text = "Author"
        Me.Label4.UseCompatibleTextRendering = True
        Me.Label4.UseWaitCursor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(464, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 17)
        Me.Label3.TabIndex = 12
        Me.Label3.Tag = "Edition"
        Me.Label3.Text = "Edition"
        Me.Label3.UseCompatibleTextRendering = True
        Me.Label3.UseWaitCursor = True
        '
        'dtpPrint
        '
        Me.dtpPrint.Location = New System.Drawing.Point(324, 30)
        Me.dtpPrint.Name = "dtpPrint"
        Me.dtpPrint.Size = New System.Drawing.Size(134, 20)
        Me.dtpPrint.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(219, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 17)
        Me.Label2.TabIndex = 10
        Me.Label2.Tag = "Year of Publication"
        Me.Label2.Text = "Year of Publication"
        Me.Label2.UseCompatibleTextRendering = True
        Me.Label2.UseWaitCursor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(34, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 17)
        Me.Label1.TabIndex = 8
        Me.Label1.Tag = "Title"
        Me.Label1.Text = "Title"
        Me.Label1.UseCompatibleTextRendering = True
        Me.Label1.UseWaitCursor = True
        '
        'nudMaxPrint
        '
        Me.nudMaxPrint.Location = New System.Drawing.Point(557, 56)
        Me.nudMaxPrint.Name = "nudMaxPrint"
        Me.nudMaxPrint.Size = New System.Drawing.Size(68, 20)
        Me.nudMaxPrint.TabIndex = 19
        '
        'nudPrintNum
        '
        Me.nudPrintNum.Location = New System.Drawing.Point(538, 30)
        Me.nudPrintNum.Name = "nudPrintNum"
        Me.nudPrintNum.Size = New System.Drawing.Size(87, 20)
        Me.nudPrintNum.TabIndex = 13
        '
        'txtDetail
        '
        Me.txtDetail.Location = New System.Drawing.Point(79, 82)
        Me.txtDetail.Multiline = True
        Me.txtDetail.Name = "txtDetail"
        Me.txtDetail.Size = New System.Drawing.Size(275, 47)
        Me.txtDetail.TabIndex = 21
        '
        'txtPublisher
        '
        Me.txtPublisher.Location = New System.Drawing.Point(324, 56)
        Me.txtPublisher.Name = "txtPublisher"
        Me.txtPublisher.Size = New System.Drawing.Size(134, 20)
        Me.txtPublisher.TabIndex = 17
        '
        'txtAuthorName
        '
        Me.txtAuthorName.Location = New System.Drawing.Point(79, 56)
        Me.txtAuthorName.Name = "txtAuthorName"
        Me.txtAuthorName.Size = New System.Drawing.Size(134, 20)
        Me.txtAuthorName.TabIndex = 15
        '
        'txtBookName
        '
        Me.txtBookName.Location = New System.Drawing.Point(79, 31)
        Me.txtBookName.Name = "txtBookName"
        Me.txtBookName.Size = New System.Drawing.Size(134, 20)
        Me.txtBookName.TabIndex = 9
        '
        'dlgOpenFile
        '
        Me.dlgOpenFile.Filter = "Formatted Braille (*.brf, *.brl, *.cet)|*.brf;*.brl;*.cet"
        Me.dlgOpenFile.Title = "Open"
        '
        'dlgSaveFile
        '
        Me.dlgSaveFile.Filter = "Protected Braille (*.pbf) |*.pbf"
        '
        'frmEncode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(657, 476)
        Me.Controls.Add(Me.SplitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmEncode"
        Me.Text = "Braille Book Encoder"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lstFilelist As System.Windows.Forms.ListBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents comExport As System.Windows.Forms.Button
    Friend WithEvents comMoveDown As System.Windows.Forms.Button
    Friend WithEvents comMoveUp As System.Windows.Forms.Button
    Friend WithEvents comRemove As System.Windows.Forms.Button
    Friend WithEvents comAdd As System.Windows.Forms.Button
    Friend WithEvents txtAuthorName As System.Windows.Forms.TextBox
    Friend WithEvents txtBookName As System.Windows.Forms.TextBox
    Friend WithEvents txtDetail As System.Windows.Forms.TextBox
    Friend WithEvents txtPublisher As System.Windows.Forms.TextBox
    Friend WithEvents dlgOpenFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents dlgSaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents nudPrintNum As System.Windows.Forms.TextBox
    Friend WithEvents nudMaxPrint As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpPrint As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label

End Class
