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
      Me.TextBox1 = New System.Windows.Forms.TextBox()
      Me.btnExtractImages = New System.Windows.Forms.Button()
      Me.txtAccountName = New System.Windows.Forms.TextBox()
      Me.lblStart = New System.Windows.Forms.Label()
      Me.btnSaveTo = New System.Windows.Forms.Button()
      Me.fbdSaveTo = New System.Windows.Forms.FolderBrowserDialog()
      Me.TextBox2 = New System.Windows.Forms.TextBox()
      Me.btnRun = New System.Windows.Forms.Button()
      Me.PictureBox1 = New System.Windows.Forms.PictureBox()
      Me.GroupBox1 = New System.Windows.Forms.GroupBox()
      Me.GroupBox2 = New System.Windows.Forms.GroupBox()
      Me.GroupBox3 = New System.Windows.Forms.GroupBox()
      Me.proDownloads = New System.Windows.Forms.ProgressBar()
      Me.lnkWebsite = New System.Windows.Forms.LinkLabel()
      Me.lblCreatedBy = New System.Windows.Forms.Label()
      Me.Label1 = New System.Windows.Forms.Label()
      CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.GroupBox1.SuspendLayout()
      Me.GroupBox2.SuspendLayout()
      Me.GroupBox3.SuspendLayout()
      Me.SuspendLayout()
      '
      'TextBox1
      '
      Me.TextBox1.Location = New System.Drawing.Point(296, 37)
      Me.TextBox1.Multiline = True
      Me.TextBox1.Name = "TextBox1"
      Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
      Me.TextBox1.Size = New System.Drawing.Size(65, 49)
      Me.TextBox1.TabIndex = 0
      Me.TextBox1.Visible = False
      '
      'btnExtractImages
      '
      Me.btnExtractImages.Location = New System.Drawing.Point(6, 45)
      Me.btnExtractImages.Name = "btnExtractImages"
      Me.btnExtractImages.Size = New System.Drawing.Size(230, 32)
      Me.btnExtractImages.TabIndex = 1
      Me.btnExtractImages.Text = "Find Images..."
      Me.btnExtractImages.UseVisualStyleBackColor = True
      '
      'txtAccountName
      '
      Me.txtAccountName.Location = New System.Drawing.Point(6, 19)
      Me.txtAccountName.Name = "txtAccountName"
      Me.txtAccountName.Size = New System.Drawing.Size(230, 20)
      Me.txtAccountName.TabIndex = 2
      '
      'lblStart
      '
      Me.lblStart.AutoSize = True
      Me.lblStart.Location = New System.Drawing.Point(346, 73)
      Me.lblStart.Name = "lblStart"
      Me.lblStart.Size = New System.Drawing.Size(13, 13)
      Me.lblStart.TabIndex = 3
      Me.lblStart.Text = "0"
      '
      'btnSaveTo
      '
      Me.btnSaveTo.Location = New System.Drawing.Point(6, 45)
      Me.btnSaveTo.Name = "btnSaveTo"
      Me.btnSaveTo.Size = New System.Drawing.Size(228, 27)
      Me.btnSaveTo.TabIndex = 4
      Me.btnSaveTo.Text = "Save to..."
      Me.btnSaveTo.UseVisualStyleBackColor = True
      '
      'TextBox2
      '
      Me.TextBox2.Enabled = False
      Me.TextBox2.Location = New System.Drawing.Point(6, 19)
      Me.TextBox2.Name = "TextBox2"
      Me.TextBox2.ReadOnly = True
      Me.TextBox2.Size = New System.Drawing.Size(228, 20)
      Me.TextBox2.TabIndex = 5
      '
      'btnRun
      '
      Me.btnRun.Location = New System.Drawing.Point(6, 19)
      Me.btnRun.Name = "btnRun"
      Me.btnRun.Size = New System.Drawing.Size(228, 36)
      Me.btnRun.TabIndex = 6
      Me.btnRun.Text = "RUN!"
      Me.btnRun.UseVisualStyleBackColor = True
      '
      'PictureBox1
      '
      Me.PictureBox1.Image = Global.sytaTia.My.Resources.Resources.logo
      Me.PictureBox1.Location = New System.Drawing.Point(13, 12)
      Me.PictureBox1.Name = "PictureBox1"
      Me.PictureBox1.Size = New System.Drawing.Size(240, 96)
      Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
      Me.PictureBox1.TabIndex = 7
      Me.PictureBox1.TabStop = False
      '
      'GroupBox1
      '
      Me.GroupBox1.Controls.Add(Me.txtAccountName)
      Me.GroupBox1.Controls.Add(Me.btnExtractImages)
      Me.GroupBox1.Location = New System.Drawing.Point(12, 115)
      Me.GroupBox1.Name = "GroupBox1"
      Me.GroupBox1.Size = New System.Drawing.Size(242, 83)
      Me.GroupBox1.TabIndex = 8
      Me.GroupBox1.TabStop = False
      Me.GroupBox1.Text = "Step 1 - Enter tumblr Username:"
      '
      'GroupBox2
      '
      Me.GroupBox2.Controls.Add(Me.TextBox2)
      Me.GroupBox2.Controls.Add(Me.btnSaveTo)
      Me.GroupBox2.Location = New System.Drawing.Point(12, 204)
      Me.GroupBox2.Name = "GroupBox2"
      Me.GroupBox2.Size = New System.Drawing.Size(240, 78)
      Me.GroupBox2.TabIndex = 9
      Me.GroupBox2.TabStop = False
      Me.GroupBox2.Text = "Step 2 - Select Where To Save Them:"
      '
      'GroupBox3
      '
      Me.GroupBox3.Controls.Add(Me.proDownloads)
      Me.GroupBox3.Controls.Add(Me.btnRun)
      Me.GroupBox3.Location = New System.Drawing.Point(12, 288)
      Me.GroupBox3.Name = "GroupBox3"
      Me.GroupBox3.Size = New System.Drawing.Size(240, 92)
      Me.GroupBox3.TabIndex = 10
      Me.GroupBox3.TabStop = False
      Me.GroupBox3.Text = "Step 3 - Hit Run And Wait:"
      '
      'proDownloads
      '
      Me.proDownloads.Location = New System.Drawing.Point(6, 62)
      Me.proDownloads.Name = "proDownloads"
      Me.proDownloads.Size = New System.Drawing.Size(227, 22)
      Me.proDownloads.TabIndex = 7
      '
      'lnkWebsite
      '
      Me.lnkWebsite.AutoSize = True
      Me.lnkWebsite.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lnkWebsite.Location = New System.Drawing.Point(48, 401)
      Me.lnkWebsite.Name = "lnkWebsite"
      Me.lnkWebsite.Size = New System.Drawing.Size(156, 13)
      Me.lnkWebsite.TabIndex = 11
      Me.lnkWebsite.TabStop = True
      Me.lnkWebsite.Text = "http://imagesaver.example/"
      '
      'lblCreatedBy
      '
      Me.lblCreatedBy.AutoSize = True
      Me.lblCreatedBy.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblCreatedBy.Location = New System.Drawing.Point(127, 383)
      Me.lblCreatedBy.Name = "lblCreatedBy"
      Me.lblCreatedBy.Size = New System.Drawing.Size(127, 13)
      Me.lblCreatedBy.TabIndex = 12
      Me.lblCreatedBy.Text = "Created by Sam Porter"
      '
      'Label1
      '
      Me.Label1.AutoSize = True
      Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label1.Location = New System.Drawing.Point(9, 383)
      Me.Label1.Name = "Label1"
      Me.Label1.Size = New System.Drawing.Size(114, 13)
      Me.Label1.TabIndex = 13
      Me.Label1.Text = "fenroVex tumblr v1.0"
      '
      'Form1
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.BackColor = System.Drawing.Color.White
      Me.ClientSize = New System.Drawing.Size(266, 424)
      Me.Controls.Add(Me.Label1)
      Me.Controls.Add(Me.lblCreatedBy)
      Me.Controls.Add(Me.lnkWebsite)
      Me.Controls.Add(Me.GroupBox3)
      Me.Controls.Add(Me.GroupBox2)
      Me.Controls.Add(Me.GroupBox1)
      Me.Controls.Add(Me.PictureBox1)
      Me.Controls.Add(Me.lblStart)
      Me.Controls.Add(Me.TextBox1)
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
      Me.MaximizeBox = False
      Me.MinimizeBox = False
      Me.Name = "Form1"
      Me.ShowIcon = False
      Me.Text = "fenroVex tumblr"
      CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
      Me.GroupBox1.ResumeLayout(False)
      Me.GroupBox1.PerformLayout()
      Me.GroupBox2.ResumeLayout(False)
      Me.GroupBox2.PerformLayout()
      Me.GroupBox3.ResumeLayout(False)
      Me.ResumeLayout(False)
      Me.PerformLayout()

   End Sub
   Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
   Friend WithEvents btnExtractImages As System.Windows.Forms.Button
   Friend WithEvents txtAccountName As System.Windows.Forms.TextBox
   Friend WithEvents lblStart As System.Windows.Forms.Label
   Friend WithEvents btnSaveTo As System.Windows.Forms.Button
   Friend WithEvents fbdSaveTo As System.Windows.Forms.FolderBrowserDialog
   Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
   Friend WithEvents btnRun As System.Windows.Forms.Button
   Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
   Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
   Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
   Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
   Friend WithEvents proDownloads As System.Windows.Forms.ProgressBar
   Friend WithEvents lnkWebsite As System.Windows.Forms.LinkLabel
   Friend WithEvents lblCreatedBy As System.Windows.Forms.Label
   Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
