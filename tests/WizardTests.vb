' Drives frmMain as a user does: the wizard's Next button, the second page's inputs, the last page's note.
Public Class WizardTests
    Inherits TestFolder

    ' Makes a control that is changed from the job's thread throw, as .NET does under a debugger.
    Public Sub New()
        Control.CheckForIllegalCrossThreadCalls = True
    End Sub

    <Fact>
    Public Sub SplitsAFileAndMergesItsPiecesBack()
        Dim content As Byte() = WriteFile("data.bin", 2600)
        SplitData("1", "KB")
        Assert.Equal(3, Directory.GetFiles(Folder, "data.bin.0*").Length)

        Dim target As String = Directory.CreateDirectory(Path.Combine(Folder, "merged")).FullName
        Using form As New frmMain()
            form.Show()
            form.radMergeFile.Checked = True
            PressNext(form)
            form.txtOriginalFile.Text = Path.Combine(Folder, "data.bin.001")
            form.txtDestination.Text = target
            PressNext(form)
            WaitForJob(form, "合并文件完成！")
        End Using
        Assert.Equal(content, File.ReadAllBytes(Path.Combine(target, "data.bin")))
    End Sub

    <Fact>
    Public Sub SplitsIntoOnePieceWhenTheCustomSizeIsAbove2GB()
        Dim content As Byte() = WriteFile("data.bin", 2600)
        SplitData("2048", "MB")
        Assert.Equal(content, File.ReadAllBytes(Path.Combine(Folder, "data.bin.001")))
    End Sub

    ' Splits data.bin in the test's folder into pieces of the given custom size.
    Private Sub SplitData(ByVal size As String, ByVal unit As String)
        Using form As New frmMain()
            form.Show()
            form.radSplitFile.Checked = True
            PressNext(form)
            form.txtOriginalFile.Text = Path.Combine(Folder, "data.bin")
            form.txtDestination.Text = Folder
            form.radCustom.Checked = True
            form.txtCustomSize.Text = size
            form.cboUnit.Text = unit
            PressNext(form)
            WaitForJob(form, "分割文件完成！")
        End Using
    End Sub

    Private Sub PressNext(ByVal form As frmMain)
        form.AdvancedWizard1.Controls.OfType(Of Button)().Single(Function(b) b.Text = "下一步 >").PerformClick()
    End Sub

    ' The job is over when the last page shows its link to the output folder.
    Private Sub WaitForJob(ByVal form As frmMain, ByVal tip As String)
        Dim deadline As Date = Date.Now.AddSeconds(30)
        Do Until form.lnkViewFile.Visible OrElse Date.Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Assert.Equal(tip, form.lblTip.Text)
        ' The link's window belongs to the form's thread, which alone draws it and takes its clicks.
        Assert.False(form.lnkViewFile.InvokeRequired)
        Assert.True(form.AdvancedWizard1.NextButtonEnabled AndAlso form.AdvancedWizard1.BackButtonEnabled)
    End Sub
End Class
