<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.dlgOpenFile = New System.Windows.Forms.OpenFileDialog
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseToolMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SelectViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BrialleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SimBrailleCtrlSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NormalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.ZoomInToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ZoomOutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.NextPageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PreviousPageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.panPage = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.comZoomIn = New System.Windows.Forms.Button
        Me.nudPage = New System.Windows.Forms.NumericUpDown
        Me.trbSize = New System.Windows.Forms.TrackBar
        Me.comZoomOut = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.vscPage = New System.Windows.Forms.VScrollBar
        Me.hscPage = New System.Windows.Forms.HScrollBar
        Me.picShow = New System.Windows.Forms.PictureBox
        Me.PageSetupDialog = New System.Windows.Forms.PageSetupDialog
        Me.MenuStrip1.SuspendLayout()
        Me.panPage.SuspendLayout()
        CType(Me.nudPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picShow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dlgOpenFile
        '
        Me.dlgOpenFile.Filter = "BRF|*.brf|BRL|*.brl|CET|*.cet|PBF|*.pbf"
        Me.dlgOpenFile.Title = "Open"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ViewToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(581, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.InfoToolStripMenuItem, Me.ToolStripMenuItem1, Me.CloseToolMenuItem, Me.ToolStripSeparator1, Me.PrintToolStripMenuItem, Me.ToolStripMenuItem2, Me.ExitToolStripMenuItem1})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenToolStripMenuItem.ShowShortcutKeys = False
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.OpenToolStripMenuItem.Text = "Open (Ctrl+O)"
        '
        'CloseToolMenuItem
        '
        Me.CloseToolMenuItem.Enabled = False
        Me.CloseToolMenuItem.Name = "CloseToolMenuItem"
        Me.CloseToolMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.CloseToolMenuItem.ShowShortcutKeys = False
        Me.CloseToolMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.CloseToolMenuItem.Text = "Close (Ctrl+F4)"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(149, 6)
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.Enabled = False
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.InfoToolStripMenuItem.ShowShortcutKeys = False
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.InfoToolStripMenuItem.Text = "Property (Ctrl+P)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(149, 6)
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Enabled = False
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.PrintToolStripMenuItem.ShowShortcutKeys = False
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.PrintToolStripMenuItem.Text = "Emboss (Ctrl+E)"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(149, 6)
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.ExitToolStripMenuItem1.ShowShortcutKeys = False
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.ExitToolStripMenuItem1.Text = "Exit (Alt+F4)"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectViewToolStripMenuItem, Me.ToolStripMenuItem3, Me.ZoomInToolStripMenuItem, Me.ZoomOutToolStripMenuItem, Me.ToolStripMenuItem4, Me.NextPageToolStripMenuItem, Me.PreviousPageToolStripMenuItem})
        Me.ViewToolStripMenuItem.Enabled = False
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.ViewToolStripMenuItem.Text = "View"
        '
        'SelectViewToolStripMenuItem
        '
        Me.SelectViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BrialleToolStripMenuItem, Me.SimBrailleCtrlSToolStripMenuItem, Me.NormalToolStripMenuItem})
        Me.SelectViewToolStripMenuItem.Name = "SelectViewToolStripMenuItem"
        Me.SelectViewToolStripMenuItem.ShowShortcutKeys = False
        Me.SelectViewToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.SelectViewToolStripMenuItem.Text = "Select View"
        '
        'BrialleToolStripMenuItem
        '
        Me.BrialleToolStripMenuItem.Checked = True
        Me.BrialleToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.BrialleToolStripMenuItem.Name = "BrialleToolStripMenuItem"
        Me.BrialleToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.BrialleToolStripMenuItem.ShowShortcutKeys = False
        Me.BrialleToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.BrialleToolStripMenuItem.Text = "Braille (Ctrl+B)"
        '
        'SimBrailleCtrlSToolStripMenuItem
        '
        Me.SimBrailleCtrlSToolStripMenuItem.Name = "SimBrailleCtrlSToolStripMenuItem"
        Me.SimBrailleCtrlSToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SimBrailleCtrlSToolStripMenuItem.ShowShortcutKeys = False
        Me.SimBrailleCtrlSToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.SimBrailleCtrlSToolStripMenuItem.Text = "Sim Braille (Ctrl+S)"
        '
        'NormalToolStripMenuItem
        '
        Me.NormalToolStripMenuItem.Name = "NormalToolStripMenuItem"
        Me.NormalToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.NormalToolStripMenuItem.ShowShortcutKeys = False
        Me.NormalToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.NormalToolStripMenuItem.Text = "Regular (Ctrl+R)"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(155, 6)
        '
        'ZoomInToolStripMenuItem
        '
        Me.ZoomInToolStripMenuItem.Name = "ZoomInToolStripMenuItem"
        Me.ZoomInToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.ZoomInToolStripMenuItem.ShowShortcutKeys = False
        Me.ZoomInToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.ZoomInToolStripMenuItem.Text = "Zoom In (F5)"
        '
        'ZoomOutToolStripMenuItem
        '
        Me.ZoomOutToolStripMenuItem.Name = "ZoomOutToolStripMenuItem"
        Me.ZoomOutToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.ZoomOutToolStripMenuItem.ShowShortcutKeys = False
        Me.ZoomOutToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.ZoomOutToolStripMenuItem.Text = "Zoom Out (F6)"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(155, 6)
        '
        'NextPageToolStripMenuItem
        '
        Me.NextPageToolStripMenuItem.Name = "NextPageToolStripMenuItem"
        Me.NextPageToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.NextPageToolStripMenuItem.ShowShortcutKeys = False
        Me.NextPageToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.NextPageToolStripMenuItem.Text = "Next Page (F3)"
        '
        'PreviousPageToolStripMenuItem
        '
        Me.PreviousPageToolStripMenuItem.Name = "PreviousPageToolStripMenuItem"
        Me.PreviousPageToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.PreviousPageToolStripMenuItem.ShowShortcutKeys = False
        Me.PreviousPageToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.PreviousPageToolStripMenuItem.Text = "Previous Page (F4)"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.ShowShortcutKeys = False
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AboutToolStripMenuItem.Text = "About CET-EM"
        '
        'panPage
        '
        Me.panPage.Controls.Add(Me.Label3)
        Me.panPage.Controls.Add(Me.Label2)
        Me.panPage.Controls.Add(Me.comZoomIn)
        Me.panPage.Controls.Add(Me.nudPage)
        Me.panPage.Controls.Add(Me.trbSize)
        Me.panPage.Controls.Add(Me.comZoomOut)
        Me.panPage.Controls.Add(Me.Label1)
        Me.panPage.Dock = System.Windows.Forms.DockStyle.Top
        Me.panPage.Location = New System.Drawing.Point(0, 24)
        Me.panPage.Name = "panPage"
        Me.panPage.Size = New System.Drawing.Size(581, 62)
        Me.panPage.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label3.Location = New System.Drawing.Point(63, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 42)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "|"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(97, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Zoom"
        '
        'comZoomIn
        '
        Me.comZoomIn.Image = My.Resources.Resources.zoomin
        Me.comZoomIn.Location = New System.Drawing.Point(291, 20)
        Me.comZoomIn.Name = "comZoomIn"
        Me.comZoomIn.Size = New System.Drawing.Size(27, 23)
        Me.comZoomIn.TabIndex = 3
        Me.comZoomIn.TabStop = False
        Me.comZoomIn.UseVisualStyleBackColor = True
        '
        'nudPage
        '
        Me.nudPage.Location = New System.Drawing.Point(14, 20)
        Me.nudPage.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudPage.Name = "nudPage"
        Me.nudPage.ReadOnly = True
        Me.nudPage.Size = New System.Drawing.Size(43, 20)
        Me.nudPage.TabIndex = 0
        Me.nudPage.TabStop = False
        Me.nudPage.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'trbSize
        '
        Me.trbSize.Location = New System.Drawing.Point(130, 17)
        Me.trbSize.Maximum = 50
        Me.trbSize.Minimum = 20
        Me.trbSize.Name = "trbSize"
        Me.trbSize.Size = New System.Drawing.Size(155, 45)
        Me.trbSize.TabIndex = 4
        Me.trbSize.TabStop = False
        Me.trbSize.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trbSize.Value = 20
        '
        'comZoomOut
        '
        Me.comZoomOut.Image = My.Resources.Resources.zoomput
        Me.comZoomOut.Location = New System.Drawing.Point(100, 19)
        Me.comZoomOut.Name = "comZoomOut"
        Me.comZoomOut.Size = New System.Drawing.Size(27, 23)
        Me.comZoomOut.TabIndex = 2
        Me.comZoomOut.TabStop = False
        Me.comZoomOut.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Page"
        '
        'vscPage
        '
        Me.vscPage.Dock = System.Windows.Forms.DockStyle.Right
        Me.vscPage.Enabled = False
        Me.vscPage.Location = New System.Drawing.Point(564, 86)
        Me.vscPage.Name = "vscPage"
        Me.vscPage.Size = New System.Drawing.Size(17, 388)
        Me.vscPage.TabIndex = 4
        '
        'hscPage
        '
        Me.hscPage.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.hscPage.Enabled = False
        Me.hscPage.Location = New System.Drawing.Point(0, 457)
        Me.hscPage.Name = "hscPage"
        Me.hscPage.Size = New System.Drawing.Size(564, 17)
        Me.hscPage.TabIndex = 5
        '
        'picShow
        '
        Me.picShow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picShow.Location = New System.Drawing.Point(0, 86)
        Me.picShow.Name = "picShow"
        Me.picShow.Size = New System.Drawing.Size(564, 371)
        Me.picShow.TabIndex = 6
        Me.picShow.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(581, 474)
        Me.Controls.Add(Me.picShow)
        Me.Controls.Add(Me.hscPage)
        Me.Controls.Add(Me.vscPage)
        Me.Controls.Add(Me.panPage)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CET Embossing Manager V.1.2.4"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.panPage.ResumeLayout(False)
        Me.panPage.PerformLayout()
        CType(Me.nudPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picShow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dlgOpenFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents panPage As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudPage As System.Windows.Forms.NumericUpDown
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents trbSize As System.Windows.Forms.TrackBar
    Friend WithEvents vscPage As System.Windows.Forms.VScrollBar
    Friend WithEvents hscPage As System.Windows.Forms.HScrollBar
    Friend WithEvents picShow As System.Windows.Forms.PictureBox
    Friend WithEvents InfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BrialleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NormalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ZoomInToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZoomOutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents comZoomIn As System.Windows.Forms.Button
    Friend WithEvents comZoomOut As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PageSetupDialog As System.Windows.Forms.PageSetupDialog
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NextPageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreviousPageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SimBrailleCtrlSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
