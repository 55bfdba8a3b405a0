<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Writer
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
        Me.strip = New System.Windows.Forms.MenuStrip()
        Me.snooze = New System.Windows.Forms.ToolStripMenuItem()
        Me.saveAndQuit = New System.Windows.Forms.ToolStripMenuItem()
        Me.logo = New System.Windows.Forms.PictureBox()
        Me.textAreaPanel = New System.Windows.Forms.Panel()
        Me.textArea = New System.Windows.Forms.TextBox()
        Me.progressBar = New System.Windows.Forms.ProgressBar()
        Me.progressTimer = New System.Windows.Forms.Timer(Me.components)
        Me.autoSaveTimer = New System.Windows.Forms.Timer(Me.components)
        Me.strip.SuspendLayout()
        CType(Me.logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.textAreaPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'strip
        '
        Me.strip.BackColor = System.Drawing.Color.White
        Me.strip.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.strip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.saveAndQuit, Me.snooze})
        Me.strip.Location = New System.Drawing.Point(0, 0)
        Me.strip.Name = "strip"
        Me.strip.Renderer = New SynolinToolStrip()
        Me.strip.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.strip.Size = New System.Drawing.Size(1024, 25)
        Me.strip.TabIndex = 0
        '
        'snooze
        '
        Me.snooze.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.snooze.Name = "snooze"
        Me.snooze.Size = New System.Drawing.Size(60, 21)
        Me.snooze.Text = "Snooze"
        Me.snooze.Visible = False
        '
        'saveAndQuit
        '
        Me.saveAndQuit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.saveAndQuit.Name = "saveAndQuit"
        Me.saveAndQuit.Size = New System.Drawing.Size(96, 21)
        Me.saveAndQuit.Text = "Save and Quit"
        Me.saveAndQuit.Visible = False
        '
        'logo
        '
        Me.logo.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.logo.Image = Global.Writer.My.Resources.logo
        Me.logo.Location = New System.Drawing.Point(312, 40)
        Me.logo.Name = "logo"
        Me.logo.Size = New System.Drawing.Size(400, 120)
        Me.logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.logo.TabIndex = 1
        Me.logo.TabStop = False
        '
        'textAreaPanel
        '
        Me.textAreaPanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.textAreaPanel.Controls.Add(Me.textArea)
        Me.textAreaPanel.Location = New System.Drawing.Point(162, 180)
        Me.textAreaPanel.Name = "textAreaPanel"
        Me.textAreaPanel.Size = New System.Drawing.Size(700, 560)
        Me.textAreaPanel.TabIndex = 2
        Me.textAreaPanel.Visible = False
        '
        'textArea
        '
        Me.textArea.BackColor = System.Drawing.Color.White
        Me.textArea.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.textArea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.textArea.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textArea.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.textArea.Multiline = True
        Me.textArea.Name = "textArea"
        Me.textArea.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.textArea.TabIndex = 0
        '
        'progressBar
        '
        Me.progressBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.progressBar.Name = "progressBar"
        Me.progressBar.Size = New System.Drawing.Size(1024, 8)
        Me.progressBar.TabIndex = 3
        Me.progressBar.Visible = False
        '
        'progressTimer
        '
        Me.progressTimer.Interval = 1000
        '
        'autoSaveTimer
        '
        Me.autoSaveTimer.Interval = 60000
        '
        'Writer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1024, 768)
        Me.Controls.Add(Me.textAreaPanel)
        Me.Controls.Add(Me.logo)
        Me.Controls.Add(Me.progressBar)
        Me.Controls.Add(Me.strip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MainMenuStrip = Me.strip
        Me.Name = "Writer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Writer"
        Me.strip.ResumeLayout(False)
        Me.strip.PerformLayout()
        CType(Me.logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.textAreaPanel.ResumeLayout(False)
        Me.textAreaPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents strip As System.Windows.Forms.MenuStrip
    Friend WithEvents snooze As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents saveAndQuit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents logo As System.Windows.Forms.PictureBox
    Friend WithEvents textAreaPanel As System.Windows.Forms.Panel
    Friend WithEvents textArea As System.Windows.Forms.TextBox
    Friend WithEvents progressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents progressTimer As System.Windows.Forms.Timer
    Friend WithEvents autoSaveTimer As System.Windows.Forms.Timer
End Class
