<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formMain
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
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formMain))
      Me.TitleLabel = New System.Windows.Forms.Label()
      Me.SelectConversionTypeGroupBox = New System.Windows.Forms.GroupBox()
      Me.UnicodeRB = New System.Windows.Forms.RadioButton()
      Me.AsciiRB = New System.Windows.Forms.RadioButton()
      Me.FontGroupBox = New System.Windows.Forms.GroupBox()
      Me.SourceFontLabel = New System.Windows.Forms.Label()
      Me.TargetFontLabel = New System.Windows.Forms.Label()
      Me.DesiredFontCB = New System.Windows.Forms.ComboBox()
      Me.ListFontCB = New System.Windows.Forms.ComboBox()
      Me.SelectFileBtn = New System.Windows.Forms.Button()
      Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
      Me.FileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
      Me.OpenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
      Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
      Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
      Me.HelpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
      Me.ContentMenuItem = New System.Windows.Forms.ToolStripMenuItem()
      Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
      Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
      Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
      Me.ProjectTeamMenuItem = New System.Windows.Forms.ToolStripMenuItem()
      Me.ConversionGB = New System.Windows.Forms.GroupBox()
      Me.ConvertBtn = New System.Windows.Forms.Button()
      Me.BrowsingFileGB = New System.Windows.Forms.GroupBox()
      Me.FileNameLabel = New System.Windows.Forms.Label()
      Me.FilePathTb = New System.Windows.Forms.TextBox()
      Me.SaveAsBtn = New System.Windows.Forms.Button()
      Me.SelectConversionTypeGroupBox.SuspendLayout()
      Me.FontGroupBox.SuspendLayout()
      Me.MenuStrip1.SuspendLayout()
      Me.ConversionGB.SuspendLayout()
      Me.BrowsingFileGB.SuspendLayout()
      Me.SuspendLayout()
      '
      'TitleLabel
      '
      Me.TitleLabel.BackColor = System.Drawing.Color.Transparent
      resources.ApplyResources(Me.TitleLabel, "TitleLabel")
      Me.TitleLabel.ForeColor = System.Drawing.Color.DarkBlue
      Me.TitleLabel.Name = "TitleLabel"
      '
      'SelectConversionTypeGroupBox
      '
      Me.SelectConversionTypeGroupBox.BackColor = System.Drawing.Color.Transparent
      Me.SelectConversionTypeGroupBox.Controls.Add(Me.UnicodeRB)
      Me.SelectConversionTypeGroupBox.Controls.Add(Me.AsciiRB)
      resources.ApplyResources(Me.SelectConversionTypeGroupBox, "SelectConversionTypeGroupBox")
      Me.SelectConversionTypeGroupBox.Name = "SelectConversionTypeGroupBox"
      Me.SelectConversionTypeGroupBox.TabStop = False
      '
      'UnicodeRB
      '
      resources.ApplyResources(Me.UnicodeRB, "UnicodeRB")
      Me.UnicodeRB.ForeColor = System.Drawing.Color.Navy
      Me.UnicodeRB.Name = "UnicodeRB"
      Me.UnicodeRB.TabStop = True
      Me.UnicodeRB.UseVisualStyleBackColor = True
      '
      'AsciiRB
      '
      resources.ApplyResources(Me.AsciiRB, "AsciiRB")
      Me.AsciiRB.ForeColor = System.Drawing.Color.Navy
      Me.AsciiRB.Name = "AsciiRB"
      Me.AsciiRB.TabStop = True
      Me.AsciiRB.UseVisualStyleBackColor = True
      '
      'FontGroupBox
      '
      Me.FontGroupBox.BackColor = System.Drawing.Color.Transparent
      Me.FontGroupBox.Controls.Add(Me.SourceFontLabel)
      Me.FontGroupBox.Controls.Add(Me.TargetFontLabel)
      Me.FontGroupBox.Controls.Add(Me.DesiredFontCB)
      Me.FontGroupBox.Controls.Add(Me.ListFontCB)
      resources.ApplyResources(Me.FontGroupBox, "FontGroupBox")
      Me.FontGroupBox.Name = "FontGroupBox"
      Me.FontGroupBox.TabStop = False
      '
      'SourceFontLabel
      '
      resources.ApplyResources(Me.SourceFontLabel, "SourceFontLabel")
      Me.SourceFontLabel.Name = "SourceFontLabel"
      '
      'TargetFontLabel
      '
      resources.ApplyResources(Me.TargetFontLabel, "TargetFontLabel")
      Me.TargetFontLabel.Name = "TargetFontLabel"
      '
      'DesiredFontCB
      '
      Me.DesiredFontCB.FormattingEnabled = True
      resources.ApplyResources(Me.DesiredFontCB, "DesiredFontCB")
      Me.DesiredFontCB.Name = "DesiredFontCB"
      Me.DesiredFontCB.Sorted = True
      '
      'ListFontCB
      '
      Me.ListFontCB.FormattingEnabled = True
      resources.ApplyResources(Me.ListFontCB, "ListFontCB")
      Me.ListFontCB.Name = "ListFontCB"
      Me.ListFontCB.Sorted = True
      '
      'SelectFileBtn
      '
      Me.SelectFileBtn.ForeColor = System.Drawing.Color.Navy
      resources.ApplyResources(Me.SelectFileBtn, "SelectFileBtn")
      Me.SelectFileBtn.Name = "SelectFileBtn"
      Me.SelectFileBtn.UseVisualStyleBackColor = True
      '
      'MenuStrip1
      '
      Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Menu
      resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
      Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenuItem, Me.HelpMenuItem})
      Me.MenuStrip1.Name = "MenuStrip1"
      '
      'FileMenuItem
      '
      Me.FileMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenMenuItem, Me.ToolStripMenuItem3, Me.ExitToolStripMenuItem})
      Me.FileMenuItem.Name = "FileMenuItem"
      resources.ApplyResources(Me.FileMenuItem, "FileMenuItem")
      '
      'OpenMenuItem
      '
      Me.OpenMenuItem.Name = "OpenMenuItem"
      resources.ApplyResources(Me.OpenMenuItem, "OpenMenuItem")
      '
      'ToolStripMenuItem3
      '
      Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
      resources.ApplyResources(Me.ToolStripMenuItem3, "ToolStripMenuItem3")
      '
      'ExitToolStripMenuItem
      '
      Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
      resources.ApplyResources(Me.ExitToolStripMenuItem, "ExitToolStripMenuItem")
      '
      'HelpMenuItem
      '
      Me.HelpMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentMenuItem, Me.ToolStripMenuItem4, Me.AboutMenuItem, Me.ToolStripMenuItem5, Me.ProjectTeamMenuItem})
      Me.HelpMenuItem.Name = "HelpMenuItem"
      resources.ApplyResources(Me.HelpMenuItem, "HelpMenuItem")
      '
      'ContentMenuItem
      '
      Me.ContentMenuItem.Name = "ContentMenuItem"
      resources.ApplyResources(Me.ContentMenuItem, "ContentMenuItem")
      '
      'ToolStripMenuItem4
      '
      Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
      resources.ApplyResources(Me.ToolStripMenuItem4, "ToolStripMenuItem4")
      '
      'AboutMenuItem
      '
      Me.AboutMenuItem.Name = "AboutMenuItem"
      resources.ApplyResources(Me.AboutMenuItem, "AboutMenuItem")
      '
      'ToolStripMenuItem5
      '
      Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
      resources.ApplyResources(Me.ToolStripMenuItem5, "ToolStripMenuItem5")
      '
      'ProjectTeamMenuItem
      '
      Me.ProjectTeamMenuItem.Name = "ProjectTeamMenuItem"
      resources.ApplyResources(Me.ProjectTeamMenuItem, "ProjectTeamMenuItem")
      '
      'ConversionGB
      '
      Me.ConversionGB.BackColor = System.Drawing.Color.Transparent
      Me.ConversionGB.Controls.Add(Me.ConvertBtn)
      resources.ApplyResources(Me.ConversionGB, "ConversionGB")
      Me.ConversionGB.Name = "ConversionGB"
      Me.ConversionGB.TabStop = False
      '
      'ConvertBtn
      '
      Me.ConvertBtn.ForeColor = System.Drawing.Color.Navy
      resources.ApplyResources(Me.ConvertBtn, "ConvertBtn")
      Me.ConvertBtn.Name = "ConvertBtn"
      Me.ConvertBtn.UseVisualStyleBackColor = True
      '
      'BrowsingFileGB
      '
      Me.BrowsingFileGB.BackColor = System.Drawing.Color.Transparent
      Me.BrowsingFileGB.Controls.Add(Me.FileNameLabel)
      Me.BrowsingFileGB.Controls.Add(Me.SelectFileBtn)
      Me.BrowsingFileGB.Controls.Add(Me.FilePathTb)
      Me.BrowsingFileGB.Controls.Add(Me.SaveAsBtn)
      resources.ApplyResources(Me.BrowsingFileGB, "BrowsingFileGB")
      Me.BrowsingFileGB.Name = "BrowsingFileGB"
      Me.BrowsingFileGB.TabStop = False
      '
      'FileNameLabel
      '
      resources.ApplyResources(Me.FileNameLabel, "FileNameLabel")
      Me.FileNameLabel.ForeColor = System.Drawing.Color.Navy
      Me.FileNameLabel.Name = "FileNameLabel"
      '
      'FilePathTb
      '
      resources.ApplyResources(Me.FilePathTb, "FilePathTb")
      Me.FilePathTb.Name = "FilePathTb"
      '
      'SaveAsBtn
      '
      Me.SaveAsBtn.ForeColor = System.Drawing.Color.Navy
      resources.ApplyResources(Me.SaveAsBtn, "SaveAsBtn")
      Me.SaveAsBtn.Name = "SaveAsBtn"
      Me.SaveAsBtn.UseVisualStyleBackColor = True
      '
      'formMain
      '
      resources.ApplyResources(Me, "$this")
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.BackColor = System.Drawing.Color.White
      Me.Controls.Add(Me.SelectConversionTypeGroupBox)
      Me.Controls.Add(Me.FontGroupBox)
      Me.Controls.Add(Me.TitleLabel)
      Me.Controls.Add(Me.ConversionGB)
      Me.Controls.Add(Me.BrowsingFileGB)
      Me.Controls.Add(Me.MenuStrip1)
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
      Me.MainMenuStrip = Me.MenuStrip1
      Me.MaximizeBox = False
      Me.Name = "formMain"
      Me.TransparencyKey = System.Drawing.Color.Fuchsia
      Me.SelectConversionTypeGroupBox.ResumeLayout(False)
      Me.SelectConversionTypeGroupBox.PerformLayout()
      Me.FontGroupBox.ResumeLayout(False)
      Me.FontGroupBox.PerformLayout()
      Me.MenuStrip1.ResumeLayout(False)
      Me.MenuStrip1.PerformLayout()
      Me.ConversionGB.ResumeLayout(False)
      Me.BrowsingFileGB.ResumeLayout(False)
      Me.BrowsingFileGB.PerformLayout()
      Me.ResumeLayout(False)
      Me.PerformLayout()

   End Sub
   Friend WithEvents TitleLabel As System.Windows.Forms.Label
   Friend WithEvents SelectConversionTypeGroupBox As System.Windows.Forms.GroupBox
   Friend WithEvents UnicodeRB As System.Windows.Forms.RadioButton
   Friend WithEvents AsciiRB As System.Windows.Forms.RadioButton
   Friend WithEvents FontGroupBox As System.Windows.Forms.GroupBox
   Friend WithEvents ListFontCB As System.Windows.Forms.ComboBox
   Friend WithEvents SelectFileBtn As System.Windows.Forms.Button
   Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
   Friend WithEvents FileMenuItem As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents HelpMenuItem As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents OpenMenuItem As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
   Friend WithEvents ContentMenuItem As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
   Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
   Friend WithEvents ProjectTeamMenuItem As System.Windows.Forms.ToolStripMenuItem
   Friend WithEvents ConversionGB As System.Windows.Forms.GroupBox
   Friend WithEvents ConvertBtn As System.Windows.Forms.Button
   Friend WithEvents BrowsingFileGB As System.Windows.Forms.GroupBox
   Friend WithEvents FileNameLabel As System.Windows.Forms.Label
   Friend WithEvents FilePathTb As System.Windows.Forms.TextBox
   Friend WithEvents SaveAsBtn As System.Windows.Forms.Button
   Friend WithEvents DesiredFontCB As System.Windows.Forms.ComboBox
   Friend WithEvents SourceFontLabel As System.Windows.Forms.Label
   Friend WithEvents TargetFontLabel As System.Windows.Forms.Label

End Class
