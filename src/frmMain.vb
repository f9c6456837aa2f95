''' <summary>
''' Main window of a two-page wizard that splits one file into chunks or merges chunk files back
''' into one. Start-up checks in the constructor can end the process before the form shows. The
''' second page's Next validates the input and sets up the shared SplitMerge instance. It then
''' starts its SplitFile or MergeFile on a background thread. That object's progress and completion
''' events come back on the job's thread and are marshalled to the form's thread, where they move
''' the progress bar and re-enable the wizard buttons. Cancel and Finish abort the last started
''' thread before closing.
''' </summary>
Public Class frmMain

    Public Sub New()
        MyBase.New()

        '该调用是 Windows Form 设计器所必需的。
        InitializeComponent()
        ' Runs after InitializeComponent because it writes the caption into Me.Text, which the
        ' designer code may also set.
        InitRegisterPWD()

        '在 InitializeComponent() 调用之后添加任何初始化
    End Sub

    Private NEWLINE As String = vbCrLf

#Region " 应用程序初始验证"

    ''' <summary>
    ''' Each failed check calls End, which stops the whole process at once, not just this form. The
    ''' order matters: the caption is built before the running-instance message, which shows it.
    ''' </summary>
    Private Sub InitRegisterPWD()
        If VMPCL.DetectWindowsVersion.WindowsVersionOK() = False Then
            End
        End If
        Me.Text = My.Application.Info.ProductName & " " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
        If VMPCL.InstanceRunning.prevInstance = True Then
            MessageBox.Show(Me.Text & " 正在运行！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End
        End If
        Try
            ' The result is either one of two status strings or the remaining trial days, and that
            ' number is shown as-is in the title.
            Dim availDayNum As String = VMPCL.MyClsDetermineRegister.DetermineRegistered("")
            If availDayNum <> "已注册" Then
                If availDayNum <> "已过期" Then
                    Me.Text += " （未注册 - 剩余 " & availDayNum & " 天）"
                Else
                    End
                End If
            End If
            If VMPCL.DeterminePassword.DeterminePWD = False Then
                End
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            End
        End Try
    End Sub

#End Region

#Region " WIZARD 事件 "

    Private WithEvents _FileSplitMerge As New SplitMerge()
    ''' <summary>
    ''' Running total of the increments from UpdateProgress; reset to 0 before each job so a second
    ''' run starts from an empty bar.
    ''' </summary>
    Private _Progress As Double
    Private Processing As Boolean

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.AdvancedWizard1.NextButtonText = "下一步 >"
    End Sub

    ''' <summary>
    ''' Index 0 is the choice between split and merge, and index 1 is the file and size page whose
    ''' Next starts the job.
    ''' </summary>
    Private Sub AdvancedWizard1_Next(ByVal sender As Object, ByVal e As ScbSoftware.Windows.Forms.WizardEventArgs) Handles AdvancedWizard1.Next
        Dim index As Integer

        index = e.CurrentTabIndex

        ' Both buttons stay disabled while a job runs; the other branches turn them back on.
        Cursor = Cursors.WaitCursor
        Me.AdvancedWizard1.NextButtonEnabled = False
        Me.AdvancedWizard1.BackButtonEnabled = False

        Select Case index
            Case 0

                ' Chunk-size options only apply to splitting, so the group is disabled when
                ' merging is chosen.
                Me.grbFileSize.Enabled = Me.radSplitFile.Checked

                If Me.radSplitFile.Checked Then
                    Me.chkDelOriginalFile.Text = "分割后删除原文件"
                Else
                    Me.chkDelOriginalFile.Text = "合并后删除原文件"
                End If

                Me.AdvancedWizard1.NextButtonEnabled = True
                Me.AdvancedWizard1.BackButtonEnabled = True

            Case 1
                Me.ProgressBar1.Value = 0

                ' When validation fails, AllowPageChange = False keeps the wizard on this page so
                ' the user can correct the input.
                If Me.ValidateData Then

                    _Progress = 0
                    Processing = True

                    If Me.radSplitFile.Checked Then
                        Me.lblTip.Text = "正在分割文件，请等待..."
                        Application.DoEvents()
                        Call StartSplitFile()
                    Else
                        Me.lblTip.Text = "正在合并文件，请等待..."
                        Application.DoEvents()
                        Call StartMergeFiles()
                    End If

                    ' ResetControls runs on the form's thread once this handler has returned, so this is
                    ' not yet 100 here; ResetControls turns Next and Back on when the job ends.
                    If Me.ProgressBar1.Value = 100 Then
                        Me.AdvancedWizard1.NextButtonEnabled = True
                        Me.AdvancedWizard1.BackButtonEnabled = True
                    End If

                    ' The inputs are cleared only after the job's settings were already assigned
                    ' to _FileSplitMerge and its thread started.
                    Me.txtOriginalFile.Text = ""
                    Me.txtDestination.Text = ""
                    Me.chkDelOriginalFile.Checked = False

                Else
                    e.AllowPageChange = False
                    Me.AdvancedWizard1.NextButtonEnabled = True
                    Me.AdvancedWizard1.BackButtonEnabled = True
                End If
        End Select

        Cursor = Cursors.Default
    End Sub

    Private Sub AdvancedWizard1_PageChanged(ByVal sender As Object, ByVal e As ScbSoftware.Windows.Forms.PageChangedEventArgs) Handles AdvancedWizard1.PageChanged
        Me.AdvancedWizard1.NextButtonText = "下一步 >"
    End Sub

    Private Sub AdvancedWizard1_Cancel(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvancedWizard1.Cancel
        Try
            ' If no job was ever started, backgroundThread is Nothing, and the empty Catch absorbs
            ' the resulting exception so the form still closes.
            backgroundThread.Abort()
        Catch ex As Exception

        End Try
        Me.Close()
    End Sub

    Private Sub AdvancedWizard1_Finish(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvancedWizard1.Finish
        Try
            backgroundThread.Abort()
        Catch ex As Exception

        End Try
        Me.Close()
    End Sub


    Private Sub btnOpenOriginal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenOriginal.Click
        If Me.radMergeFile.Checked Then
            ' For merging, the dialog only offers the first chunk, ending in .001.
            Me.OpenFileDialog1.Filter = "*.001（分割的第一个文件）|*.001"
        Else
            Me.OpenFileDialog1.Filter = ""
        End If

        If Me.OpenFileDialog1.ShowDialog = DialogResult.OK Then
            Me.txtOriginalFile.Text = Me.OpenFileDialog1.FileName
            ' By default the output goes beside the chosen file; the Destination button can change
            ' it.
            Me.txtDestination.Text = IO.Path.GetDirectoryName(Me.txtOriginalFile.Text)
        End If
    End Sub

    Private Sub btnOpenDestination_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenDestination.Click
        If Me.FolderBrowserDialog1.ShowDialog = DialogResult.OK Then
            Me.txtDestination.Text = Me.FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub radCustom_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radCustom.CheckedChanged
        Me.txtCustomSize.Enabled = Me.radCustom.Checked
        Me.cboUnit.Enabled = Me.radCustom.Checked
    End Sub

    Private Sub lnkViewFile_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkViewFile.LinkClicked
        Try
            ' Uses the OutputPath last assigned before a job, so it opens the folder of the most
            ' recent split or merge; failures to open are ignored.
            Call Me.OpenFolder(Me._FileSplitMerge.OutputPath, "explore")
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' With UseShellExecute the path is handed to the Windows shell, which applies the verb
    ''' ("explore" here) instead of running the path as a program.
    ''' </summary>
    Private Sub OpenFolder(ByVal sFilePath As String, ByVal sVerb As String)
        Dim proc As New Process
        Dim startInfo As New ProcessStartInfo(sFilePath)

        startInfo.UseShellExecute = True
        startInfo.Verb = sVerb
        startInfo.WindowStyle = ProcessWindowStyle.Normal

        proc.StartInfo = startInfo
        proc.Start()

    End Sub

#End Region

#Region " 管理文件操作 "

    ''' <summary>
    ''' Collects every problem into one message and shows them together, returning False if there is
    ''' any. filesize stays 0 when no existing file was chosen.
    ''' </summary>
    Private Function ValidateData() As Boolean
        Dim message As String = ""
        Dim filesize As Long

        If Me.txtOriginalFile.Text = "" Then
            message &= "请选择一个要分割或合并的文件" & NEWLINE
        Else
            If IO.File.Exists(Me.txtOriginalFile.Text) = False Then
                message &= Me.txtOriginalFile.Text & " 文件不存在！" & NEWLINE
            Else
                filesize = Me._FileSplitMerge.FileSize(Me.txtOriginalFile.Text)
            End If
        End If

        If Me.radSplitFile.Checked Then
            If Me.txtCustomSize.Enabled AndAlso Not IsNumeric(Me.txtCustomSize.Text) Then
                message &= "文件尺寸要用数字！" & NEWLINE
            ElseIf Val(Me.txtCustomSize.Text) >= filesize Then
                message &= "分割的文件尺寸不能大于原始文件尺寸！" & NEWLINE
            End If
        End If

        If message = "" Then
            Return True
        Else
            MsgBox(message, MsgBoxStyle.Information, Me.Text)
            Return False
        End If

    End Function

    ''' <summary>
    ''' Holds only the most recently started job, which is what Cancel and Finish abort.
    ''' </summary>
    Private backgroundThread As System.Threading.Thread

    Private Sub StartSplitFile()
        With Me._FileSplitMerge
            If Me.rad144.Checked Then
                ' Preset sizes are fixed byte counts. The last one exceeds the Integer range, so
                ' ChunkSize has to accept a Long literal.
                .ChunkSize = 1447034
            ElseIf Me.rad650.Checked Then
                .ChunkSize = 681574400
            ElseIf Me.rad4400.Checked Then
                .ChunkSize = 4613734400
            ElseIf Me.radCustom.Checked Then
                ' The list holds only Byte, KB and MB; "GB" is reached only by typing it. Text
                ' that matches no case leaves ChunkSize as it was.
                Select Case Me.cboUnit.Text
                    Case "Byte"
                        .ChunkSize = CLng(Me.txtCustomSize.Text)
                    Case "KB"
                        ' Units are multiples of 1024. For example, 1.5 KB gives CLng(1.5 * 1024)
                        ' = 1536 bytes, and 1.5 MB gives 1,572,864 bytes.
                        .ChunkSize = CLng(CDbl(Me.txtCustomSize.Text) * 1024)
                    Case "MB"
                        .ChunkSize = CLng(CDbl(Me.txtCustomSize.Text) * 1024 * 1024)
                    Case "GB"
                        .ChunkSize = CLng(CDbl(Me.txtCustomSize.Text) * 1024 * 1024 * 1024)
                End Select
            End If

            .FileName = Me.txtOriginalFile.Text
            .OutputPath = Me.txtDestination.Text
            .DeleteFileAfterSplit = Me.chkDelOriginalFile.Checked

            backgroundThread = New Threading.Thread(AddressOf .SplitFile)
            ' A background thread does not keep the process alive once the form closes.
            backgroundThread.IsBackground = True
            backgroundThread.Start()
        End With
    End Sub

    Private Sub StartMergeFiles()
        With Me._FileSplitMerge

            .FileName = Me.txtOriginalFile.Text
            .OutputPath = Me.txtDestination.Text
            .DeleteFilesAfterMerge = Me.chkDelOriginalFile.Checked

            backgroundThread = New Threading.Thread(AddressOf .MergeFile)
            backgroundThread.IsBackground = True
            backgroundThread.Start()
        End With
    End Sub

    ' SplitMerge raises its events on the job's thread; each handler below hands itself to the form's
    ' thread, where the controls are changed.
    Private Sub _FileSplitMerge_FileMergeCompleted(ByVal ErrorMessage As String) Handles _FileSplitMerge.FileMergeCompleted
        If Me.InvokeRequired Then
            ' Invoke is synchronous, so the job's thread waits here until the form's thread has
            ' run this same handler with the message.
            Me.Invoke(New Action(Of String)(AddressOf _FileSplitMerge_FileMergeCompleted), ErrorMessage)
            Return
        End If
        ' An empty ErrorMessage means success; otherwise the error text is shown under the failure
        ' line.
        If ErrorMessage = "" Then
            Me.lblTip.Text = "合并文件完成！"
        Else
            Me.lblTip.Text = "合并文件失败！" & NEWLINE & ErrorMessage
        End If
        Application.DoEvents()
        Call Me.ResetControls()
    End Sub

    Private Sub _FileSplitMerge_FileSplitCompleted(ByVal ErrorMessage As String) Handles _FileSplitMerge.FileSplitCompleted
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of String)(AddressOf _FileSplitMerge_FileSplitCompleted), ErrorMessage)
            Return
        End If
        If ErrorMessage = "" Then
            Me.lblTip.Text = "分割文件完成！"
        Else
            Me.lblTip.Text = "分割文件失败！" & NEWLINE & ErrorMessage
        End If
        Application.DoEvents()
        Call Me.ResetControls()
    End Sub

    Private Sub _FileSplitMerge_UpdateProgress(ByVal Progress As Double) Handles _FileSplitMerge.UpdateProgress
        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of Double)(AddressOf _FileSplitMerge_UpdateProgress), Progress)
            Return
        End If
        ' The event carries an increment, not a total. Suppose the Maximum is 100 and the steps
        ' are 40, 40 and 30. The bar shows 40 and then 80. The third total of 110 is skipped, so
        ' the bar stays at 80 until ResetControls sets it to 100.
        Me._Progress = Me._Progress + Progress
        If (Me._Progress < Me.ProgressBar1.Maximum) Then
            Me.ProgressBar1.Value = CInt(Me._Progress)
        End If
    End Sub

    ''' <summary>
    ''' Shared by both completion handlers. It hides the bar, shows the link that opens the output
    ''' folder, and turns Next and Back on again.
    ''' </summary>
    Private Sub ResetControls()
        Me.Processing = False
        Me.ProgressBar1.Value = 100
        Me.ProgressBar1.Visible = False
        Me.lnkViewFile.Visible = True
        Me.AdvancedWizard1.NextButtonEnabled = True
        Me.AdvancedWizard1.BackButtonEnabled = True
    End Sub

#End Region

End Class
