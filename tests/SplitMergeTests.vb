''' <summary>
''' Runs SplitMerge directly on the test's thread, each test in its own temporary folder from
''' TestFolder, with NewJob setting a ChunkSize of 1000 bytes. Handlers add up the UpdateProgress
''' increments to check that a whole job comes to 100. Other handlers collect the completion
''' messages, which shows that failures arrive as messages rather than as exceptions.
''' </summary>
Public Class SplitMergeTests
    Inherits TestFolder

    Private Function NewJob(ByVal fileName As String) As SplitMerge
        Return New SplitMerge With {.FileName = Path.Combine(Folder, fileName), .OutputPath = Folder, .ChunkSize = 1000}
    End Function

    <Fact>
    Public Sub SplitFillsEachPieceAndLeavesTheRestToTheLast()
        Dim content As Byte() = WriteFile("data.bin", 2500)
        Dim job As SplitMerge = NewJob("data.bin")
        Dim progress As Double = 0
        AddHandler job.UpdateProgress, Sub(increment) progress += increment

        job.SplitFile()

        ' 2500 bytes give pieces of 1000, 1000 and 500 bytes, and the three-digit numbers make
        ' name order match piece order.
        Assert.Equal({1000L, 1000L, 500L}, Directory.GetFiles(Folder, "data.bin.0*").OrderBy(Function(f) f).Select(Function(f) New FileInfo(f).Length))
        Assert.Equal(content.Skip(2000), File.ReadAllBytes(Path.Combine(Folder, "data.bin.003")))
        ' The increments are 40, 40 and 20, and the precision argument allows for rounding in the
        ' doubles.
        Assert.Equal(100, progress, 6)
    End Sub

    <Fact>
    Public Sub MergeJoinsThePiecesUpToTheFirstMissingNumber()
        Dim first As Byte() = WriteFile("data.bin.001", 300)
        Dim second As Byte() = WriteFile("data.bin.002", 200)
        ' With .003 missing, merging stops after .002, so .004 stays out of the result.
        WriteFile("data.bin.004", 100)
        Dim job As SplitMerge = NewJob("data.bin.001")
        job.OutputPath = Directory.CreateDirectory(Path.Combine(Folder, "merged")).FullName
        Dim progress As Double = 0
        AddHandler job.UpdateProgress, Sub(increment) progress += increment

        job.MergeFile()

        Assert.Equal(first.Concat(second), File.ReadAllBytes(Path.Combine(job.OutputPath, "data.bin")))
        Assert.Equal(100, progress, 6)
    End Sub

    <Fact>
    Public Sub DeleteFlagsRemoveTheSourceAfterTheJob()
        ' 1500 bytes become pieces of 1000 and 500 bytes, and the merge then writes data.bin back
        ' into the same folder before deleting both pieces.
        WriteFile("data.bin", 1500)
        Dim split As SplitMerge = NewJob("data.bin")
        split.DeleteFileAfterSplit = True
        split.SplitFile()
        Assert.False(File.Exists(split.FileName))

        Dim merge As SplitMerge = NewJob("data.bin.001")
        merge.DeleteFilesAfterMerge = True
        merge.MergeFile()
        Assert.Equal(1500, New FileInfo(Path.Combine(Folder, "data.bin")).Length)
        Assert.Empty(Directory.GetFiles(Folder, "data.bin.0*"))
    End Sub

    <Fact>
    Public Sub AFailedJobEndsWithItsErrorMessage()
        WriteFile("data.bin", 1500)
        Dim messages As New List(Of String)
        Dim job As SplitMerge = NewJob("data.bin")
        AddHandler job.FileSplitCompleted, Sub(message) messages.Add(message)
        AddHandler job.FileMergeCompleted, Sub(message) messages.Add(message)

        ' There are three failures: File.Create into a missing folder, a zero ChunkSize rejected
        ' before any file opens, and a first piece that does not exist, whose size cannot be read.
        job.OutputPath = Path.Combine(Folder, "missing")
        job.SplitFile()
        job.OutputPath = Folder
        job.ChunkSize = 0
        job.SplitFile()
        job.FileName = Path.Combine(Folder, "none.001")
        job.MergeFile()

        Assert.Equal(3, messages.Count)
        Assert.All(messages, Sub(message) Assert.NotEqual("", message))
        Assert.Empty(Directory.GetFiles(Folder, "data.bin.0*"))
    End Sub
End Class
