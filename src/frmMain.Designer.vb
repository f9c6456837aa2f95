Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '窗体重写 dispose，以清理组件列表。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows Form 设计器所必需的
    '可以使用 Windows Form 设计器修改此过程。  
    '不要使用代码编辑器修改它。
    Friend WithEvents AdvancedWizard1 As ScbSoftware.Windows.Forms.AdvancedWizard
    Friend WithEvents WizardPage1 As ScbSoftware.Windows.Forms.WizardPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents WizardPage2 As ScbSoftware.Windows.Forms.WizardPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents WizardPage3 As ScbSoftware.Windows.Forms.WizardPage
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents radMergeFile As System.Windows.Forms.RadioButton
    Friend WithEvents radSplitFile As System.Windows.Forms.RadioButton
    Friend WithEvents grbFileSize As System.Windows.Forms.GroupBox
    Friend WithEvents rad4400 As System.Windows.Forms.RadioButton
    Friend WithEvents rad144 As System.Windows.Forms.RadioButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnOpenDestination As System.Windows.Forms.Button
    Friend WithEvents btnOpenOriginal As System.Windows.Forms.Button
    Friend WithEvents radCustom As System.Windows.Forms.RadioButton
    Friend WithEvents txtDestination As System.Windows.Forms.TextBox
    Friend WithEvents txtOriginalFile As System.Windows.Forms.TextBox
    Friend WithEvents chkDelOriginalFile As System.Windows.Forms.CheckBox
    Friend WithEvents cboUnit As System.Windows.Forms.ComboBox
    Friend WithEvents txtCustomSize As System.Windows.Forms.TextBox
    Friend WithEvents rad650 As System.Windows.Forms.RadioButton
    Friend WithEvents lblTip As System.Windows.Forms.Label
    Friend WithEvents lnkViewFile As System.Windows.Forms.LinkLabel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.AdvancedWizard1 = New ScbSoftware.Windows.Forms.AdvancedWizard()
        Me.WizardPage3 = New ScbSoftware.Windows.Forms.WizardPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lnkViewFile = New System.Windows.Forms.LinkLabel()
        Me.lblTip = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.WizardPage2 = New ScbSoftware.Windows.Forms.WizardPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkDelOriginalFile = New System.Windows.Forms.CheckBox()
        Me.grbFileSize = New System.Windows.Forms.GroupBox()
        Me.cboUnit = New System.Windows.Forms.ComboBox()
        Me.txtCustomSize = New System.Windows.Forms.TextBox()
        Me.radCustom = New System.Windows.Forms.RadioButton()
        Me.rad4400 = New System.Windows.Forms.RadioButton()
        Me.rad650 = New System.Windows.Forms.RadioButton()
        Me.rad144 = New System.Windows.Forms.RadioButton()
        Me.btnOpenDestination = New System.Windows.Forms.Button()
        Me.txtDestination = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnOpenOriginal = New System.Windows.Forms.Button()
        Me.txtOriginalFile = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.WizardPage1 = New ScbSoftware.Windows.Forms.WizardPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.radMergeFile = New System.Windows.Forms.RadioButton()
        Me.radSplitFile = New System.Windows.Forms.RadioButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.AdvancedWizard1.SuspendLayout()
        Me.WizardPage3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.WizardPage2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.grbFileSize.SuspendLayout()
        Me.WizardPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'AdvancedWizard1
        '
        Me.AdvancedWizard1.BackButtonEnabled = True
        Me.AdvancedWizard1.BackButtonText = "< 后退"
        Me.AdvancedWizard1.ButtonLayout = ScbSoftware.Windows.Forms.ButtonLayoutKind.Vista
        Me.AdvancedWizard1.CancelButtonText = "退出"
        Me.AdvancedWizard1.Controls.Add(Me.WizardPage3)
        Me.AdvancedWizard1.Controls.Add(Me.WizardPage2)
        Me.AdvancedWizard1.Controls.Add(Me.WizardPage1)
        Me.AdvancedWizard1.CurrentPageIsFinishPage = False
        Me.AdvancedWizard1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AdvancedWizard1.FinishButton = False
        Me.AdvancedWizard1.FinishButtonEnabled = True
        Me.AdvancedWizard1.FinishButtonText = "完成"
        Me.AdvancedWizard1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.AdvancedWizard1.HelpButton = False
        Me.AdvancedWizard1.HelpButtonText = "&Help"
        Me.AdvancedWizard1.Location = New System.Drawing.Point(0, 0)
        Me.AdvancedWizard1.Name = "AdvancedWizard1"
        Me.AdvancedWizard1.NextButtonEnabled = True
        Me.AdvancedWizard1.NextButtonText = "完成"
        Me.AdvancedWizard1.ProcessKeys = False
        Me.AdvancedWizard1.Size = New System.Drawing.Size(456, 283)
        Me.AdvancedWizard1.TabIndex = 0
        Me.AdvancedWizard1.WizardPages.Add(Me.WizardPage1)
        Me.AdvancedWizard1.WizardPages.Add(Me.WizardPage2)
        Me.AdvancedWizard1.WizardPages.Add(Me.WizardPage3)
        '
        'WizardPage3
        '
        Me.WizardPage3.Controls.Add(Me.Panel3)
        Me.WizardPage3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WizardPage3.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.WizardPage3.Header = True
        Me.WizardPage3.HeaderBackgroundColor = System.Drawing.Color.Teal
        Me.WizardPage3.HeaderFont = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.WizardPage3.HeaderImage = CType(resources.GetObject("WizardPage3.HeaderImage"), System.Drawing.Image)
        Me.WizardPage3.HeaderImageVisible = True
        Me.WizardPage3.HeaderTitle = "正在分割/合并"
        Me.WizardPage3.Location = New System.Drawing.Point(0, 0)
        Me.WizardPage3.Name = "WizardPage3"
        Me.WizardPage3.PreviousPage = 0
        Me.WizardPage3.Size = New System.Drawing.Size(456, 243)
        Me.WizardPage3.SubTitle = ""
        Me.WizardPage3.SubTitleFont = New System.Drawing.Font("宋体", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.WizardPage3.TabIndex = 3
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Window
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.lnkViewFile)
        Me.Panel3.Controls.Add(Me.lblTip)
        Me.Panel3.Controls.Add(Me.ProgressBar1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(456, 243)
        Me.Panel3.TabIndex = 1
        '
        'lnkViewFile
        '
        Me.lnkViewFile.AutoSize = True
        Me.lnkViewFile.BackColor = System.Drawing.SystemColors.Window
        Me.lnkViewFile.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.lnkViewFile.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkViewFile.Location = New System.Drawing.Point(370, 219)
        Me.lnkViewFile.Name = "lnkViewFile"
        Me.lnkViewFile.Size = New System.Drawing.Size(68, 17)
        Me.lnkViewFile.TabIndex = 2
        Me.lnkViewFile.TabStop = True
        Me.lnkViewFile.Text = "查看文件夹"
        Me.lnkViewFile.Visible = False
        '
        'lblTip
        '
        Me.lblTip.Location = New System.Drawing.Point(14, 140)
        Me.lblTip.Name = "lblTip"
        Me.lblTip.Size = New System.Drawing.Size(425, 67)
        Me.lblTip.TabIndex = 1
        Me.lblTip.Text = "正在..."
        Me.lblTip.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(30, 114)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(395, 19)
        Me.ProgressBar1.TabIndex = 0
        '
        'WizardPage2
        '
        Me.WizardPage2.Controls.Add(Me.Panel2)
        Me.WizardPage2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WizardPage2.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.WizardPage2.Header = False
        Me.WizardPage2.HeaderBackgroundColor = System.Drawing.SystemColors.Highlight
        Me.WizardPage2.HeaderFont = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.WizardPage2.HeaderImage = CType(resources.GetObject("WizardPage2.HeaderImage"), System.Drawing.Image)
        Me.WizardPage2.HeaderImageVisible = True
        Me.WizardPage2.HeaderTitle = "设置分割选项"
        Me.WizardPage2.Location = New System.Drawing.Point(0, 0)
        Me.WizardPage2.Name = "WizardPage2"
        Me.WizardPage2.PreviousPage = 0
        Me.WizardPage2.Size = New System.Drawing.Size(456, 243)
        Me.WizardPage2.SubTitle = ""
        Me.WizardPage2.SubTitleFont = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.WizardPage2.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Window
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.chkDelOriginalFile)
        Me.Panel2.Controls.Add(Me.grbFileSize)
        Me.Panel2.Controls.Add(Me.btnOpenDestination)
        Me.Panel2.Controls.Add(Me.txtDestination)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.btnOpenOriginal)
        Me.Panel2.Controls.Add(Me.txtOriginalFile)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(456, 243)
        Me.Panel2.TabIndex = 1
        '
        'chkDelOriginalFile
        '
        Me.chkDelOriginalFile.AutoSize = True
        Me.chkDelOriginalFile.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDelOriginalFile.Location = New System.Drawing.Point(30, 212)
        Me.chkDelOriginalFile.Name = "chkDelOriginalFile"
        Me.chkDelOriginalFile.Size = New System.Drawing.Size(129, 22)
        Me.chkDelOriginalFile.TabIndex = 7
        Me.chkDelOriginalFile.Text = "分割后删除原文件"
        '
        'grbFileSize
        '
        Me.grbFileSize.Controls.Add(Me.cboUnit)
        Me.grbFileSize.Controls.Add(Me.txtCustomSize)
        Me.grbFileSize.Controls.Add(Me.radCustom)
        Me.grbFileSize.Controls.Add(Me.rad4400)
        Me.grbFileSize.Controls.Add(Me.rad650)
        Me.grbFileSize.Controls.Add(Me.rad144)
        Me.grbFileSize.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grbFileSize.Location = New System.Drawing.Point(16, 88)
        Me.grbFileSize.Name = "grbFileSize"
        Me.grbFileSize.Size = New System.Drawing.Size(423, 114)
        Me.grbFileSize.TabIndex = 6
        Me.grbFileSize.TabStop = False
        Me.grbFileSize.Text = "设置分割文件大小"
        '
        'cboUnit
        '
        Me.cboUnit.Enabled = False
        Me.cboUnit.Items.AddRange(New Object() {"Byte", "KB", "MB"})
        Me.cboUnit.Location = New System.Drawing.Point(353, 55)
        Me.cboUnit.Name = "cboUnit"
        Me.cboUnit.Size = New System.Drawing.Size(45, 25)
        Me.cboUnit.TabIndex = 5
        Me.cboUnit.Text = "MB"
        '
        'txtCustomSize
        '
        Me.txtCustomSize.Enabled = False
        Me.txtCustomSize.Location = New System.Drawing.Point(247, 54)
        Me.txtCustomSize.Name = "txtCustomSize"
        Me.txtCustomSize.Size = New System.Drawing.Size(101, 23)
        Me.txtCustomSize.TabIndex = 4
        '
        'radCustom
        '
        Me.radCustom.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radCustom.Location = New System.Drawing.Point(248, 26)
        Me.radCustom.Name = "radCustom"
        Me.radCustom.Size = New System.Drawing.Size(132, 18)
        Me.radCustom.TabIndex = 3
        Me.radCustom.Text = "自定义大小"
        '
        'rad4400
        '
        Me.rad4400.AutoSize = True
        Me.rad4400.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rad4400.Location = New System.Drawing.Point(35, 77)
        Me.rad4400.Name = "rad4400"
        Me.rad4400.Size = New System.Drawing.Size(158, 22)
        Me.rad4400.TabIndex = 2
        Me.rad4400.Text = "DVD 光盘（4400MB）"
        '
        'rad650
        '
        Me.rad650.AutoSize = True
        Me.rad650.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rad650.Location = New System.Drawing.Point(35, 51)
        Me.rad650.Name = "rad650"
        Me.rad650.Size = New System.Drawing.Size(155, 22)
        Me.rad650.TabIndex = 1
        Me.rad650.Text = "CD-R 光盘（650MB）"
        '
        'rad144
        '
        Me.rad144.AutoSize = True
        Me.rad144.Checked = True
        Me.rad144.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rad144.Location = New System.Drawing.Point(35, 25)
        Me.rad144.Name = "rad144"
        Me.rad144.Size = New System.Drawing.Size(104, 22)
        Me.rad144.TabIndex = 0
        Me.rad144.TabStop = True
        Me.rad144.Text = "1.44MB 软盘"
        '
        'btnOpenDestination
        '
        Me.btnOpenDestination.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpenDestination.Location = New System.Drawing.Point(405, 49)
        Me.btnOpenDestination.Name = "btnOpenDestination"
        Me.btnOpenDestination.Size = New System.Drawing.Size(35, 21)
        Me.btnOpenDestination.TabIndex = 5
        Me.btnOpenDestination.Text = "..."
        '
        'txtDestination
        '
        Me.txtDestination.BackColor = System.Drawing.SystemColors.Window
        Me.txtDestination.Location = New System.Drawing.Point(87, 49)
        Me.txtDestination.Name = "txtDestination"
        Me.txtDestination.ReadOnly = True
        Me.txtDestination.Size = New System.Drawing.Size(309, 23)
        Me.txtDestination.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(17, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 17)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "目标路径："
        '
        'btnOpenOriginal
        '
        Me.btnOpenOriginal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpenOriginal.Location = New System.Drawing.Point(405, 19)
        Me.btnOpenOriginal.Name = "btnOpenOriginal"
        Me.btnOpenOriginal.Size = New System.Drawing.Size(35, 21)
        Me.btnOpenOriginal.TabIndex = 2
        Me.btnOpenOriginal.Text = "..."
        '
        'txtOriginalFile
        '
        Me.txtOriginalFile.BackColor = System.Drawing.SystemColors.Window
        Me.txtOriginalFile.Location = New System.Drawing.Point(87, 19)
        Me.txtOriginalFile.Name = "txtOriginalFile"
        Me.txtOriginalFile.ReadOnly = True
        Me.txtOriginalFile.Size = New System.Drawing.Size(309, 23)
        Me.txtOriginalFile.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(29, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 17)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "源文件："
        '
        'WizardPage1
        '
        Me.WizardPage1.Controls.Add(Me.Panel1)
        Me.WizardPage1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WizardPage1.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.WizardPage1.Header = True
        Me.WizardPage1.HeaderBackgroundColor = System.Drawing.Color.Teal
        Me.WizardPage1.HeaderFont = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.WizardPage1.HeaderImage = CType(resources.GetObject("WizardPage1.HeaderImage"), System.Drawing.Image)
        Me.WizardPage1.HeaderImageVisible = True
        Me.WizardPage1.HeaderTitle = "请选择分割还是合并文件"
        Me.WizardPage1.Location = New System.Drawing.Point(0, 0)
        Me.WizardPage1.Name = "WizardPage1"
        Me.WizardPage1.PreviousPage = 0
        Me.WizardPage1.Size = New System.Drawing.Size(456, 243)
        Me.WizardPage1.SubTitle = ""
        Me.WizardPage1.SubTitleFont = New System.Drawing.Font("宋体", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.WizardPage1.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.radMergeFile)
        Me.Panel1.Controls.Add(Me.radSplitFile)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(456, 243)
        Me.Panel1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(145, 181)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 17)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "将多个分割文件合并还原成一个文件"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(144, 119)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "将一个大文件分割成较小的多个文件"
        '
        'radMergeFile
        '
        Me.radMergeFile.AutoSize = True
        Me.radMergeFile.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radMergeFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.radMergeFile.Location = New System.Drawing.Point(103, 151)
        Me.radMergeFile.Name = "radMergeFile"
        Me.radMergeFile.Size = New System.Drawing.Size(140, 22)
        Me.radMergeFile.TabIndex = 1
        Me.radMergeFile.Text = "合并已被分割的文件"
        '
        'radSplitFile
        '
        Me.radSplitFile.AutoSize = True
        Me.radSplitFile.Checked = True
        Me.radSplitFile.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radSplitFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.radSplitFile.Location = New System.Drawing.Point(102, 96)
        Me.radSplitFile.Name = "radSplitFile"
        Me.radSplitFile.Size = New System.Drawing.Size(104, 22)
        Me.radSplitFile.TabIndex = 0
        Me.radSplitFile.TabStop = True
        Me.radSplitFile.Text = "分割一个文件"
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(456, 283)
        Me.Controls.Add(Me.AdvancedWizard1)
        Me.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.AdvancedWizard1.ResumeLayout(False)
        Me.WizardPage3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.WizardPage2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.grbFileSize.ResumeLayout(False)
        Me.grbFileSize.PerformLayout()
        Me.WizardPage1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
