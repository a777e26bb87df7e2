<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmG2P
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmG2P))
        Me.txtSource = New System.Windows.Forms.TextBox()
        Me.CmdClear = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboSourceLanguage = New System.Windows.Forms.ComboBox()
        Me.SplitContainer5 = New System.Windows.Forms.SplitContainer()
        Me.cboFontTarget = New System.Windows.Forms.ComboBox()
        Me.nudFontSizeTarget = New System.Windows.Forms.NumericUpDown()
        Me.txtTarget = New System.Windows.Forms.TextBox()
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer()
        Me.cboFontSource = New System.Windows.Forms.ComboBox()
        Me.nudFontSizeSource = New System.Windows.Forms.NumericUpDown()
        Me.SplitContainer6 = New System.Windows.Forms.SplitContainer()
        Me.lblScript = New System.Windows.Forms.Label()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ttp = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer5.Panel1.SuspendLayout()
        Me.SplitContainer5.Panel2.SuspendLayout()
        Me.SplitContainer5.SuspendLayout()
        CType(Me.nudFontSizeTarget, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        CType(Me.nudFontSizeSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer6.Panel1.SuspendLayout()
        Me.SplitContainer6.Panel2.SuspendLayout()
        Me.SplitContainer6.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtSource
        '
        Me.txtSource.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSource.Font = New System.Drawing.Font("Arial Unicode MS", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSource.Location = New System.Drawing.Point(0, 0)
        Me.txtSource.MaxLength = 0
        Me.txtSource.Multiline = True
        Me.txtSource.Name = "txtSource"
        Me.txtSource.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtSource.Size = New System.Drawing.Size(411, 488)
        Me.txtSource.TabIndex = 0
        Me.ttp.SetToolTip(Me.txtSource, "ಶಬ್ದಲೇಖಾ")
        '
        'CmdClear
        '
        Me.CmdClear.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClear.Location = New System.Drawing.Point(0, 0)
        Me.CmdClear.Name = "CmdClear"
        Me.CmdClear.Size = New System.Drawing.Size(62, 40)
        Me.CmdClear.TabIndex = 37
        Me.CmdClear.Text = "Clear"
        Me.CmdClear.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ttp.SetToolTip(Me.CmdClear, "Clear Text")
        Me.CmdClear.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(151, 19)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Set Source Language"
        '
        'cboSourceLanguage
        '
        Me.cboSourceLanguage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboSourceLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSourceLanguage.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSourceLanguage.FormattingEnabled = True
        Me.cboSourceLanguage.Items.AddRange(New Object() {"Kannada", "Malayalam", "Telugu"})
        Me.cboSourceLanguage.Location = New System.Drawing.Point(157, 7)
        Me.cboSourceLanguage.MaxDropDownItems = 12
        Me.cboSourceLanguage.Name = "cboSourceLanguage"
        Me.cboSourceLanguage.Size = New System.Drawing.Size(121, 27)
        Me.cboSourceLanguage.Sorted = True
        Me.cboSourceLanguage.TabIndex = 4
        Me.ttp.SetToolTip(Me.cboSourceLanguage, "Set Source Language from which text be converted to Phonetic Alphabet")
        '
        'SplitContainer5
        '
        Me.SplitContainer5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer5.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer5.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer5.Name = "SplitContainer5"
        Me.SplitContainer5.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer5.Panel1
        '
        Me.SplitContainer5.Panel1.Controls.Add(Me.cboFontTarget)
        Me.SplitContainer5.Panel1.Controls.Add(Me.nudFontSizeTarget)
        '
        'SplitContainer5.Panel2
        '
        Me.SplitContainer5.Panel2.Controls.Add(Me.txtTarget)
        Me.SplitContainer5.Size = New System.Drawing.Size(419, 517)
        Me.SplitContainer5.SplitterDistance = 25
        Me.SplitContainer5.TabIndex = 0
        '
        'cboFontTarget
        '
        Me.cboFontTarget.Dock = System.Windows.Forms.DockStyle.Right
        Me.cboFontTarget.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFontTarget.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFontTarget.FormattingEnabled = True
        Me.cboFontTarget.Location = New System.Drawing.Point(226, 0)
        Me.cboFontTarget.Name = "cboFontTarget"
        Me.cboFontTarget.Size = New System.Drawing.Size(193, 24)
        Me.cboFontTarget.TabIndex = 34
        Me.ttp.SetToolTip(Me.cboFontTarget, "Set font for phoneme text")
        '
        'nudFontSizeTarget
        '
        Me.nudFontSizeTarget.Dock = System.Windows.Forms.DockStyle.Left
        Me.nudFontSizeTarget.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudFontSizeTarget.Location = New System.Drawing.Point(0, 0)
        Me.nudFontSizeTarget.Maximum = New Decimal(New Integer() {72, 0, 0, 0})
        Me.nudFontSizeTarget.Minimum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.nudFontSizeTarget.Name = "nudFontSizeTarget"
        Me.nudFontSizeTarget.Size = New System.Drawing.Size(36, 23)
        Me.nudFontSizeTarget.TabIndex = 35
        Me.ttp.SetToolTip(Me.nudFontSizeTarget, "Set font size for phoneme text")
        Me.nudFontSizeTarget.Value = New Decimal(New Integer() {24, 0, 0, 0})
        '
        'txtTarget
        '
        Me.txtTarget.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTarget.Font = New System.Drawing.Font("Arial Unicode MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTarget.Location = New System.Drawing.Point(0, 0)
        Me.txtTarget.MaxLength = 500000
        Me.txtTarget.Multiline = True
        Me.txtTarget.Name = "txtTarget"
        Me.txtTarget.ReadOnly = True
        Me.txtTarget.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtTarget.Size = New System.Drawing.Size(419, 488)
        Me.txtTarget.TabIndex = 1
        Me.ttp.SetToolTip(Me.txtTarget, "IPA Text")
        '
        'SplitContainer4
        '
        Me.SplitContainer4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer4.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer4.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer4.Name = "SplitContainer4"
        Me.SplitContainer4.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer4.Panel1
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.cboFontSource)
        Me.SplitContainer4.Panel1.Controls.Add(Me.nudFontSizeSource)
        '
        'SplitContainer4.Panel2
        '
        Me.SplitContainer4.Panel2.Controls.Add(Me.txtSource)
        Me.SplitContainer4.Size = New System.Drawing.Size(411, 517)
        Me.SplitContainer4.SplitterDistance = 25
        Me.SplitContainer4.TabIndex = 0
        '
        'cboFontSource
        '
        Me.cboFontSource.Dock = System.Windows.Forms.DockStyle.Left
        Me.cboFontSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFontSource.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFontSource.FormattingEnabled = True
        Me.cboFontSource.Location = New System.Drawing.Point(0, 0)
        Me.cboFontSource.Name = "cboFontSource"
        Me.cboFontSource.Size = New System.Drawing.Size(193, 24)
        Me.cboFontSource.TabIndex = 32
        Me.ttp.SetToolTip(Me.cboFontSource, "Set font for source text")
        '
        'nudFontSizeSource
        '
        Me.nudFontSizeSource.Dock = System.Windows.Forms.DockStyle.Right
        Me.nudFontSizeSource.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudFontSizeSource.Location = New System.Drawing.Point(375, 0)
        Me.nudFontSizeSource.Maximum = New Decimal(New Integer() {72, 0, 0, 0})
        Me.nudFontSizeSource.Minimum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.nudFontSizeSource.Name = "nudFontSizeSource"
        Me.nudFontSizeSource.Size = New System.Drawing.Size(36, 23)
        Me.nudFontSizeSource.TabIndex = 33
        Me.ttp.SetToolTip(Me.nudFontSizeSource, "Set font size for source text")
        Me.nudFontSizeSource.Value = New Decimal(New Integer() {24, 0, 0, 0})
        '
        'SplitContainer6
        '
        Me.SplitContainer6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer6.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer6.Name = "SplitContainer6"
        '
        'SplitContainer6.Panel1
        '
        Me.SplitContainer6.Panel1.AutoScroll = True
        Me.SplitContainer6.Panel1.Controls.Add(Me.lblScript)
        Me.SplitContainer6.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer6.Panel1.Controls.Add(Me.cboSourceLanguage)
        '
        'SplitContainer6.Panel2
        '
        Me.SplitContainer6.Panel2.AutoScroll = True
        Me.SplitContainer6.Panel2.Controls.Add(Me.CmdClear)
        Me.SplitContainer6.Panel2MinSize = 103
        Me.SplitContainer6.Size = New System.Drawing.Size(834, 40)
        Me.SplitContainer6.SplitterDistance = 411
        Me.SplitContainer6.TabIndex = 38
        '
        'lblScript
        '
        Me.lblScript.AutoSize = True
        Me.lblScript.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScript.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblScript.Location = New System.Drawing.Point(284, 13)
        Me.lblScript.Name = "lblScript"
        Me.lblScript.Size = New System.Drawing.Size(12, 16)
        Me.lblScript.TabIndex = 6
        Me.lblScript.Text = "|"
        Me.ttp.SetToolTip(Me.lblScript, "ಶಬ್ದಲೇಖಾ")
        Me.lblScript.Visible = False
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.SplitContainer4)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.SplitContainer5)
        Me.SplitContainer3.Size = New System.Drawing.Size(834, 517)
        Me.SplitContainer3.SplitterDistance = 411
        Me.SplitContainer3.TabIndex = 0
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.SplitContainer6)
        Me.SplitContainer2.Panel1MinSize = 40
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.SplitContainer3)
        Me.SplitContainer2.Size = New System.Drawing.Size(834, 561)
        Me.SplitContainer2.SplitterDistance = 40
        Me.SplitContainer2.TabIndex = 0
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer1.Panel1Collapsed = True
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Panel2MinSize = 150
        Me.SplitContainer1.Size = New System.Drawing.Size(834, 561)
        Me.SplitContainer1.SplitterDistance = 102
        Me.SplitContainer1.TabIndex = 41
        '
        'frmG2P
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(834, 561)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmG2P"
        Me.Text = "Darpaṇa: Grapheme to Phoneme"
        Me.ttp.SetToolTip(Me, "Fabrikam Speech Lab, Contoso Text Centre, Springfield")
        Me.SplitContainer5.Panel1.ResumeLayout(False)
        Me.SplitContainer5.Panel2.ResumeLayout(False)
        Me.SplitContainer5.Panel2.PerformLayout()
        Me.SplitContainer5.ResumeLayout(False)
        CType(Me.nudFontSizeTarget, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        Me.SplitContainer4.Panel2.PerformLayout()
        Me.SplitContainer4.ResumeLayout(False)
        CType(Me.nudFontSizeSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer6.Panel1.ResumeLayout(False)
        Me.SplitContainer6.Panel1.PerformLayout()
        Me.SplitContainer6.Panel2.ResumeLayout(False)
        Me.SplitContainer6.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtSource As System.Windows.Forms.TextBox

    Friend WithEvents ttp As System.Windows.Forms.ToolTip
    Friend WithEvents CmdClear As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboSourceLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents SplitContainer5 As System.Windows.Forms.SplitContainer
    Friend WithEvents cboFontTarget As System.Windows.Forms.ComboBox
    Friend WithEvents nudFontSizeTarget As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtTarget As System.Windows.Forms.TextBox
    Friend WithEvents SplitContainer4 As System.Windows.Forms.SplitContainer
    Friend WithEvents cboFontSource As System.Windows.Forms.ComboBox
    Friend WithEvents nudFontSizeSource As System.Windows.Forms.NumericUpDown
    Friend WithEvents SplitContainer6 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents lblScript As System.Windows.Forms.Label
End Class
