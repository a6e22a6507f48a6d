<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInfo))
        Me.grpInfo = New System.Windows.Forms.GroupBox()
        Me.lblSupportEmail = New System.Windows.Forms.Label()
        Me.lblSupport = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblWebsite = New System.Windows.Forms.Label()
        Me.lblCopyright = New System.Windows.Forms.Label()
        Me.btnFullVersion = New System.Windows.Forms.Button()
        Me.lblVersionNum = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.grpInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpInfo
        '
        Me.grpInfo.Controls.Add(Me.lblSupportEmail)
        Me.grpInfo.Controls.Add(Me.lblSupport)
        Me.grpInfo.Controls.Add(Me.btnClose)
        Me.grpInfo.Controls.Add(Me.lblWebsite)
        Me.grpInfo.Controls.Add(Me.lblCopyright)
        Me.grpInfo.Controls.Add(Me.btnFullVersion)
        Me.grpInfo.Controls.Add(Me.lblVersionNum)
        Me.grpInfo.Controls.Add(Me.lblVersion)
        Me.grpInfo.Controls.Add(Me.lblTitle)
        Me.grpInfo.Location = New System.Drawing.Point(5, -1)
        Me.grpInfo.Name = "grpInfo"
        Me.grpInfo.Size = New System.Drawing.Size(263, 212)
        Me.grpInfo.TabIndex = 1
        Me.grpInfo.TabStop = False
        '
        'lblSupportEmail
        '
        Me.lblSupportEmail.AutoSize = True
        Me.lblSupportEmail.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupportEmail.ForeColor = System.Drawing.Color.Blue
        Me.lblSupportEmail.Location = New System.Drawing.Point(58, 154)
        Me.lblSupportEmail.Name = "lblSupportEmail"
        Me.lblSupportEmail.Size = New System.Drawing.Size(180, 15)
        Me.lblSupportEmail.TabIndex = 7
        Me.lblSupportEmail.Text = "support@noprobsoftware.com"
        '
        'lblSupport
        '
        Me.lblSupport.AutoSize = True
        Me.lblSupport.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSupport.Location = New System.Drawing.Point(6, 154)
        Me.lblSupport.Name = "lblSupport"
        Me.lblSupport.Size = New System.Drawing.Size(57, 15)
        Me.lblSupport.TabIndex = 6
        Me.lblSupport.Text = "Support:"
        '
        'btnClose
        '
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.ForeColor = System.Drawing.Color.Red
        Me.btnClose.Location = New System.Drawing.Point(94, 182)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 8
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblWebsite
        '
        Me.lblWebsite.AutoSize = True
        Me.lblWebsite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblWebsite.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebsite.ForeColor = System.Drawing.Color.Blue
        Me.lblWebsite.Location = New System.Drawing.Point(6, 131)
        Me.lblWebsite.Name = "lblWebsite"
        Me.lblWebsite.Size = New System.Drawing.Size(199, 15)
        Me.lblWebsite.TabIndex = 5
        Me.lblWebsite.Text = "http://www.noprobsoftware.com"
        '
        'lblCopyright
        '
        Me.lblCopyright.AutoSize = True
        Me.lblCopyright.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyright.Location = New System.Drawing.Point(6, 93)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(212, 30)
        Me.lblCopyright.TabIndex = 4
        Me.lblCopyright.Text = "Copyright © 2011 IxviNex Software" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "All rights reserved."
        '
        'btnFullVersion
        '
        Me.btnFullVersion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFullVersion.ForeColor = System.Drawing.Color.MediumBlue
        Me.btnFullVersion.Location = New System.Drawing.Point(8, 59)
        Me.btnFullVersion.Name = "btnFullVersion"
        Me.btnFullVersion.Size = New System.Drawing.Size(122, 23)
        Me.btnFullVersion.TabIndex = 1
        Me.btnFullVersion.Text = "Buy full version"
        Me.btnFullVersion.UseVisualStyleBackColor = True
        '
        'lblVersionNum
        '
        Me.lblVersionNum.AutoSize = True
        Me.lblVersionNum.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersionNum.Location = New System.Drawing.Point(58, 32)
        Me.lblVersionNum.Name = "lblVersionNum"
        Me.lblVersionNum.Size = New System.Drawing.Size(65, 15)
        Me.lblVersionNum.TabIndex = 3
        Me.lblVersionNum.Text = "1.0 - Trial"
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(6, 32)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(55, 15)
        Me.lblVersion.TabIndex = 2
        Me.lblVersion.Text = "Version:"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(67, 10)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(133, 18)
        Me.lblTitle.TabIndex = 1
        Me.lblTitle.Text = "IxviNex To-Do List"
        '
        'frmInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(273, 216)
        Me.Controls.Add(Me.grpInfo)
        Me.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About IxviNex To-Do List"
        Me.grpInfo.ResumeLayout(False)
        Me.grpInfo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpInfo As System.Windows.Forms.GroupBox
    Friend WithEvents lblSupportEmail As System.Windows.Forms.Label
    Friend WithEvents lblSupport As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblWebsite As System.Windows.Forms.Label
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents btnFullVersion As System.Windows.Forms.Button
    Friend WithEvents lblVersionNum As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
End Class
