<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Mainform
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Mainform))
        Me.gbRDR2 = New System.Windows.Forms.GroupBox()
        Me.tbSharpenIntensity = New System.Windows.Forms.TextBox()
        Me.lblSharpenIntensity = New System.Windows.Forms.Label()
        Me.trackbarSharpenIntensity = New System.Windows.Forms.TrackBar()
        Me.btnChange = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItemOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.DefaultToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecommendedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.llFTT = New System.Windows.Forms.LinkLabel()
        Me.btnInfo = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.gbRDR2.SuspendLayout()
        CType(Me.trackbarSharpenIntensity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbRDR2
        '
        Me.gbRDR2.Controls.Add(Me.tbSharpenIntensity)
        Me.gbRDR2.Controls.Add(Me.lblSharpenIntensity)
        Me.gbRDR2.Controls.Add(Me.trackbarSharpenIntensity)
        Me.gbRDR2.Location = New System.Drawing.Point(50, 168)
        Me.gbRDR2.Name = "gbRDR2"
        Me.gbRDR2.Size = New System.Drawing.Size(198, 96)
        Me.gbRDR2.TabIndex = 0
        Me.gbRDR2.TabStop = False
        Me.gbRDR2.Text = "RDR2 Graphics Tweak"
        '
        'tbSharpenIntensity
        '
        Me.tbSharpenIntensity.Location = New System.Drawing.Point(103, 17)
        Me.tbSharpenIntensity.Name = "tbSharpenIntensity"
        Me.tbSharpenIntensity.Size = New System.Drawing.Size(81, 20)
        Me.tbSharpenIntensity.TabIndex = 2
        '
        'lblSharpenIntensity
        '
        Me.lblSharpenIntensity.AutoSize = True
        Me.lblSharpenIntensity.Location = New System.Drawing.Point(10, 20)
        Me.lblSharpenIntensity.Name = "lblSharpenIntensity"
        Me.lblSharpenIntensity.Size = New System.Drawing.Size(87, 13)
        Me.lblSharpenIntensity.TabIndex = 1
        Me.lblSharpenIntensity.Text = "sharpenIntensity:"
        '
        'trackbarSharpenIntensity
        '
        Me.trackbarSharpenIntensity.LargeChange = 10
        Me.trackbarSharpenIntensity.Location = New System.Drawing.Point(13, 43)
        Me.trackbarSharpenIntensity.Maximum = 50
        Me.trackbarSharpenIntensity.Name = "trackbarSharpenIntensity"
        Me.trackbarSharpenIntensity.Size = New System.Drawing.Size(171, 45)
        Me.trackbarSharpenIntensity.TabIndex = 0
        Me.trackbarSharpenIntensity.Value = 2
        '
        'btnChange
        '
        Me.btnChange.Location = New System.Drawing.Point(159, 270)
        Me.btnChange.Name = "btnChange"
        Me.btnChange.Size = New System.Drawing.Size(75, 23)
        Me.btnChange.TabIndex = 3
        Me.btnChange.Text = "Change"
        Me.btnChange.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemOptions})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(300, 24)
        Me.MenuStrip1.TabIndex = 4
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItemOptions
        '
        Me.ToolStripMenuItemOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DefaultToolStripMenuItem, Me.RecommendedToolStripMenuItem})
        Me.ToolStripMenuItemOptions.Name = "ToolStripMenuItemOptions"
        Me.ToolStripMenuItemOptions.Size = New System.Drawing.Size(61, 20)
        Me.ToolStripMenuItemOptions.Text = "Options"
        '
        'DefaultToolStripMenuItem
        '
        Me.DefaultToolStripMenuItem.Name = "DefaultToolStripMenuItem"
        Me.DefaultToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.DefaultToolStripMenuItem.Text = "Default"
        '
        'RecommendedToolStripMenuItem
        '
        Me.RecommendedToolStripMenuItem.Name = "RecommendedToolStripMenuItem"
        Me.RecommendedToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.RecommendedToolStripMenuItem.Text = "Recommended"
        '
        'llFTT
        '
        Me.llFTT.AutoSize = True
        Me.llFTT.Location = New System.Drawing.Point(155, 301)
        Me.llFTT.Name = "llFTT"
        Me.llFTT.Size = New System.Drawing.Size(130, 13)
        Me.llFTT.TabIndex = 43
        Me.llFTT.TabStop = True
        Me.llFTT.Text = "SampleSite.example"
        '
        'btnInfo
        '
        Me.btnInfo.Location = New System.Drawing.Point(63, 270)
        Me.btnInfo.Name = "btnInfo"
        Me.btnInfo.Size = New System.Drawing.Size(75, 23)
        Me.btnInfo.TabIndex = 44
        Me.btnInfo.Text = "INFO"
        Me.btnInfo.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.donateforgu150i
        Me.PictureBox2.Location = New System.Drawing.Point(22, 299)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(64, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 56
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.rdr2wordbtg300
        Me.PictureBox1.Location = New System.Drawing.Point(0, 27)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(300, 135)
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'Mainform
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(300, 317)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.btnInfo)
        Me.Controls.Add(Me.llFTT)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnChange)
        Me.Controls.Add(Me.gbRDR2)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(316, 356)
        Me.MinimumSize = New System.Drawing.Size(316, 356)
        Me.Name = "Mainform"
        Me.Text = "RDR2 Tweaks"
        Me.gbRDR2.ResumeLayout(False)
        Me.gbRDR2.PerformLayout()
        CType(Me.trackbarSharpenIntensity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbRDR2 As GroupBox
    Friend WithEvents tbSharpenIntensity As TextBox
    Friend WithEvents lblSharpenIntensity As Label
    Friend WithEvents trackbarSharpenIntensity As TrackBar
    Friend WithEvents btnChange As Button
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents ToolStripMenuItemOptions As ToolStripMenuItem
    Friend WithEvents DefaultToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RecommendedToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents llFTT As LinkLabel
    Friend WithEvents btnInfo As Button
    Friend WithEvents PictureBox2 As PictureBox
End Class
