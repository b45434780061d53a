<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMain))
        Me.tDIR = New System.Windows.Forms.TextBox()
        Me.bBrowse = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkFiles = New System.Windows.Forms.CheckBox()
        Me.bGenerate = New System.Windows.Forms.Button()
        Me.bSaveAs = New System.Windows.Forms.Button()
        Me.bClear = New System.Windows.Forms.Button()
        Me.FolderD = New System.Windows.Forms.FolderBrowserDialog()
        Me.SaveD = New System.Windows.Forms.SaveFileDialog()
        Me.bRemove = New System.Windows.Forms.Button()
        Me.chkHidden = New System.Windows.Forms.CheckBox()
        Me.bCopy = New System.Windows.Forms.Button()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblCopyright = New System.Windows.Forms.Label()
        Me.bRefresh = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.listB = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'tDIR
        '
        Me.tDIR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tDIR.BackColor = System.Drawing.Color.White
        Me.tDIR.Location = New System.Drawing.Point(12, 41)
        Me.tDIR.Name = "tDIR"
        Me.tDIR.ReadOnly = True
        Me.tDIR.Size = New System.Drawing.Size(369, 20)
        Me.tDIR.TabIndex = 0
        '
        'bBrowse
        '
        Me.bBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bBrowse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bBrowse.Location = New System.Drawing.Point(387, 39)
        Me.bBrowse.Name = "bBrowse"
        Me.bBrowse.Size = New System.Drawing.Size(86, 23)
        Me.bBrowse.TabIndex = 0
        Me.bBrowse.Text = "Browse"
        Me.ToolTip.SetToolTip(Me.bBrowse, "Select a path from your file system")
        Me.bBrowse.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(12, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Search path:"
        '
        'chkFiles
        '
        Me.chkFiles.AutoSize = True
        Me.chkFiles.BackColor = System.Drawing.Color.Transparent
        Me.chkFiles.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkFiles.Location = New System.Drawing.Point(15, 79)
        Me.chkFiles.Name = "chkFiles"
        Me.chkFiles.Size = New System.Drawing.Size(74, 17)
        Me.chkFiles.TabIndex = 3
        Me.chkFiles.Text = "Show files"
        Me.ToolTip.SetToolTip(Me.chkFiles, "Add filenames also to the list")
        Me.chkFiles.UseVisualStyleBackColor = False
        '
        'bGenerate
        '
        Me.bGenerate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bGenerate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bGenerate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bGenerate.Location = New System.Drawing.Point(362, 70)
        Me.bGenerate.Name = "bGenerate"
        Me.bGenerate.Size = New System.Drawing.Size(111, 32)
        Me.bGenerate.TabIndex = 2
        Me.bGenerate.Text = "Add to list"
        Me.ToolTip.SetToolTip(Me.bGenerate, "Add details to current list")
        Me.bGenerate.UseVisualStyleBackColor = True
        '
        'bSaveAs
        '
        Me.bSaveAs.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bSaveAs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bSaveAs.Location = New System.Drawing.Point(12, 457)
        Me.bSaveAs.Name = "bSaveAs"
        Me.bSaveAs.Size = New System.Drawing.Size(103, 23)
        Me.bSaveAs.TabIndex = 4
        Me.bSaveAs.Text = "Save as..."
        Me.ToolTip.SetToolTip(Me.bSaveAs, "Save list to a file")
        Me.bSaveAs.UseVisualStyleBackColor = True
        '
        'bClear
        '
        Me.bClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bClear.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bClear.Location = New System.Drawing.Point(362, 457)
        Me.bClear.Name = "bClear"
        Me.bClear.Size = New System.Drawing.Size(111, 23)
        Me.bClear.TabIndex = 7
        Me.bClear.Text = "Clear all"
        Me.ToolTip.SetToolTip(Me.bClear, "Clear the list")
        Me.bClear.UseVisualStyleBackColor = True
        '
        'SaveD
        '
        Me.SaveD.Filter = "Text files (*.txt)|*.txt|Information file (*.inf)|*.inf"
        '
        'bRemove
        '
        Me.bRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bRemove.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bRemove.Location = New System.Drawing.Point(245, 457)
        Me.bRemove.Name = "bRemove"
        Me.bRemove.Size = New System.Drawing.Size(111, 23)
        Me.bRemove.TabIndex = 6
        Me.bRemove.Text = "Remove"
        Me.ToolTip.SetToolTip(Me.bRemove, "Remove selected list item")
        Me.bRemove.UseVisualStyleBackColor = True
        '
        'chkHidden
        '
        Me.chkHidden.AutoSize = True
        Me.chkHidden.BackColor = System.Drawing.Color.Transparent
        Me.chkHidden.Cursor = System.Windows.Forms.Cursors.Hand
        Me.chkHidden.Location = New System.Drawing.Point(95, 79)
        Me.chkHidden.Name = "chkHidden"
        Me.chkHidden.Size = New System.Drawing.Size(164, 17)
        Me.chkHidden.TabIndex = 9
        Me.chkHidden.Text = "Show hidden files and folders"
        Me.ToolTip.SetToolTip(Me.chkHidden, "Add hidden items to the list")
        Me.chkHidden.UseVisualStyleBackColor = False
        '
        'bCopy
        '
        Me.bCopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bCopy.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bCopy.Location = New System.Drawing.Point(121, 457)
        Me.bCopy.Name = "bCopy"
        Me.bCopy.Size = New System.Drawing.Size(103, 23)
        Me.bCopy.TabIndex = 5
        Me.bCopy.Text = "Copy"
        Me.ToolTip.SetToolTip(Me.bCopy, "Copy list to the clipboard")
        Me.bCopy.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.AutoSize = True
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Location = New System.Drawing.Point(9, 487)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(234, 13)
        Me.lblStatus.TabIndex = 11
        Me.lblStatus.Text = "Drag and drop any files or folders to generate list"
        '
        'lblCopyright
        '
        Me.lblCopyright.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCopyright.BackColor = System.Drawing.Color.Transparent
        Me.lblCopyright.Location = New System.Drawing.Point(187, 5)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblCopyright.Size = New System.Drawing.Size(292, 13)
        Me.lblCopyright.TabIndex = 12
        Me.lblCopyright.Text = "Click Generate to get data list"
        '
        'bRefresh
        '
        Me.bRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bRefresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bRefresh.Location = New System.Drawing.Point(280, 75)
        Me.bRefresh.Name = "bRefresh"
        Me.bRefresh.Size = New System.Drawing.Size(76, 23)
        Me.bRefresh.TabIndex = 1
        Me.bRefresh.Text = "Generate"
        Me.ToolTip.SetToolTip(Me.bRefresh, "Refresh list")
        Me.bRefresh.UseVisualStyleBackColor = True
        '
        'ToolTip
        '
        Me.ToolTip.AutoPopDelay = 15000
        Me.ToolTip.BackColor = System.Drawing.Color.FloralWhite
        Me.ToolTip.ForeColor = System.Drawing.Color.Black
        Me.ToolTip.InitialDelay = 500
        Me.ToolTip.ReshowDelay = 100
        Me.ToolTip.ShowAlways = True
        '
        'listB
        '
        Me.listB.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.listB.DisplayMember = "Name"
        Me.listB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.listB.FormattingEnabled = True
        Me.listB.ItemHeight = 15
        Me.listB.Location = New System.Drawing.Point(12, 108)
        Me.listB.Name = "listB"
        Me.listB.Size = New System.Drawing.Size(461, 334)
        Me.listB.Sorted = True
        Me.listB.TabIndex = 19
        Me.ToolTip.SetToolTip(Me.listB, "List of items")
        Me.listB.ValueMember = "ID"
        '
        'fMain
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FloralWhite
        Me.BackgroundImage = My.Resources.Resources.Back_copy
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(485, 506)
        Me.Controls.Add(Me.listB)
        Me.Controls.Add(Me.bRefresh)
        Me.Controls.Add(Me.lblCopyright)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.bCopy)
        Me.Controls.Add(Me.chkHidden)
        Me.Controls.Add(Me.bRemove)
        Me.Controls.Add(Me.bClear)
        Me.Controls.Add(Me.bSaveAs)
        Me.Controls.Add(Me.bGenerate)
        Me.Controls.Add(Me.chkFiles)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bBrowse)
        Me.Controls.Add(Me.tDIR)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Alrotro DataList"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tDIR As System.Windows.Forms.TextBox
    Friend WithEvents bBrowse As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkFiles As System.Windows.Forms.CheckBox
    Friend WithEvents bGenerate As System.Windows.Forms.Button
    Friend WithEvents bSaveAs As System.Windows.Forms.Button
    Friend WithEvents bClear As System.Windows.Forms.Button
    Friend WithEvents FolderD As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents SaveD As System.Windows.Forms.SaveFileDialog
    Friend WithEvents bRemove As System.Windows.Forms.Button
    Friend WithEvents chkHidden As System.Windows.Forms.CheckBox
    Friend WithEvents bCopy As System.Windows.Forms.Button
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents bRefresh As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents listB As System.Windows.Forms.ListBox

End Class
