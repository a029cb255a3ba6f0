' Stand-in for the members of My.Computer.FileSystem that the program calls. Under Mono,
' My.Computer.FileSystem.DeleteFile(file, UIOption, RecycleOption) calls DeleteDirectory and
' throws, and FileIO.FileSystem.DeleteFile with SendToRecycleBin leaves the file in place, so no
' class or student could be deleted. There is no recycle bin here: DeleteFile deletes the file.
' GetFiles patterns match case-sensitively under Mono; here they match as on Windows. Every
' member hands on to Microsoft.VisualBasic.FileIO.FileSystem.
Imports System.Collections.ObjectModel
Imports Microsoft.VisualBasic.FileIO

Namespace My

    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property FileSystem As New BestandsSysteem
    End Class

    Friend Class BestandsSysteem

        Public Property CurrentDirectory As String
            Get
                Return FileIO.FileSystem.CurrentDirectory
            End Get
            Set(ByVal value As String)
                FileIO.FileSystem.CurrentDirectory = value
            End Set
        End Property

        ''' <summary>
        ''' The patterns match without regard to case, as on Windows: the program asks for
        ''' "WinCard*.txt" and "*.Results", and moves a student to NAME.results.
        ''' </summary>
        Public Function GetFiles(ByVal directory As String, ByVal searchType As SearchOption, ByVal ParamArray wildcards() As String) As ReadOnlyCollection(Of String)
            Return New ReadOnlyCollection(Of String)(FileIO.FileSystem.GetFiles(directory, searchType).Where(
                Function(bestand) wildcards.Any(Function(patroon) UCase(IO.Path.GetFileName(bestand)) Like UCase(patroon))).ToList())
        End Function

        Public Function FileExists(ByVal file As String) As Boolean
            Return FileIO.FileSystem.FileExists(file)
        End Function

        Public Function ReadAllBytes(ByVal file As String) As Byte()
            Return FileIO.FileSystem.ReadAllBytes(file)
        End Function

        Public Sub DeleteFile(ByVal file As String, ByVal showUI As UIOption, ByVal recycle As RecycleOption)
            FileIO.FileSystem.DeleteFile(file)
        End Sub

        Public Sub DeleteDirectory(ByVal directory As String, ByVal onDirectoryNotEmpty As DeleteDirectoryOption)
            FileIO.FileSystem.DeleteDirectory(directory, onDirectoryNotEmpty)
        End Sub

        Public Sub MoveFile(ByVal sourceFileName As String, ByVal destinationFileName As String, ByVal overwrite As Boolean)
            FileIO.FileSystem.MoveFile(sourceFileName, destinationFileName, overwrite)
        End Sub

        Public Sub CopyFile(ByVal sourceFileName As String, ByVal destinationFileName As String)
            FileIO.FileSystem.CopyFile(sourceFileName, destinationFileName)
        End Sub

        Public Sub CreateDirectory(ByVal directory As String)
            FileIO.FileSystem.CreateDirectory(directory)
        End Sub

    End Class

End Namespace
