<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IxviNexToDo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IxviNexToDo))
        Me.grpThingsToDo = New System.Windows.Forms.GroupBox()
        Me.txtToDo = New System.Windows.Forms.RichTextBox()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdStrikeout = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdUnderline = New System.Windows.Forms.Button()
        Me.cmdItalics = New System.Windows.Forms.Button()
        Me.cmdBold = New System.Windows.Forms.Button()
        Me.cmdExport = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDate = New System.Windows.Forms.RichTextBox()
        Me.cmdClear = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdSearch = New System.Windows.Forms.Button()
        Me.cmdPrevious = New System.Windows.Forms.Button()
        Me.cmdImport = New System.Windows.Forms.Button()
        Me.cmbFont = New System.Windows.Forms.ComboBox()
        Me.lblColor = New System.Windows.Forms.Label()
        Me.cmbColors = New System.Windows.Forms.ComboBox()
        Me.lblAbout = New System.Windows.Forms.Label()
        Me.grpButtons = New System.Windows.Forms.GroupBox()
        Me.lblFullVersion = New System.Windows.Forms.Label()
        Me.grpThingsToDo.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpThingsToDo
        '
        Me.grpThingsToDo.Controls.Add(Me.txtToDo)
        Me.grpThingsToDo.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpThingsToDo.Location = New System.Drawing.Point(5, 128)
        Me.grpThingsToDo.Name = "grpThingsToDo"
        Me.grpThingsToDo.Size = New System.Drawing.Size(490, 415)
        Me.grpThingsToDo.TabIndex = 0
        Me.grpThingsToDo.TabStop = False
        Me.grpThingsToDo.Text = "Things To Do:"
        '
        'txtToDo
        '
        Me.txtToDo.AcceptsTab = True
        Me.txtToDo.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtToDo.Location = New System.Drawing.Point(13, 19)
        Me.txtToDo.Name = "txtToDo"
        Me.txtToDo.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.txtToDo.Size = New System.Drawing.Size(464, 390)
        Me.txtToDo.TabIndex = 11
        Me.txtToDo.Text = ""
        '
        'cmdSave
        '
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSave.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(53, 550)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(73, 37)
        Me.cmdSave.TabIndex = 12
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdStrikeout
        '
        Me.cmdStrikeout.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdStrikeout.Font = New System.Drawing.Font("Georgia", 10.5!, System.Drawing.FontStyle.Strikeout, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStrikeout.Location = New System.Drawing.Point(288, 93)
        Me.cmdStrikeout.Name = "cmdStrikeout"
        Me.cmdStrikeout.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.cmdStrikeout.Size = New System.Drawing.Size(28, 26)
        Me.cmdStrikeout.TabIndex = 9
        Me.cmdStrikeout.Text = "S"
        Me.cmdStrikeout.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdStrikeout.UseVisualStyleBackColor = True
        '
        'cmdExit
        '
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdExit.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.Location = New System.Drawing.Point(390, 550)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(63, 37)
        Me.cmdExit.TabIndex = 14
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'cmdUnderline
        '
        Me.cmdUnderline.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdUnderline.Font = New System.Drawing.Font("Georgia", 10.5!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUnderline.Location = New System.Drawing.Point(254, 93)
        Me.cmdUnderline.Name = "cmdUnderline"
        Me.cmdUnderline.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.cmdUnderline.Size = New System.Drawing.Size(28, 26)
        Me.cmdUnderline.TabIndex = 8
        Me.cmdUnderline.Text = "U"
        Me.cmdUnderline.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdUnderline.UseVisualStyleBackColor = True
        '
        'cmdItalics
        '
        Me.cmdItalics.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdItalics.Font = New System.Drawing.Font("Georgia", 10.5!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdItalics.Location = New System.Drawing.Point(220, 93)
        Me.cmdItalics.Name = "cmdItalics"
        Me.cmdItalics.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.cmdItalics.Size = New System.Drawing.Size(28, 26)
        Me.cmdItalics.TabIndex = 7
        Me.cmdItalics.Text = "I"
        Me.cmdItalics.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdItalics.UseVisualStyleBackColor = True
        '
        'cmdBold
        '
        Me.cmdBold.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdBold.Font = New System.Drawing.Font("Georgia", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBold.Location = New System.Drawing.Point(186, 93)
        Me.cmdBold.Name = "cmdBold"
        Me.cmdBold.Padding = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.cmdBold.Size = New System.Drawing.Size(28, 26)
        Me.cmdBold.TabIndex = 6
        Me.cmdBold.Text = "B"
        Me.cmdBold.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdBold.UseVisualStyleBackColor = True
        '
        'cmdExport
        '
        Me.cmdExport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdExport.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExport.Location = New System.Drawing.Point(210, 550)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.Size = New System.Drawing.Size(96, 37)
        Me.cmdExport.TabIndex = 13
        Me.cmdExport.Text = "Export Page"
        Me.cmdExport.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(324, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 14)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Date:"
        '
        'txtDate
        '
        Me.txtDate.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDate.Location = New System.Drawing.Point(367, 63)
        Me.txtDate.MaxLength = 200
        Me.txtDate.Multiline = False
        Me.txtDate.Name = "txtDate"
        Me.txtDate.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Horizontal
        Me.txtDate.Size = New System.Drawing.Size(120, 22)
        Me.txtDate.TabIndex = 10
        Me.txtDate.Text = ""
        '
        'cmdClear
        '
        Me.cmdClear.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdClear.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClear.Enabled = False
        Me.cmdClear.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClear.Location = New System.Drawing.Point(266, 25)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(80, 30)
        Me.cmdClear.TabIndex = 3
        Me.cmdClear.Text = "Clear Page"
        Me.cmdClear.UseVisualStyleBackColor = True
        '
        'cmdNext
        '
        Me.cmdNext.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdNext.Enabled = False
        Me.cmdNext.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNext.Location = New System.Drawing.Point(384, 25)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(103, 28)
        Me.cmdNext.TabIndex = 4
        Me.cmdNext.Text = "Next Page"
        Me.cmdNext.UseVisualStyleBackColor = True
        '
        'cmdSearch
        '
        Me.cmdSearch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSearch.Enabled = False
        Me.cmdSearch.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSearch.Location = New System.Drawing.Point(146, 25)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(90, 30)
        Me.cmdSearch.TabIndex = 2
        Me.cmdSearch.Text = "Search Page"
        Me.cmdSearch.UseVisualStyleBackColor = True
        '
        'cmdPrevious
        '
        Me.cmdPrevious.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdPrevious.Enabled = False
        Me.cmdPrevious.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrevious.Location = New System.Drawing.Point(12, 25)
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Size = New System.Drawing.Size(103, 28)
        Me.cmdPrevious.TabIndex = 1
        Me.cmdPrevious.Text = "Previous Page"
        Me.cmdPrevious.UseVisualStyleBackColor = True
        '
        'cmdImport
        '
        Me.cmdImport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdImport.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImport.Location = New System.Drawing.Point(18, 93)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(100, 26)
        Me.cmdImport.TabIndex = 5
        Me.cmdImport.Text = "Import File"
        Me.cmdImport.UseVisualStyleBackColor = True
        '
        'cmbFont
        '
        Me.cmbFont.BackColor = System.Drawing.SystemColors.Window
        Me.cmbFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFont.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFont.FormattingEnabled = True
        Me.cmbFont.Items.AddRange(New Object() {"Arial", "Calibri", "Comic Sans MS", "Georgia", "Tahoma", "Times New Roman", "Verdana"})
        Me.cmbFont.Location = New System.Drawing.Point(167, 63)
        Me.cmbFont.Name = "cmbFont"
        Me.cmbFont.Size = New System.Drawing.Size(149, 22)
        Me.cmbFont.TabIndex = 17
        '
        'lblColor
        '
        Me.lblColor.BackColor = System.Drawing.Color.Black
        Me.lblColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor.Location = New System.Drawing.Point(18, 63)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(29, 24)
        Me.lblColor.TabIndex = 16
        '
        'cmbColors
        '
        Me.cmbColors.BackColor = System.Drawing.SystemColors.Window
        Me.cmbColors.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbColors.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbColors.FormattingEnabled = True
        Me.cmbColors.Items.AddRange(New Object() {"Black", "Blue", "Red", "Green", "Orange", "Yellow", "Pink", "Purple", "Brown", "Gray"})
        Me.cmbColors.Location = New System.Drawing.Point(53, 63)
        Me.cmbColors.Name = "cmbColors"
        Me.cmbColors.Size = New System.Drawing.Size(90, 22)
        Me.cmbColors.TabIndex = 15
        '
        'lblAbout
        '
        Me.lblAbout.BackColor = System.Drawing.Color.Transparent
        Me.lblAbout.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAbout.Image = My.Resources.Resources.Help
        Me.lblAbout.Location = New System.Drawing.Point(481, 1)
        Me.lblAbout.Name = "lblAbout"
        Me.lblAbout.Size = New System.Drawing.Size(20, 16)
        Me.lblAbout.TabIndex = 18
        '
        'grpButtons
        '
        Me.grpButtons.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpButtons.Location = New System.Drawing.Point(5, 14)
        Me.grpButtons.Name = "grpButtons"
        Me.grpButtons.Size = New System.Drawing.Size(490, 111)
        Me.grpButtons.TabIndex = 19
        Me.grpButtons.TabStop = False
        '
        'lblFullVersion
        '
        Me.lblFullVersion.AutoSize = True
        Me.lblFullVersion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFullVersion.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFullVersion.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblFullVersion.Location = New System.Drawing.Point(346, 3)
        Me.lblFullVersion.Name = "lblFullVersion"
        Me.lblFullVersion.Size = New System.Drawing.Size(129, 14)
        Me.lblFullVersion.TabIndex = 20
        Me.lblFullVersion.Text = "Purchase full version"
        '
        'IxviNexToDo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(500, 592)
        Me.Controls.Add(Me.lblFullVersion)
        Me.Controls.Add(Me.lblAbout)
        Me.Controls.Add(Me.cmbFont)
        Me.Controls.Add(Me.lblColor)
        Me.Controls.Add(Me.cmbColors)
        Me.Controls.Add(Me.cmdImport)
        Me.Controls.Add(Me.grpThingsToDo)
        Me.Controls.Add(Me.cmdExport)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdStrikeout)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdUnderline)
        Me.Controls.Add(Me.cmdItalics)
        Me.Controls.Add(Me.cmdSearch)
        Me.Controls.Add(Me.cmdBold)
        Me.Controls.Add(Me.cmdPrevious)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdClear)
        Me.Controls.Add(Me.txtDate)
        Me.Controls.Add(Me.grpButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "IxviNexToDo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IxviNex To-Do List"
        Me.grpThingsToDo.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpThingsToDo As System.Windows.Forms.GroupBox
    Friend WithEvents cmdPrevious As System.Windows.Forms.Button
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents txtToDo As System.Windows.Forms.RichTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDate As System.Windows.Forms.RichTextBox
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents cmdExport As System.Windows.Forms.Button
    Friend WithEvents cmdStrikeout As System.Windows.Forms.Button
    Friend WithEvents cmdUnderline As System.Windows.Forms.Button
    Friend WithEvents cmdItalics As System.Windows.Forms.Button
    Friend WithEvents cmdBold As System.Windows.Forms.Button
    Friend WithEvents cmdImport As System.Windows.Forms.Button
    Friend WithEvents cmbFont As System.Windows.Forms.ComboBox
    Friend WithEvents lblColor As System.Windows.Forms.Label
    Friend WithEvents cmbColors As System.Windows.Forms.ComboBox
    Friend WithEvents lblAbout As System.Windows.Forms.Label
    Friend WithEvents grpButtons As System.Windows.Forms.GroupBox
    Friend WithEvents lblFullVersion As System.Windows.Forms.Label

End Class
