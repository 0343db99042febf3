<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.lstForSearch = New System.Windows.Forms.ListBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnDeleteSavePath = New System.Windows.Forms.Button()
        Me.txtSavePath = New System.Windows.Forms.TextBox()
        Me.btnReadInPath = New System.Windows.Forms.Button()
        Me.txtReadInPath = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkMerge = New System.Windows.Forms.CheckBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnAllToRight = New System.Windows.Forms.Button()
        Me.btnSelectedToRight = New System.Windows.Forms.Button()
        Me.btnAllToLeft = New System.Windows.Forms.Button()
        Me.btnSelectedToLeft = New System.Windows.Forms.Button()
        Me.lstFilesToSearch = New System.Windows.Forms.ListBox()
        Me.lstReadinFiles = New System.Windows.Forms.ListBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnStartSearch = New System.Windows.Forms.Button()
        Me.btnDeleteSearchItem = New System.Windows.Forms.Button()
        Me.btnAddSearchItem = New System.Windows.Forms.Button()
        Me.chkSaveFirstLine = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.rdoNewFilesReadIn = New System.Windows.Forms.RadioButton()
        Me.rdoSearchResultReadIn = New System.Windows.Forms.RadioButton()
        Me.txtSplit = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnReadInExcel = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstForSearch
        '
        Me.lstForSearch.FormattingEnabled = True
        Me.lstForSearch.ItemHeight = 12
        Me.lstForSearch.Location = New System.Drawing.Point(16, 28)
        Me.lstForSearch.Margin = New System.Windows.Forms.Padding(2)
        Me.lstForSearch.Name = "lstForSearch"
        Me.lstForSearch.Size = New System.Drawing.Size(151, 340)
        Me.lstForSearch.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnDeleteSavePath)
        Me.GroupBox1.Controls.Add(Me.txtSavePath)
        Me.GroupBox1.Controls.Add(Me.btnReadInPath)
        Me.GroupBox1.Controls.Add(Me.txtReadInPath)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 10)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(698, 84)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "请设置文件位置"
        '
        'btnDeleteSavePath
        '
        Me.btnDeleteSavePath.Location = New System.Drawing.Point(584, 52)
        Me.btnDeleteSavePath.Margin = New System.Windows.Forms.Padding(2)
        Me.btnDeleteSavePath.Name = "btnDeleteSavePath"
        Me.btnDeleteSavePath.Size = New System.Drawing.Size(94, 20)
        Me.btnDeleteSavePath.TabIndex = 11
        Me.btnDeleteSavePath.Text = "清除文件"
        Me.btnDeleteSavePath.UseVisualStyleBackColor = True
        '
        'txtSavePath
        '
        Me.txtSavePath.Location = New System.Drawing.Point(20, 52)
        Me.txtSavePath.Margin = New System.Windows.Forms.Padding(2)
        Me.txtSavePath.Name = "txtSavePath"
        Me.txtSavePath.ReadOnly = True
        Me.txtSavePath.Size = New System.Drawing.Size(541, 21)
        Me.txtSavePath.TabIndex = 10
        '
        'btnReadInPath
        '
        Me.btnReadInPath.Location = New System.Drawing.Point(584, 21)
        Me.btnReadInPath.Margin = New System.Windows.Forms.Padding(2)
        Me.btnReadInPath.Name = "btnReadInPath"
        Me.btnReadInPath.Size = New System.Drawing.Size(94, 20)
        Me.btnReadInPath.TabIndex = 9
        Me.btnReadInPath.Text = "读入位置"
        Me.btnReadInPath.UseVisualStyleBackColor = True
        '
        'txtReadInPath
        '
        Me.txtReadInPath.Location = New System.Drawing.Point(20, 21)
        Me.txtReadInPath.Margin = New System.Windows.Forms.Padding(2)
        Me.txtReadInPath.Name = "txtReadInPath"
        Me.txtReadInPath.ReadOnly = True
        Me.txtReadInPath.Size = New System.Drawing.Size(541, 21)
        Me.txtReadInPath.TabIndex = 8
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkMerge)
        Me.GroupBox2.Controls.Add(Me.FlowLayoutPanel1)
        Me.GroupBox2.Controls.Add(Me.lstFilesToSearch)
        Me.GroupBox2.Controls.Add(Me.lstReadinFiles)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 98)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Size = New System.Drawing.Size(340, 381)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "请选择需要读取\导入的文件"
        '
        'chkMerge
        '
        Me.chkMerge.AutoSize = True
        Me.chkMerge.Enabled = False
        Me.chkMerge.Location = New System.Drawing.Point(211, 215)
        Me.chkMerge.Margin = New System.Windows.Forms.Padding(2)
        Me.chkMerge.Name = "chkMerge"
        Me.chkMerge.Size = New System.Drawing.Size(96, 16)
        Me.chkMerge.TabIndex = 4
        Me.chkMerge.Text = "合并查找结果"
        Me.chkMerge.UseVisualStyleBackColor = True
        Me.chkMerge.Visible = False
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.btnAllToRight)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnSelectedToRight)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnAllToLeft)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnSelectedToLeft)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(154, 126)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(2)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(29, 124)
        Me.FlowLayoutPanel1.TabIndex = 11
        '
        'btnAllToRight
        '
        Me.btnAllToRight.Location = New System.Drawing.Point(2, 2)
        Me.btnAllToRight.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAllToRight.Name = "btnAllToRight"
        Me.btnAllToRight.Size = New System.Drawing.Size(25, 25)
        Me.btnAllToRight.TabIndex = 0
        Me.btnAllToRight.Text = ">>"
        Me.btnAllToRight.UseVisualStyleBackColor = True
        '
        'btnSelectedToRight
        '
        Me.btnSelectedToRight.Location = New System.Drawing.Point(2, 31)
        Me.btnSelectedToRight.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSelectedToRight.Name = "btnSelectedToRight"
        Me.btnSelectedToRight.Size = New System.Drawing.Size(25, 25)
        Me.btnSelectedToRight.TabIndex = 1
        Me.btnSelectedToRight.Text = ">"
        Me.btnSelectedToRight.UseVisualStyleBackColor = True
        '
        'btnAllToLeft
        '
        Me.btnAllToLeft.Location = New System.Drawing.Point(2, 60)
        Me.btnAllToLeft.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAllToLeft.Name = "btnAllToLeft"
        Me.btnAllToLeft.Size = New System.Drawing.Size(25, 25)
        Me.btnAllToLeft.TabIndex = 2
        Me.btnAllToLeft.Text = "<<"
        Me.btnAllToLeft.UseVisualStyleBackColor = True
        '
        'btnSelectedToLeft
        '
        Me.btnSelectedToLeft.Location = New System.Drawing.Point(2, 89)
        Me.btnSelectedToLeft.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSelectedToLeft.Name = "btnSelectedToLeft"
        Me.btnSelectedToLeft.Size = New System.Drawing.Size(25, 25)
        Me.btnSelectedToLeft.TabIndex = 3
        Me.btnSelectedToLeft.Text = "<"
        Me.btnSelectedToLeft.UseVisualStyleBackColor = True
        '
        'lstFilesToSearch
        '
        Me.lstFilesToSearch.HorizontalScrollbar = True
        Me.lstFilesToSearch.ItemHeight = 12
        Me.lstFilesToSearch.Location = New System.Drawing.Point(188, 28)
        Me.lstFilesToSearch.Margin = New System.Windows.Forms.Padding(2)
        Me.lstFilesToSearch.Name = "lstFilesToSearch"
        Me.lstFilesToSearch.Size = New System.Drawing.Size(136, 340)
        Me.lstFilesToSearch.TabIndex = 6
        '
        'lstReadinFiles
        '
        Me.lstReadinFiles.FormattingEnabled = True
        Me.lstReadinFiles.HorizontalScrollbar = True
        Me.lstReadinFiles.ItemHeight = 12
        Me.lstReadinFiles.Location = New System.Drawing.Point(16, 28)
        Me.lstReadinFiles.Margin = New System.Windows.Forms.Padding(2)
        Me.lstReadinFiles.Name = "lstReadinFiles"
        Me.lstReadinFiles.Size = New System.Drawing.Size(136, 340)
        Me.lstReadinFiles.TabIndex = 5
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lstForSearch)
        Me.GroupBox3.Location = New System.Drawing.Point(362, 98)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox3.Size = New System.Drawing.Size(180, 381)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "请添加需要查找的内容"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(0, 493)
        Me.ProgressBar1.Margin = New System.Windows.Forms.Padding(2)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(716, 23)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 11
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnStartSearch)
        Me.GroupBox4.Controls.Add(Me.btnDeleteSearchItem)
        Me.GroupBox4.Controls.Add(Me.btnAddSearchItem)
        Me.GroupBox4.Controls.Add(Me.chkSaveFirstLine)
        Me.GroupBox4.Location = New System.Drawing.Point(553, 98)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox4.Size = New System.Drawing.Size(154, 153)
        Me.GroupBox4.TabIndex = 12
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "查找内容"
        '
        'btnStartSearch
        '
        Me.btnStartSearch.Location = New System.Drawing.Point(14, 104)
        Me.btnStartSearch.Margin = New System.Windows.Forms.Padding(2)
        Me.btnStartSearch.Name = "btnStartSearch"
        Me.btnStartSearch.Size = New System.Drawing.Size(120, 29)
        Me.btnStartSearch.TabIndex = 6
        Me.btnStartSearch.Text = "开始查找"
        Me.btnStartSearch.UseVisualStyleBackColor = True
        '
        'btnDeleteSearchItem
        '
        Me.btnDeleteSearchItem.Location = New System.Drawing.Point(74, 61)
        Me.btnDeleteSearchItem.Margin = New System.Windows.Forms.Padding(2)
        Me.btnDeleteSearchItem.Name = "btnDeleteSearchItem"
        Me.btnDeleteSearchItem.Size = New System.Drawing.Size(60, 25)
        Me.btnDeleteSearchItem.TabIndex = 3
        Me.btnDeleteSearchItem.Text = "-"
        Me.btnDeleteSearchItem.UseVisualStyleBackColor = True
        '
        'btnAddSearchItem
        '
        Me.btnAddSearchItem.Location = New System.Drawing.Point(15, 61)
        Me.btnAddSearchItem.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAddSearchItem.Name = "btnAddSearchItem"
        Me.btnAddSearchItem.Size = New System.Drawing.Size(60, 25)
        Me.btnAddSearchItem.TabIndex = 2
        Me.btnAddSearchItem.Text = "+"
        Me.btnAddSearchItem.UseVisualStyleBackColor = True
        '
        'chkSaveFirstLine
        '
        Me.chkSaveFirstLine.AutoSize = True
        Me.chkSaveFirstLine.Location = New System.Drawing.Point(29, 28)
        Me.chkSaveFirstLine.Margin = New System.Windows.Forms.Padding(2)
        Me.chkSaveFirstLine.Name = "chkSaveFirstLine"
        Me.chkSaveFirstLine.Size = New System.Drawing.Size(96, 16)
        Me.chkSaveFirstLine.TabIndex = 5
        Me.chkSaveFirstLine.Text = "保留文件首行"
        Me.chkSaveFirstLine.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rdoNewFilesReadIn)
        Me.GroupBox5.Controls.Add(Me.rdoSearchResultReadIn)
        Me.GroupBox5.Controls.Add(Me.txtSplit)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.btnReadInExcel)
        Me.GroupBox5.Location = New System.Drawing.Point(556, 255)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox5.Size = New System.Drawing.Size(151, 176)
        Me.GroupBox5.TabIndex = 13
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "EXCEL导入"
        '
        'rdoNewFilesReadIn
        '
        Me.rdoNewFilesReadIn.AutoSize = True
        Me.rdoNewFilesReadIn.Location = New System.Drawing.Point(27, 55)
        Me.rdoNewFilesReadIn.Name = "rdoNewFilesReadIn"
        Me.rdoNewFilesReadIn.Size = New System.Drawing.Size(95, 16)
        Me.rdoNewFilesReadIn.TabIndex = 10
        Me.rdoNewFilesReadIn.Text = "新选文件导入"
        Me.rdoNewFilesReadIn.UseVisualStyleBackColor = True
        '
        'rdoSearchResultReadIn
        '
        Me.rdoSearchResultReadIn.AutoSize = True
        Me.rdoSearchResultReadIn.Checked = True
        Me.rdoSearchResultReadIn.Location = New System.Drawing.Point(27, 29)
        Me.rdoSearchResultReadIn.Name = "rdoSearchResultReadIn"
        Me.rdoSearchResultReadIn.Size = New System.Drawing.Size(95, 16)
        Me.rdoSearchResultReadIn.TabIndex = 9
        Me.rdoSearchResultReadIn.TabStop = True
        Me.rdoSearchResultReadIn.Text = "查找结果导入"
        Me.rdoSearchResultReadIn.UseVisualStyleBackColor = True
        '
        'txtSplit
        '
        Me.txtSplit.Location = New System.Drawing.Point(97, 90)
        Me.txtSplit.MaxLength = 1
        Me.txtSplit.Name = "txtSplit"
        Me.txtSplit.Size = New System.Drawing.Size(29, 21)
        Me.txtSplit.TabIndex = 8
        Me.txtSplit.Text = "|"
        Me.txtSplit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(25, 95)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 12)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "导入分割符:"
        '
        'btnReadInExcel
        '
        Me.btnReadInExcel.Location = New System.Drawing.Point(12, 129)
        Me.btnReadInExcel.Margin = New System.Windows.Forms.Padding(2)
        Me.btnReadInExcel.Name = "btnReadInExcel"
        Me.btnReadInExcel.Size = New System.Drawing.Size(120, 29)
        Me.btnReadInExcel.TabIndex = 5
        Me.btnReadInExcel.Text = "开始导入"
        Me.btnReadInExcel.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(568, 437)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(120, 29)
        Me.Button1.TabIndex = 11
        Me.Button1.Text = "帮助"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(716, 515)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "通用文件筛选器（批量处理按行存储的文本文件）-http://blog.example/author"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstForSearch As System.Windows.Forms.ListBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDeleteSavePath As System.Windows.Forms.Button
    Friend WithEvents txtSavePath As System.Windows.Forms.TextBox
    Friend WithEvents btnReadInPath As System.Windows.Forms.Button
    Friend WithEvents txtReadInPath As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lstFilesToSearch As System.Windows.Forms.ListBox
    Friend WithEvents lstReadinFiles As System.Windows.Forms.ListBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnAllToRight As System.Windows.Forms.Button
    Friend WithEvents btnSelectedToRight As System.Windows.Forms.Button
    Friend WithEvents btnAllToLeft As System.Windows.Forms.Button
    Friend WithEvents btnSelectedToLeft As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDeleteSearchItem As System.Windows.Forms.Button
    Friend WithEvents btnAddSearchItem As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents btnReadInExcel As System.Windows.Forms.Button
    Friend WithEvents chkMerge As System.Windows.Forms.CheckBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents chkSaveFirstLine As System.Windows.Forms.CheckBox
    Friend WithEvents btnStartSearch As System.Windows.Forms.Button
    Friend WithEvents txtSplit As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents rdoNewFilesReadIn As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSearchResultReadIn As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button

End Class
