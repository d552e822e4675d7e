<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.llApplicationExecutableName = New System.Windows.Forms.Label
        Me.tbApplicationExecutableName = New System.Windows.Forms.TextBox
        Me.bBlock = New System.Windows.Forms.Button
        Me.lbBlockedApplications = New System.Windows.Forms.ListBox
        Me.llBlockedApplications = New System.Windows.Forms.Label
        Me.bUnblock = New System.Windows.Forms.Button
        Me.bChangePassword = New System.Windows.Forms.Button
        Me.pDev = New System.Windows.Forms.Panel
        Me.lllDev = New System.Windows.Forms.LinkLabel
        Me.llDev = New System.Windows.Forms.Label
        Me.pbDev = New System.Windows.Forms.PictureBox
        Me.pDev.SuspendLayout()
        CType(Me.pbDev, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'llApplicationExecutableName
        '
        Me.llApplicationExecutableName.AutoSize = True
        Me.llApplicationExecutableName.Location = New System.Drawing.Point(9, 9)
        Me.llApplicationExecutableName.Name = "llApplicationExecutableName"
        Me.llApplicationExecutableName.Size = New System.Drawing.Size(166, 15)
        Me.llApplicationExecutableName.TabIndex = 0
        Me.llApplicationExecutableName.Text = "Application Executable Name:"
        '
        'tbApplicationExecutableName
        '
        Me.tbApplicationExecutableName.Location = New System.Drawing.Point(12, 27)
        Me.tbApplicationExecutableName.Name = "tbApplicationExecutableName"
        Me.tbApplicationExecutableName.Size = New System.Drawing.Size(187, 23)
        Me.tbApplicationExecutableName.TabIndex = 1
        '
        'bBlock
        '
        Me.bBlock.Enabled = False
        Me.bBlock.Location = New System.Drawing.Point(12, 56)
        Me.bBlock.Name = "bBlock"
        Me.bBlock.Size = New System.Drawing.Size(187, 27)
        Me.bBlock.TabIndex = 2
        Me.bBlock.Text = "Block"
        Me.bBlock.UseVisualStyleBackColor = True
        '
        'lbBlockedApplications
        '
        Me.lbBlockedApplications.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbBlockedApplications.FormattingEnabled = True
        Me.lbBlockedApplications.ItemHeight = 15
        Me.lbBlockedApplications.Location = New System.Drawing.Point(12, 104)
        Me.lbBlockedApplications.Name = "lbBlockedApplications"
        Me.lbBlockedApplications.Size = New System.Drawing.Size(187, 92)
        Me.lbBlockedApplications.TabIndex = 4
        '
        'llBlockedApplications
        '
        Me.llBlockedApplications.AutoSize = True
        Me.llBlockedApplications.Location = New System.Drawing.Point(9, 86)
        Me.llBlockedApplications.Name = "llBlockedApplications"
        Me.llBlockedApplications.Size = New System.Drawing.Size(121, 15)
        Me.llBlockedApplications.TabIndex = 3
        Me.llBlockedApplications.Text = "Blocked Applications:"
        '
        'bUnblock
        '
        Me.bUnblock.Enabled = False
        Me.bUnblock.Location = New System.Drawing.Point(12, 202)
        Me.bUnblock.Name = "bUnblock"
        Me.bUnblock.Size = New System.Drawing.Size(187, 27)
        Me.bUnblock.TabIndex = 5
        Me.bUnblock.Text = "Unblock"
        Me.bUnblock.UseVisualStyleBackColor = True
        '
        'bChangePassword
        '
        Me.bChangePassword.Location = New System.Drawing.Point(12, 235)
        Me.bChangePassword.Name = "bChangePassword"
        Me.bChangePassword.Size = New System.Drawing.Size(187, 27)
        Me.bChangePassword.TabIndex = 6
        Me.bChangePassword.Text = "Change Password"
        Me.bChangePassword.UseVisualStyleBackColor = True
        '
        'pDev
        '
        Me.pDev.Controls.Add(Me.lllDev)
        Me.pDev.Controls.Add(Me.llDev)
        Me.pDev.Controls.Add(Me.pbDev)
        Me.pDev.Location = New System.Drawing.Point(20, 268)
        Me.pDev.Name = "pDev"
        Me.pDev.Size = New System.Drawing.Size(171, 50)
        Me.pDev.TabIndex = 9
        '
        'lllDev
        '
        Me.lllDev.Location = New System.Drawing.Point(51, 26)
        Me.lllDev.Name = "lllDev"
        Me.lllDev.Size = New System.Drawing.Size(118, 20)
        Me.lllDev.TabIndex = 2
        Me.lllDev.TabStop = True
        Me.lllDev.Text = "lantevan.com"
        Me.lllDev.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'llDev
        '
        Me.llDev.Font = New System.Drawing.Font("Comic Sans MS", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llDev.Location = New System.Drawing.Point(51, 4)
        Me.llDev.Name = "llDev"
        Me.llDev.Size = New System.Drawing.Size(118, 20)
        Me.llDev.TabIndex = 1
        Me.llDev.Text = "GalnoVia"
        Me.llDev.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbDev
        '
        Me.pbDev.Image = My.Resources.Resources.DeveloperIcon
        Me.pbDev.Location = New System.Drawing.Point(0, 0)
        Me.pbDev.Name = "pbDev"
        Me.pbDev.Size = New System.Drawing.Size(50, 50)
        Me.pbDev.TabIndex = 0
        Me.pbDev.TabStop = False
        '
        'Main
        '
        Me.AcceptButton = Me.bBlock
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(210, 330)
        Me.Controls.Add(Me.pDev)
        Me.Controls.Add(Me.bChangePassword)
        Me.Controls.Add(Me.bUnblock)
        Me.Controls.Add(Me.llBlockedApplications)
        Me.Controls.Add(Me.lbBlockedApplications)
        Me.Controls.Add(Me.bBlock)
        Me.Controls.Add(Me.tbApplicationExecutableName)
        Me.Controls.Add(Me.llApplicationExecutableName)
        Me.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Main"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Windows Application Blocker"
        Me.TopMost = True
        Me.pDev.ResumeLayout(False)
        CType(Me.pbDev, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents llApplicationExecutableName As System.Windows.Forms.Label
    Friend WithEvents tbApplicationExecutableName As System.Windows.Forms.TextBox
    Friend WithEvents bBlock As System.Windows.Forms.Button
    Friend WithEvents lbBlockedApplications As System.Windows.Forms.ListBox
    Friend WithEvents llBlockedApplications As System.Windows.Forms.Label
    Friend WithEvents bUnblock As System.Windows.Forms.Button
    Friend WithEvents bChangePassword As System.Windows.Forms.Button
    Friend WithEvents pDev As System.Windows.Forms.Panel
    Friend WithEvents lllDev As System.Windows.Forms.LinkLabel
    Friend WithEvents llDev As System.Windows.Forms.Label
    Friend WithEvents pbDev As System.Windows.Forms.PictureBox

End Class
