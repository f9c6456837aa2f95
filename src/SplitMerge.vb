Imports System.IO

' Splits a file into numbered pieces (name.001, name.002, ...) and merges such pieces back. frmMain
' runs SplitFile and MergeFile on a background thread; the events are raised on that thread.
Public Class SplitMerge

    Private Const BufferSize As Integer = 1024 * 1024

    ' Each carries an increment in percent; over a job they add up to 100.
    Public Event UpdateProgress(ByVal Progress As Double)
    Public Event FileSplitCompleted(ByVal ErrorMessage As String)
    Public Event FileMergeCompleted(ByVal ErrorMessage As String)

    Public Property FileName As String
    Public Property OutputPath As String
    Public Property ChunkSize As Long
    Public Property DeleteFileAfterSplit As Boolean
    Public Property DeleteFilesAfterMerge As Boolean

    Public Function FileSize(ByVal path As String) As Long
        Return New FileInfo(path).Length
    End Function

    ' Writes FileName into OutputPath as pieces of ChunkSize bytes, the last holding the rest.
    Public Sub SplitFile()
        Dim message As String = ""
        Try
            If ChunkSize <= 0 Then
                Throw New ArgumentOutOfRangeException("ChunkSize", ChunkSize, "The size of a piece must be above 0.")
            End If
            Dim total As Long = FileSize(FileName)
            Dim pieceBase As String = Path.Combine(OutputPath, Path.GetFileName(FileName))
            Using source As FileStream = File.OpenRead(FileName)
                Dim number As Integer = 0
                Do
                    number += 1
                    Using piece As FileStream = File.Create(PieceName(pieceBase, number))
                        Copy(source, piece, ChunkSize, total)
                    End Using
                Loop While source.Position < total
            End Using
            If DeleteFileAfterSplit Then
                File.Delete(FileName)
            End If
        Catch ex As Exception
            message = ex.Message
        End Try
        RaiseEvent FileSplitCompleted(message)
    End Sub

    ' Joins FileName, the first piece, and the pieces numbered on from it up to the first missing
    ' number, into OutputPath, under FileName's name without ".001".
    Public Sub MergeFile()
        Dim message As String = ""
        Try
            Dim pieceBase As String = Path.ChangeExtension(FileName, Nothing)
            Dim pieces As New List(Of String) From {FileName}
            Do While File.Exists(PieceName(pieceBase, pieces.Count + 1))
                pieces.Add(PieceName(pieceBase, pieces.Count + 1))
            Loop
            Dim total As Long = pieces.Sum(Function(piece) FileSize(piece))
            Using target As FileStream = File.Create(Path.Combine(OutputPath, Path.GetFileName(pieceBase)))
                For Each piece As String In pieces
                    Using source As FileStream = File.OpenRead(piece)
                        Copy(source, target, source.Length, total)
                    End Using
                Next
            End Using
            If DeleteFilesAfterMerge Then
                pieces.ForEach(AddressOf File.Delete)
            End If
        Catch ex As Exception
            message = ex.Message
        End Try
        RaiseEvent FileMergeCompleted(message)
    End Sub

    Private Function PieceName(ByVal pieceBase As String, ByVal number As Integer) As String
        Return pieceBase & "." & number.ToString("000")
    End Function

    ' Copies count bytes through a buffer and reports each block as its share of total.
    Private Sub Copy(ByVal source As Stream, ByVal target As Stream, ByVal count As Long, ByVal total As Long)
        Dim buffer(BufferSize - 1) As Byte
        Do While count > 0
            Dim read As Integer = source.Read(buffer, 0, CInt(Math.Min(BufferSize, count)))
            If read = 0 Then
                Exit Do
            End If
            target.Write(buffer, 0, read)
            count -= read
            RaiseEvent UpdateProgress(read * 100.0 / total)
        Loop
    End Sub

End Class
