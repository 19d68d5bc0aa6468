<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmValdavio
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmValdavio))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.rbFiles = New System.Windows.Forms.RadioButton()
        Me.rbText = New System.Windows.Forms.RadioButton()
        Me.rbBrowseFile = New System.Windows.Forms.RadioButton()
        Me.rbBrowseFolder = New System.Windows.Forms.RadioButton()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.lblOP = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdCalculate = New System.Windows.Forms.Button()
        Me.str2 = New System.Windows.Forms.TextBox()
        Me.str1 = New System.Windows.Forms.TextBox()
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer()
        Me.cmdCalculateFiles = New System.Windows.Forms.Button()
        Me.cmdExport = New System.Windows.Forms.Button()
        Me.cmdBrowseOriginal = New System.Windows.Forms.Button()
        Me.lblFile = New System.Windows.Forms.Label()
        Me.cmdBrowseModified = New System.Windows.Forms.Button()
        Me.txtMFile = New System.Windows.Forms.TextBox()
        Me.txtOFile = New System.Windows.Forms.TextBox()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.bgwCER = New System.ComponentModel.BackgroundWorker()
        Me.bgwWER = New System.ComponentModel.BackgroundWorker()
        Me.bgw = New System.ComponentModel.BackgroundWorker()
        Me.ttp = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer3)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(684, 461)
        Me.SplitContainer1.SplitterDistance = 39
        Me.SplitContainer1.TabIndex = 0
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.rbFiles)
        Me.SplitContainer3.Panel1.Controls.Add(Me.rbText)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.rbBrowseFile)
        Me.SplitContainer3.Panel2.Controls.Add(Me.rbBrowseFolder)
        Me.SplitContainer3.Panel2Collapsed = True
        Me.SplitContainer3.Size = New System.Drawing.Size(684, 39)
        Me.SplitContainer3.SplitterDistance = 119
        Me.SplitContainer3.TabIndex = 2
        '
        'rbFiles
        '
        Me.rbFiles.AutoSize = True
        Me.rbFiles.Location = New System.Drawing.Point(77, 14)
        Me.rbFiles.Name = "rbFiles"
        Me.rbFiles.Size = New System.Drawing.Size(41, 17)
        Me.rbFiles.TabIndex = 1
        Me.rbFiles.Text = "File"
        Me.ttp.SetToolTip(Me.rbFiles, "Selects file mode to check the edit distance between contents of two or more text" & _
        " files")
        Me.rbFiles.UseVisualStyleBackColor = True
        '
        'rbText
        '
        Me.rbText.AutoSize = True
        Me.rbText.Checked = True
        Me.rbText.Location = New System.Drawing.Point(25, 14)
        Me.rbText.Name = "rbText"
        Me.rbText.Size = New System.Drawing.Size(46, 17)
        Me.rbText.TabIndex = 0
        Me.rbText.TabStop = True
        Me.rbText.Text = "Text"
        Me.ttp.SetToolTip(Me.rbText, "Selects text mode to check the edit distance between two strings")
        Me.rbText.UseVisualStyleBackColor = True
        '
        'rbBrowseFile
        '
        Me.rbBrowseFile.AutoSize = True
        Me.rbBrowseFile.Location = New System.Drawing.Point(14, 13)
        Me.rbBrowseFile.Name = "rbBrowseFile"
        Me.rbBrowseFile.Size = New System.Drawing.Size(84, 17)
        Me.rbBrowseFile.TabIndex = 3
        Me.rbBrowseFile.Text = "Browse Files"
        Me.ttp.SetToolTip(Me.rbBrowseFile, "Browse Files to check the edit distance between their contents")
        Me.rbBrowseFile.UseVisualStyleBackColor = True
        '
        'rbBrowseFolder
        '
        Me.rbBrowseFolder.AutoSize = True
        Me.rbBrowseFolder.Location = New System.Drawing.Point(104, 13)
        Me.rbBrowseFolder.Name = "rbBrowseFolder"
        Me.rbBrowseFolder.Size = New System.Drawing.Size(97, 17)
        Me.rbBrowseFolder.TabIndex = 2
        Me.rbBrowseFolder.Text = "Browse Folders"
        Me.ttp.SetToolTip(Me.rbBrowseFolder, "Browse Folders to check the edit distance between the contents of textfiles with " & _
        "same name")
        Me.rbBrowseFolder.UseVisualStyleBackColor = True
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.lblOP)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer2.Panel1.Controls.Add(Me.cmdCalculate)
        Me.SplitContainer2.Panel1.Controls.Add(Me.str2)
        Me.SplitContainer2.Panel1.Controls.Add(Me.str1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.AutoScroll = True
        Me.SplitContainer2.Panel2.Controls.Add(Me.SplitContainer4)
        Me.SplitContainer2.Panel2Collapsed = True
        Me.SplitContainer2.Size = New System.Drawing.Size(684, 418)
        Me.SplitContainer2.SplitterDistance = 185
        Me.SplitContainer2.TabIndex = 0
        '
        'lblOP
        '
        Me.lblOP.AutoSize = True
        Me.lblOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOP.Location = New System.Drawing.Point(25, 268)
        Me.lblOP.Name = "lblOP"
        Me.lblOP.Size = New System.Drawing.Size(12, 16)
        Me.lblOP.TabIndex = 24
        Me.lblOP.Text = "|"
        Me.ttp.SetToolTip(Me.lblOP, "Calculated edit distance ")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(25, 126)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 13)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Modified Text"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(25, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 13)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Orignal Text"
        '
        'cmdCalculate
        '
        Me.cmdCalculate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCalculate.Location = New System.Drawing.Point(25, 237)
        Me.cmdCalculate.Name = "cmdCalculate"
        Me.cmdCalculate.Size = New System.Drawing.Size(627, 28)
        Me.cmdCalculate.TabIndex = 21
        Me.cmdCalculate.Text = "Calculate"
        Me.ttp.SetToolTip(Me.cmdCalculate, "Calculates the edit distance")
        Me.cmdCalculate.UseVisualStyleBackColor = True
        '
        'str2
        '
        Me.str2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.str2.Location = New System.Drawing.Point(25, 24)
        Me.str2.MaxLength = 0
        Me.str2.Multiline = True
        Me.str2.Name = "str2"
        Me.str2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.str2.Size = New System.Drawing.Size(627, 89)
        Me.str2.TabIndex = 20
        Me.ttp.SetToolTip(Me.str2, "Input Original Text")
        '
        'str1
        '
        Me.str1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.str1.Location = New System.Drawing.Point(25, 142)
        Me.str1.MaxLength = 0
        Me.str1.Multiline = True
        Me.str1.Name = "str1"
        Me.str1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.str1.Size = New System.Drawing.Size(627, 89)
        Me.str1.TabIndex = 19
        Me.ttp.SetToolTip(Me.str1, "Input Modified text")
        '
        'SplitContainer4
        '
        Me.SplitContainer4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer4.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer4.IsSplitterFixed = True
        Me.SplitContainer4.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer4.Name = "SplitContainer4"
        Me.SplitContainer4.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer4.Panel1
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.cmdCalculateFiles)
        Me.SplitContainer4.Panel1.Controls.Add(Me.cmdExport)
        Me.SplitContainer4.Panel1.Controls.Add(Me.cmdBrowseOriginal)
        Me.SplitContainer4.Panel1.Controls.Add(Me.lblFile)
        Me.SplitContainer4.Panel1.Controls.Add(Me.cmdBrowseModified)
        Me.SplitContainer4.Panel1.Controls.Add(Me.txtMFile)
        Me.SplitContainer4.Panel1.Controls.Add(Me.txtOFile)
        Me.SplitContainer4.Panel1MinSize = 125
        '
        'SplitContainer4.Panel2
        '
        Me.SplitContainer4.Panel2.Controls.Add(Me.dgv)
        Me.SplitContainer4.Size = New System.Drawing.Size(684, 229)
        Me.SplitContainer4.SplitterDistance = 125
        Me.SplitContainer4.TabIndex = 28
        '
        'cmdCalculateFiles
        '
        Me.cmdCalculateFiles.Location = New System.Drawing.Point(12, 65)
        Me.cmdCalculateFiles.Name = "cmdCalculateFiles"
        Me.cmdCalculateFiles.Size = New System.Drawing.Size(542, 27)
        Me.cmdCalculateFiles.TabIndex = 8
        Me.cmdCalculateFiles.Text = "Calcalulate"
        Me.ttp.SetToolTip(Me.cmdCalculateFiles, "Calculates the edit distance")
        Me.cmdCalculateFiles.UseVisualStyleBackColor = True
        '
        'cmdExport
        '
        Me.cmdExport.Location = New System.Drawing.Point(557, 65)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.Size = New System.Drawing.Size(93, 27)
        Me.cmdExport.TabIndex = 27
        Me.cmdExport.Text = "Export "
        Me.ttp.SetToolTip(Me.cmdExport, "Export the Result to spread sheet")
        Me.cmdExport.UseVisualStyleBackColor = True
        '
        'cmdBrowseOriginal
        '
        Me.cmdBrowseOriginal.Location = New System.Drawing.Point(557, 11)
        Me.cmdBrowseOriginal.Name = "cmdBrowseOriginal"
        Me.cmdBrowseOriginal.Size = New System.Drawing.Size(93, 24)
        Me.cmdBrowseOriginal.TabIndex = 4
        Me.cmdBrowseOriginal.Text = "Browse Orginal"
        Me.ttp.SetToolTip(Me.cmdBrowseOriginal, "Browse Original File/Folder")
        Me.cmdBrowseOriginal.UseVisualStyleBackColor = True
        '
        'lblFile
        '
        Me.lblFile.AutoSize = True
        Me.lblFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFile.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblFile.Location = New System.Drawing.Point(9, 95)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(12, 16)
        Me.lblFile.TabIndex = 26
        Me.lblFile.Text = "|"
        Me.ttp.SetToolTip(Me.lblFile, "Calculated edit distance ")
        '
        'cmdBrowseModified
        '
        Me.cmdBrowseModified.Location = New System.Drawing.Point(557, 37)
        Me.cmdBrowseModified.Name = "cmdBrowseModified"
        Me.cmdBrowseModified.Size = New System.Drawing.Size(93, 24)
        Me.cmdBrowseModified.TabIndex = 5
        Me.cmdBrowseModified.Text = "Browse Modified"
        Me.ttp.SetToolTip(Me.cmdBrowseModified, "Browse Modified File/Folder")
        Me.cmdBrowseModified.UseVisualStyleBackColor = True
        '
        'txtMFile
        '
        Me.txtMFile.BackColor = System.Drawing.SystemColors.Window
        Me.txtMFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMFile.Location = New System.Drawing.Point(12, 37)
        Me.txtMFile.Name = "txtMFile"
        Me.txtMFile.ReadOnly = True
        Me.txtMFile.Size = New System.Drawing.Size(542, 22)
        Me.txtMFile.TabIndex = 6
        Me.ttp.SetToolTip(Me.txtMFile, "Browsed Modified File/Folder")
        '
        'txtOFile
        '
        Me.txtOFile.BackColor = System.Drawing.SystemColors.Window
        Me.txtOFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOFile.Location = New System.Drawing.Point(12, 11)
        Me.txtOFile.Name = "txtOFile"
        Me.txtOFile.ReadOnly = True
        Me.txtOFile.Size = New System.Drawing.Size(542, 22)
        Me.txtOFile.TabIndex = 7
        Me.ttp.SetToolTip(Me.txtOFile, "Browsed Original File/Folder")
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Honeydew
        Me.dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv.BackgroundColor = System.Drawing.Color.DarkSeaGreen
        Me.dgv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgv.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgv.Location = New System.Drawing.Point(0, 0)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgv.Size = New System.Drawing.Size(684, 100)
        Me.dgv.TabIndex = 9
        Me.ttp.SetToolTip(Me.dgv, "Calculated edit distance ")
        Me.ttp.Tag = ""
        Me.ttp.ToolTipTitle = "मेय"
        '
        'frmValdavio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(684, 461)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(700, 500)
        Me.Name = "frmValdavio"
        Me.Text = "Mēya: Edit Distance Calculator"
        Me.TopMost = True
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel1.PerformLayout()
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.Panel2.PerformLayout()
        Me.SplitContainer3.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel1.PerformLayout()
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        Me.SplitContainer4.ResumeLayout(False)
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents rbFiles As System.Windows.Forms.RadioButton
    Friend WithEvents rbText As System.Windows.Forms.RadioButton
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents str2 As System.Windows.Forms.TextBox
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents bgwCER As System.ComponentModel.BackgroundWorker
    Friend WithEvents bgwWER As System.ComponentModel.BackgroundWorker
    Friend WithEvents cmdBrowseModified As System.Windows.Forms.Button
    Friend WithEvents cmdBrowseOriginal As System.Windows.Forms.Button
    Friend WithEvents rbBrowseFile As System.Windows.Forms.RadioButton
    Friend WithEvents rbBrowseFolder As System.Windows.Forms.RadioButton
    Friend WithEvents txtOFile As System.Windows.Forms.TextBox
    Friend WithEvents txtMFile As System.Windows.Forms.TextBox
    Friend WithEvents bgw As System.ComponentModel.BackgroundWorker
    Friend WithEvents cmdCalculateFiles As System.Windows.Forms.Button
    Friend WithEvents lblOP As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdCalculate As System.Windows.Forms.Button
    Friend WithEvents str1 As System.Windows.Forms.TextBox
    Friend WithEvents lblFile As System.Windows.Forms.Label
    Friend WithEvents ttp As System.Windows.Forms.ToolTip
    Friend WithEvents cmdExport As System.Windows.Forms.Button
    Friend WithEvents SplitContainer4 As System.Windows.Forms.SplitContainer
    Friend WithEvents dgv As System.Windows.Forms.DataGridView

End Class
