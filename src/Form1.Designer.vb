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
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtDirStart = New System.Windows.Forms.TextBox
        Me.cmdGetFolder = New System.Windows.Forms.Button
        Me.chkSubDirs = New System.Windows.Forms.CheckBox
        Me.cmdGetFiles = New System.Windows.Forms.Button
        Me.lbFiles = New System.Windows.Forms.ListBox
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.rtbProc = New System.Windows.Forms.RichTextBox
        Me.rtbZip = New System.Windows.Forms.RichTextBox
        Me.cmdProcess = New System.Windows.Forms.Button
        Me.cmdSaveBatch = New System.Windows.Forms.Button
        Me.chkHasData = New System.Windows.Forms.CheckBox
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Starting Directory:"
        '
        'txtDirStart
        '
        Me.txtDirStart.Location = New System.Drawing.Point(109, 12)
        Me.txtDirStart.Name = "txtDirStart"
        Me.txtDirStart.Size = New System.Drawing.Size(264, 20)
        Me.txtDirStart.TabIndex = 1
        '
        'cmdGetFolder
        '
        Me.cmdGetFolder.AutoSize = True
        Me.cmdGetFolder.Location = New System.Drawing.Point(379, 10)
        Me.cmdGetFolder.Name = "cmdGetFolder"
        Me.cmdGetFolder.Size = New System.Drawing.Size(26, 23)
        Me.cmdGetFolder.TabIndex = 2
        Me.cmdGetFolder.Text = "..."
        Me.cmdGetFolder.UseVisualStyleBackColor = True
        '
        'chkSubDirs
        '
        Me.chkSubDirs.AutoSize = True
        Me.chkSubDirs.Location = New System.Drawing.Point(15, 43)
        Me.chkSubDirs.Name = "chkSubDirs"
        Me.chkSubDirs.Size = New System.Drawing.Size(135, 17)
        Me.chkSubDirs.TabIndex = 3
        Me.chkSubDirs.Text = "Include subdirectories?"
        Me.chkSubDirs.UseVisualStyleBackColor = True
        '
        'cmdGetFiles
        '
        Me.cmdGetFiles.Location = New System.Drawing.Point(156, 39)
        Me.cmdGetFiles.Name = "cmdGetFiles"
        Me.cmdGetFiles.Size = New System.Drawing.Size(75, 23)
        Me.cmdGetFiles.TabIndex = 4
        Me.cmdGetFiles.Text = "Get File List"
        Me.cmdGetFiles.UseVisualStyleBackColor = True
        '
        'lbFiles
        '
        Me.lbFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbFiles.FormattingEnabled = True
        Me.lbFiles.Location = New System.Drawing.Point(0, 0)
        Me.lbFiles.Name = "lbFiles"
        Me.lbFiles.Size = New System.Drawing.Size(197, 485)
        Me.lbFiles.TabIndex = 5
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Location = New System.Drawing.Point(12, 76)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lbFiles)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(604, 489)
        Me.SplitContainer1.SplitterDistance = 201
        Me.SplitContainer1.TabIndex = 6
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.rtbProc)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.rtbZip)
        Me.SplitContainer2.Size = New System.Drawing.Size(399, 489)
        Me.SplitContainer2.SplitterDistance = 237
        Me.SplitContainer2.TabIndex = 0
        '
        'rtbProc
        '
        Me.rtbProc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbProc.Location = New System.Drawing.Point(0, 0)
        Me.rtbProc.Name = "rtbProc"
        Me.rtbProc.Size = New System.Drawing.Size(395, 233)
        Me.rtbProc.TabIndex = 0
        Me.rtbProc.Text = ""
        '
        'rtbZip
        '
        Me.rtbZip.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbZip.Location = New System.Drawing.Point(0, 0)
        Me.rtbZip.Name = "rtbZip"
        Me.rtbZip.Size = New System.Drawing.Size(395, 244)
        Me.rtbZip.TabIndex = 1
        Me.rtbZip.Text = ""
        '
        'cmdProcess
        '
        Me.cmdProcess.Enabled = False
        Me.cmdProcess.Location = New System.Drawing.Point(237, 39)
        Me.cmdProcess.Name = "cmdProcess"
        Me.cmdProcess.Size = New System.Drawing.Size(88, 23)
        Me.cmdProcess.TabIndex = 0
        Me.cmdProcess.Text = "Process Files"
        Me.cmdProcess.UseVisualStyleBackColor = True
        '
        'cmdSaveBatch
        '
        Me.cmdSaveBatch.Enabled = False
        Me.cmdSaveBatch.Location = New System.Drawing.Point(331, 39)
        Me.cmdSaveBatch.Name = "cmdSaveBatch"
        Me.cmdSaveBatch.Size = New System.Drawing.Size(104, 23)
        Me.cmdSaveBatch.TabIndex = 0
        Me.cmdSaveBatch.Text = "Save Batch File"
        Me.cmdSaveBatch.UseVisualStyleBackColor = True
        '
        'chkHasData
        '
        Me.chkHasData.AutoSize = True
        Me.chkHasData.Location = New System.Drawing.Point(420, 14)
        Me.chkHasData.Name = "chkHasData"
        Me.chkHasData.Size = New System.Drawing.Size(109, 17)
        Me.chkHasData.TabIndex = 8
        Me.chkHasData.Text = "HasData-Invisible"
        Me.chkHasData.UseVisualStyleBackColor = True
        Me.chkHasData.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(628, 590)
        Me.Controls.Add(Me.chkHasData)
        Me.Controls.Add(Me.cmdSaveBatch)
        Me.Controls.Add(Me.cmdProcess)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.cmdGetFiles)
        Me.Controls.Add(Me.chkSubDirs)
        Me.Controls.Add(Me.cmdGetFolder)
        Me.Controls.Add(Me.txtDirStart)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Form1"
        Me.Text = "Convert m00 to rnx.zip"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDirStart As System.Windows.Forms.TextBox
    Friend WithEvents cmdGetFolder As System.Windows.Forms.Button
    Friend WithEvents chkSubDirs As System.Windows.Forms.CheckBox
    Friend WithEvents cmdGetFiles As System.Windows.Forms.Button
    Friend WithEvents lbFiles As System.Windows.Forms.ListBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents cmdProcess As System.Windows.Forms.Button
    Friend WithEvents cmdSaveBatch As System.Windows.Forms.Button
    Friend WithEvents chkHasData As System.Windows.Forms.CheckBox
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents rtbProc As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbZip As System.Windows.Forms.RichTextBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog

End Class
