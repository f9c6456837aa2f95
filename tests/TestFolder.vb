' A new folder for each test, deleted after it.
Public MustInherit Class TestFolder
    Implements IDisposable

    Protected ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName

    Protected Function WriteFile(ByVal name As String, ByVal length As Integer) As Byte()
        Dim content(length - 1) As Byte
        ' Seeding with the length makes the bytes the same on every run for a given length, so two
        ' files of equal length get equal content.
        Call New Random(length).NextBytes(content)
        File.WriteAllBytes(Path.Combine(Folder, name), content)
        Return content
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Folder, True)
    End Sub
End Class
