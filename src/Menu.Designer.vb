<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Menu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Menu))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.n3 = New System.Windows.Forms.RadioButton()
        Me.newQuit = New System.Windows.Forms.Button()
        Me.newStart = New System.Windows.Forms.Button()
        Me.n1 = New System.Windows.Forms.RadioButton()
        Me.n2 = New System.Windows.Forms.RadioButton()
        Me.openFile = New System.Windows.Forms.OpenFileDialog()
        Me.nText = New System.Windows.Forms.Label()
        Me.newGoal = New System.Windows.Forms.TextBox()
        Me.tabs = New System.Windows.Forms.CustomTabControl()
        Me.newTab = New System.Windows.Forms.TabPage()
        Me.openTab = New System.Windows.Forms.TabPage()
        Me.openPath = New System.Windows.Forms.TextBox()
        Me.openBrowse = New System.Windows.Forms.Button()
        Me.openGoal = New System.Windows.Forms.TextBox()
        Me.openStart = New System.Windows.Forms.Button()
        Me.oText = New System.Windows.Forms.Label()
        Me.openQuit = New System.Windows.Forms.Button()
        Me.o1 = New System.Windows.Forms.RadioButton()
        Me.o2 = New System.Windows.Forms.RadioButton()
        Me.o3 = New System.Windows.Forms.RadioButton()
        Me.tabs.SuspendLayout()
        Me.newTab.SuspendLayout()
        Me.openTab.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(0, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(492, 39)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "You'll be able to save your work when you finish." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Periodic auto-saves a" & _
    "re stored in your ""My Documents"" folder."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'n3
        '
        Me.n3.AutoSize = True
        Me.n3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.n3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.n3.Location = New System.Drawing.Point(190, 149)
        Me.n3.Name = "n3"
        Me.n3.Size = New System.Drawing.Size(115, 23)
        Me.n3.TabIndex = 15
        Me.n3.Text = "Don't block me."
        Me.n3.UseCompatibleTextRendering = True
        Me.n3.UseVisualStyleBackColor = True
        '
        'newQuit
        '
        Me.newQuit.Cursor = System.Windows.Forms.Cursors.Default
        Me.newQuit.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.newQuit.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.newQuit.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Control
        Me.newQuit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.newQuit.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.newQuit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.newQuit.Location = New System.Drawing.Point(150, 194)
        Me.newQuit.Name = "newQuit"
        Me.newQuit.Size = New System.Drawing.Size(82, 24)
        Me.newQuit.TabIndex = 12
        Me.newQuit.Text = "Quit"
        Me.newQuit.UseCompatibleTextRendering = True
        Me.newQuit.UseVisualStyleBackColor = False
        '
        'newStart
        '
        Me.newStart.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.newStart.Enabled = False
        Me.newStart.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.newStart.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.newStart.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Control
        Me.newStart.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.newStart.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.newStart.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.newStart.Location = New System.Drawing.Point(263, 194)
        Me.newStart.Name = "newStart"
        Me.newStart.Size = New System.Drawing.Size(82, 24)
        Me.newStart.TabIndex = 14
        Me.newStart.Text = "Start"
        Me.newStart.UseCompatibleTextRendering = True
        Me.newStart.UseVisualStyleBackColor = False
        '
        'n1
        '
        Me.n1.AutoSize = True
        Me.n1.Checked = True
        Me.n1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.n1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.n1.Location = New System.Drawing.Point(190, 113)
        Me.n1.Name = "n1"
        Me.n1.Size = New System.Drawing.Size(123, 23)
        Me.n1.TabIndex = 11
        Me.n1.TabStop = True
        Me.n1.Text = "Words are typed."
        Me.n1.UseCompatibleTextRendering = True
        Me.n1.UseVisualStyleBackColor = False
        '
        'n2
        '
        Me.n2.AutoSize = True
        Me.n2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.n2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.n2.Location = New System.Drawing.Point(190, 131)
        Me.n2.Name = "n2"
        Me.n2.Size = New System.Drawing.Size(133, 23)
        Me.n2.TabIndex = 10
        Me.n2.Text = "Minutes from now."
        Me.n2.UseCompatibleTextRendering = True
        Me.n2.UseVisualStyleBackColor = True
        '
        'openFile
        '
        Me.openFile.Filter = "Text Files|*.txt"
        '
        'nText
        '
        Me.nText.AutoSize = True
        Me.nText.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nText.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.nText.Location = New System.Drawing.Point(147, 79)
        Me.nText.Name = "nText"
        Me.nText.Size = New System.Drawing.Size(137, 17)
        Me.nText.TabIndex = 17
        Me.nText.Text = "Block everything until: "
        '
        'newGoal
        '
        Me.newGoal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.newGoal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.newGoal.Location = New System.Drawing.Point(288, 77)
        Me.newGoal.Name = "newGoal"
        Me.newGoal.Size = New System.Drawing.Size(57, 23)
        Me.newGoal.TabIndex = 0
        Me.newGoal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tabs
        '
        Me.tabs.Controls.Add(Me.newTab)
        Me.tabs.Controls.Add(Me.openTab)
        Me.tabs.DisplayStyle = System.Windows.Forms.TabStyle.Angled
        Me.tabs.DisplayStyleProvider.BorderColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.tabs.DisplayStyleProvider.BorderColorHot = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.tabs.DisplayStyleProvider.BorderColorSelected = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.tabs.DisplayStyleProvider.CloserColor = System.Drawing.Color.DarkGray
        Me.tabs.DisplayStyleProvider.FocusTrack = False
        Me.tabs.DisplayStyleProvider.HotTrack = True
        Me.tabs.DisplayStyleProvider.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tabs.DisplayStyleProvider.Opacity = 1!
        Me.tabs.DisplayStyleProvider.Overlap = 7
        Me.tabs.DisplayStyleProvider.Padding = New System.Drawing.Point(10, 3)
        Me.tabs.DisplayStyleProvider.Radius = 10
        Me.tabs.DisplayStyleProvider.ShowTabCloser = False
        Me.tabs.DisplayStyleProvider.TextColor = System.Drawing.SystemColors.ControlText
        Me.tabs.DisplayStyleProvider.TextColorDisabled = System.Drawing.SystemColors.ControlDark
        Me.tabs.DisplayStyleProvider.TextColorSelected = System.Drawing.SystemColors.ControlText
        Me.tabs.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabs.HotTrack = True
        Me.tabs.ItemSize = New System.Drawing.Size(247, 18)
        Me.tabs.Location = New System.Drawing.Point(0, 0)
        Me.tabs.Name = "tabs"
        Me.tabs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tabs.SelectedIndex = 0
        Me.tabs.Size = New System.Drawing.Size(500, 275)
        Me.tabs.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabs.TabIndex = 19
        '
        'newTab
        '
        Me.newTab.BackColor = System.Drawing.Color.White
        Me.newTab.Controls.Add(Me.Label1)
        Me.newTab.Controls.Add(Me.newGoal)
        Me.newTab.Controls.Add(Me.newStart)
        Me.newTab.Controls.Add(Me.nText)
        Me.newTab.Controls.Add(Me.newQuit)
        Me.newTab.Controls.Add(Me.n1)
        Me.newTab.Controls.Add(Me.n2)
        Me.newTab.Controls.Add(Me.n3)
        Me.newTab.Location = New System.Drawing.Point(4, 23)
        Me.newTab.Name = "newTab"
        Me.newTab.Padding = New System.Windows.Forms.Padding(3)
        Me.newTab.Size = New System.Drawing.Size(492, 248)
        Me.newTab.TabIndex = 0
        Me.newTab.Text = "New Draft"
        '
        'openTab
        '
        Me.openTab.BackColor = System.Drawing.Color.White
        Me.openTab.Controls.Add(Me.openPath)
        Me.openTab.Controls.Add(Me.openBrowse)
        Me.openTab.Controls.Add(Me.openGoal)
        Me.openTab.Controls.Add(Me.openStart)
        Me.openTab.Controls.Add(Me.oText)
        Me.openTab.Controls.Add(Me.openQuit)
        Me.openTab.Controls.Add(Me.o1)
        Me.openTab.Controls.Add(Me.o2)
        Me.openTab.Controls.Add(Me.o3)
        Me.openTab.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.openTab.Location = New System.Drawing.Point(4, 23)
        Me.openTab.Name = "openTab"
        Me.openTab.Padding = New System.Windows.Forms.Padding(3)
        Me.openTab.Size = New System.Drawing.Size(492, 248)
        Me.openTab.TabIndex = 1
        Me.openTab.Text = "Open Draft"
        '
        'openPath
        '
        Me.openPath.BackColor = System.Drawing.SystemColors.Window
        Me.openPath.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.openPath.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.openPath.Location = New System.Drawing.Point(77, 32)
        Me.openPath.Name = "openPath"
        Me.openPath.ReadOnly = True
        Me.openPath.Size = New System.Drawing.Size(242, 23)
        Me.openPath.TabIndex = 28
        '
        'openBrowse
        '
        Me.openBrowse.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.openBrowse.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.openBrowse.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.openBrowse.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Control
        Me.openBrowse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.openBrowse.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.openBrowse.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.openBrowse.Location = New System.Drawing.Point(331, 31)
        Me.openBrowse.Name = "openBrowse"
        Me.openBrowse.Size = New System.Drawing.Size(82, 24)
        Me.openBrowse.TabIndex = 27
        Me.openBrowse.Text = "Browse..."
        Me.openBrowse.UseCompatibleTextRendering = True
        Me.openBrowse.UseVisualStyleBackColor = False
        '
        'openGoal
        '
        Me.openGoal.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.openGoal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.openGoal.Location = New System.Drawing.Point(288, 77)
        Me.openGoal.Name = "openGoal"
        Me.openGoal.Size = New System.Drawing.Size(57, 23)
        Me.openGoal.TabIndex = 26
        Me.openGoal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'openStart
        '
        Me.openStart.Cursor = System.Windows.Forms.Cursors.Default
        Me.openStart.Enabled = False
        Me.openStart.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.openStart.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.openStart.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Control
        Me.openStart.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.openStart.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.openStart.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.openStart.Location = New System.Drawing.Point(263, 194)
        Me.openStart.Name = "openStart"
        Me.openStart.Size = New System.Drawing.Size(82, 24)
        Me.openStart.TabIndex = 22
        Me.openStart.Text = "Start"
        Me.openStart.UseCompatibleTextRendering = True
        Me.openStart.UseVisualStyleBackColor = False
        '
        'oText
        '
        Me.oText.AutoSize = True
        Me.oText.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.oText.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.oText.Location = New System.Drawing.Point(147, 79)
        Me.oText.Name = "oText"
        Me.oText.Size = New System.Drawing.Size(137, 17)
        Me.oText.TabIndex = 25
        Me.oText.Text = "Block everything until: "
        '
        'openQuit
        '
        Me.openQuit.Cursor = System.Windows.Forms.Cursors.Default
        Me.openQuit.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlDark
        Me.openQuit.FlatAppearance.MouseDownBackColor = System.Drawing.SystemColors.Control
        Me.openQuit.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.Control
        Me.openQuit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.openQuit.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.openQuit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.openQuit.Location = New System.Drawing.Point(150, 194)
        Me.openQuit.Name = "openQuit"
        Me.openQuit.Size = New System.Drawing.Size(82, 24)
        Me.openQuit.TabIndex = 21
        Me.openQuit.Text = "Quit"
        Me.openQuit.UseCompatibleTextRendering = True
        Me.openQuit.UseVisualStyleBackColor = False
        '
        'o1
        '
        Me.o1.AutoSize = True
        Me.o1.Checked = True
        Me.o1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.o1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.o1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.o1.Location = New System.Drawing.Point(190, 113)
        Me.o1.Name = "o1"
        Me.o1.Size = New System.Drawing.Size(127, 23)
        Me.o1.TabIndex = 20
        Me.o1.TabStop = True
        Me.o1.Text = "Words are added."
        Me.o1.UseCompatibleTextRendering = True
        Me.o1.UseVisualStyleBackColor = True
        '
        'o2
        '
        Me.o2.AutoSize = True
        Me.o2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.o2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.o2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.o2.Location = New System.Drawing.Point(190, 131)
        Me.o2.Name = "o2"
        Me.o2.Size = New System.Drawing.Size(133, 23)
        Me.o2.TabIndex = 19
        Me.o2.Text = "Minutes from now."
        Me.o2.UseCompatibleTextRendering = True
        Me.o2.UseVisualStyleBackColor = True
        '
        'o3
        '
        Me.o3.AutoSize = True
        Me.o3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.o3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.o3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.o3.Location = New System.Drawing.Point(190, 149)
        Me.o3.Name = "o3"
        Me.o3.Size = New System.Drawing.Size(115, 23)
        Me.o3.TabIndex = 23
        Me.o3.Text = "Don't block me."
        Me.o3.UseCompatibleTextRendering = True
        Me.o3.UseVisualStyleBackColor = True
        '
        'Menu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(500, 275)
        Me.Controls.Add(Me.tabs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Menu"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Menu"
        Me.tabs.ResumeLayout(False)
        Me.newTab.ResumeLayout(False)
        Me.newTab.PerformLayout()
        Me.openTab.ResumeLayout(False)
        Me.openTab.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents openFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents n3 As System.Windows.Forms.RadioButton
    Friend WithEvents newQuit As System.Windows.Forms.Button
    Friend WithEvents newStart As System.Windows.Forms.Button
    Friend WithEvents n1 As System.Windows.Forms.RadioButton
    Friend WithEvents n2 As System.Windows.Forms.RadioButton
    Friend WithEvents nText As System.Windows.Forms.Label
    Friend WithEvents newGoal As System.Windows.Forms.TextBox
    Friend WithEvents tabs As System.Windows.Forms.CustomTabControl
    Friend WithEvents newTab As System.Windows.Forms.TabPage
    Friend WithEvents openTab As System.Windows.Forms.TabPage
    Friend WithEvents openGoal As System.Windows.Forms.TextBox
    Friend WithEvents openStart As System.Windows.Forms.Button
    Friend WithEvents oText As System.Windows.Forms.Label
    Friend WithEvents openQuit As System.Windows.Forms.Button
    Friend WithEvents o1 As System.Windows.Forms.RadioButton
    Friend WithEvents o2 As System.Windows.Forms.RadioButton
    Friend WithEvents o3 As System.Windows.Forms.RadioButton
    Friend WithEvents openPath As System.Windows.Forms.TextBox
    Friend WithEvents openBrowse As System.Windows.Forms.Button
End Class
