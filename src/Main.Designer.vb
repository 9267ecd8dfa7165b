<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.bCheck = New System.Windows.Forms.Button()
        Me.tbEmail = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lResult = New System.Windows.Forms.Label()
        Me.lDesc = New System.Windows.Forms.Label()
        Me.lDescT = New System.Windows.Forms.Label()
        Me.pbOK = New System.Windows.Forms.PictureBox()
        Me.pbBad = New System.Windows.Forms.PictureBox()
        Me.bEmpty = New System.Windows.Forms.Button()
        Me.tt = New System.Windows.Forms.ToolTip(Me.components)
        Me.tbInteraction = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ts = New System.Windows.Forms.ToolStrip()
        Me.tsbHome = New System.Windows.Forms.ToolStripButton()
        Me.tsbDonate = New System.Windows.Forms.ToolStripButton()
        Me.tsddbHelp = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmiHome = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSupport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tss1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiCheckVersion = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiRecommend = New System.Windows.Forms.ToolStripMenuItem()
        Me.tss2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.lProgress = New System.Windows.Forms.Label()
        Me.tsmiTwitter = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFB = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        CType(Me.pbOK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbBad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ts.SuspendLayout()
        Me.SuspendLayout()
        '
        'bCheck
        '
        Me.bCheck.Font = New System.Drawing.Font("Tahoma", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bCheck.Image = CType(resources.GetObject("bCheck.Image"), System.Drawing.Image)
        Me.bCheck.Location = New System.Drawing.Point(9, 84)
        Me.bCheck.Margin = New System.Windows.Forms.Padding(4)
        Me.bCheck.Name = "bCheck"
        Me.bCheck.Size = New System.Drawing.Size(444, 77)
        Me.bCheck.TabIndex = 3
        Me.bCheck.Text = "Check Now"
        Me.bCheck.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bCheck.UseVisualStyleBackColor = True
        '
        'tbEmail
        '
        Me.tbEmail.Location = New System.Drawing.Point(142, 48)
        Me.tbEmail.Margin = New System.Windows.Forms.Padding(4)
        Me.tbEmail.Name = "tbEmail"
        Me.tbEmail.Size = New System.Drawing.Size(270, 27)
        Me.tbEmail.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(9, 52)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(124, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Email Address"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 177)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 19)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Result"
        '
        'lResult
        '
        Me.lResult.AutoSize = True
        Me.lResult.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lResult.ForeColor = System.Drawing.Color.Blue
        Me.lResult.Location = New System.Drawing.Point(120, 177)
        Me.lResult.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lResult.Name = "lResult"
        Me.lResult.Size = New System.Drawing.Size(24, 19)
        Me.lResult.TabIndex = 4
        Me.lResult.Text = "..."
        '
        'lDesc
        '
        Me.lDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lDesc.Location = New System.Drawing.Point(119, 211)
        Me.lDesc.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lDesc.Name = "lDesc"
        Me.lDesc.Size = New System.Drawing.Size(324, 57)
        Me.lDesc.TabIndex = 6
        Me.lDesc.Text = "..."
        '
        'lDescT
        '
        Me.lDescT.AutoSize = True
        Me.lDescT.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lDescT.Location = New System.Drawing.Point(9, 211)
        Me.lDescT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lDescT.Name = "lDescT"
        Me.lDescT.Size = New System.Drawing.Size(101, 19)
        Me.lDescT.TabIndex = 5
        Me.lDescT.Text = "Description"
        '
        'pbOK
        '
        Me.pbOK.Image = CType(resources.GetObject("pbOK.Image"), System.Drawing.Image)
        Me.pbOK.Location = New System.Drawing.Point(79, 170)
        Me.pbOK.Name = "pbOK"
        Me.pbOK.Size = New System.Drawing.Size(32, 32)
        Me.pbOK.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbOK.TabIndex = 7
        Me.pbOK.TabStop = False
        Me.pbOK.Visible = False
        '
        'pbBad
        '
        Me.pbBad.Image = CType(resources.GetObject("pbBad.Image"), System.Drawing.Image)
        Me.pbBad.Location = New System.Drawing.Point(79, 170)
        Me.pbBad.Name = "pbBad"
        Me.pbBad.Size = New System.Drawing.Size(32, 32)
        Me.pbBad.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbBad.TabIndex = 8
        Me.pbBad.TabStop = False
        Me.pbBad.Visible = False
        '
        'bEmpty
        '
        Me.bEmpty.FlatAppearance.BorderSize = 0
        Me.bEmpty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bEmpty.Image = CType(resources.GetObject("bEmpty.Image"), System.Drawing.Image)
        Me.bEmpty.Location = New System.Drawing.Point(421, 45)
        Me.bEmpty.Name = "bEmpty"
        Me.bEmpty.Size = New System.Drawing.Size(32, 32)
        Me.bEmpty.TabIndex = 2
        Me.tt.SetToolTip(Me.bEmpty, "Empty text.")
        Me.bEmpty.UseVisualStyleBackColor = True
        '
        'tbInteraction
        '
        Me.tbInteraction.BackColor = System.Drawing.Color.Black
        Me.tbInteraction.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbInteraction.ForeColor = System.Drawing.Color.Lime
        Me.tbInteraction.Location = New System.Drawing.Point(9, 277)
        Me.tbInteraction.Multiline = True
        Me.tbInteraction.Name = "tbInteraction"
        Me.tbInteraction.ReadOnly = True
        Me.tbInteraction.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbInteraction.Size = New System.Drawing.Size(444, 178)
        Me.tbInteraction.TabIndex = 4
        Me.tbInteraction.Text = "Wait for your order..."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(9, 249)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 19)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Interaction"
        '
        'ts
        '
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbHome, Me.tsbDonate, Me.tsddbHelp})
        Me.ts.Location = New System.Drawing.Point(0, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(461, 39)
        Me.ts.TabIndex = 12
        Me.ts.Text = "ToolStrip1"
        '
        'tsbHome
        '
        Me.tsbHome.Image = CType(resources.GetObject("tsbHome.Image"), System.Drawing.Image)
        Me.tsbHome.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbHome.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbHome.Name = "tsbHome"
        Me.tsbHome.Size = New System.Drawing.Size(102, 36)
        Me.tsbHome.Text = "Homepage"
        Me.tsbHome.ToolTipText = "Visits Email Checker Basic homepage to get news <F1>."
        '
        'tsbDonate
        '
        Me.tsbDonate.Image = CType(resources.GetObject("tsbDonate.Image"), System.Drawing.Image)
        Me.tsbDonate.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbDonate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDonate.Name = "tsbDonate"
        Me.tsbDonate.Size = New System.Drawing.Size(124, 36)
        Me.tsbDonate.Text = "Make Donation"
        Me.tsbDonate.ToolTipText = "It's 100% Freeware, welcome your donation with any amount as you like."
        '
        'tsddbHelp
        '
        Me.tsddbHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiHome, Me.tsmiSupport, Me.tsmiReport, Me.tss1, Me.tsmiCheckVersion, Me.tsmiRecommend, Me.tss2, Me.tsmiFB, Me.tsmiTwitter, Me.ToolStripSeparator1, Me.tsmiAbout})
        Me.tsddbHelp.Image = CType(resources.GetObject("tsddbHelp.Image"), System.Drawing.Image)
        Me.tsddbHelp.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsddbHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsddbHelp.Name = "tsddbHelp"
        Me.tsddbHelp.Size = New System.Drawing.Size(77, 36)
        Me.tsddbHelp.Text = "Help"
        '
        'tsmiHome
        '
        Me.tsmiHome.Name = "tsmiHome"
        Me.tsmiHome.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.tsmiHome.Size = New System.Drawing.Size(248, 22)
        Me.tsmiHome.Text = "Homepage"
        '
        'tsmiSupport
        '
        Me.tsmiSupport.Name = "tsmiSupport"
        Me.tsmiSupport.Size = New System.Drawing.Size(248, 22)
        Me.tsmiSupport.Text = "Request Support"
        '
        'tsmiReport
        '
        Me.tsmiReport.Name = "tsmiReport"
        Me.tsmiReport.Size = New System.Drawing.Size(248, 22)
        Me.tsmiReport.Text = "Report Unsupported Email Server"
        '
        'tss1
        '
        Me.tss1.Name = "tss1"
        Me.tss1.Size = New System.Drawing.Size(245, 6)
        '
        'tsmiCheckVersion
        '
        Me.tsmiCheckVersion.Name = "tsmiCheckVersion"
        Me.tsmiCheckVersion.Size = New System.Drawing.Size(248, 22)
        Me.tsmiCheckVersion.Text = "Check Latest Version"
        '
        'tsmiRecommend
        '
        Me.tsmiRecommend.Name = "tsmiRecommend"
        Me.tsmiRecommend.Size = New System.Drawing.Size(248, 22)
        Me.tsmiRecommend.Text = "Recommend to Friends"
        '
        'tss2
        '
        Me.tss2.Name = "tss2"
        Me.tss2.Size = New System.Drawing.Size(245, 6)
        '
        'tsmiAbout
        '
        Me.tsmiAbout.Name = "tsmiAbout"
        Me.tsmiAbout.Size = New System.Drawing.Size(248, 22)
        Me.tsmiAbout.Text = "About Email Checker Basic"
        '
        'lProgress
        '
        Me.lProgress.AutoSize = True
        Me.lProgress.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lProgress.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lProgress.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lProgress.ForeColor = System.Drawing.Color.Yellow
        Me.lProgress.Location = New System.Drawing.Point(119, 169)
        Me.lProgress.Name = "lProgress"
        Me.lProgress.Size = New System.Drawing.Size(334, 35)
        Me.lProgress.TabIndex = 133
        Me.lProgress.Text = "Checking, please wait..."
        Me.lProgress.Visible = False
        '
        'tsmiTwitter
        '
        Me.tsmiTwitter.Name = "tsmiTwitter"
        Me.tsmiTwitter.Size = New System.Drawing.Size(248, 22)
        Me.tsmiTwitter.Text = "Find Us on Twitter"
        '
        'tsmiFB
        '
        Me.tsmiFB.Name = "tsmiFB"
        Me.tsmiFB.Size = New System.Drawing.Size(248, 22)
        Me.tsmiFB.Text = "Find Us on Facebook"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(245, 6)
        '
        'Main
        '
        Me.AcceptButton = Me.bCheck
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(461, 464)
        Me.Controls.Add(Me.lProgress)
        Me.Controls.Add(Me.ts)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tbInteraction)
        Me.Controls.Add(Me.bEmpty)
        Me.Controls.Add(Me.pbBad)
        Me.Controls.Add(Me.pbOK)
        Me.Controls.Add(Me.lDesc)
        Me.Controls.Add(Me.lDescT)
        Me.Controls.Add(Me.lResult)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tbEmail)
        Me.Controls.Add(Me.bCheck)
        Me.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Email Checker Basic (100% FREE)"
        CType(Me.pbOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbBad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bCheck As System.Windows.Forms.Button
    Friend WithEvents tbEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lResult As System.Windows.Forms.Label
    Friend WithEvents lDesc As System.Windows.Forms.Label
    Friend WithEvents lDescT As System.Windows.Forms.Label
    Friend WithEvents pbOK As System.Windows.Forms.PictureBox
    Friend WithEvents pbBad As System.Windows.Forms.PictureBox
    Friend WithEvents bEmpty As System.Windows.Forms.Button
    Friend WithEvents tt As System.Windows.Forms.ToolTip
    Friend WithEvents tbInteraction As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbHome As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDonate As System.Windows.Forms.ToolStripButton
    Friend WithEvents lProgress As System.Windows.Forms.Label
    Friend WithEvents tsddbHelp As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmiHome As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tss2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiSupport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCheckVersion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRecommend As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tss1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiTwitter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator

End Class
