' Stand-in for the Windows Scripting Runtime's FileSystemObject, a COM class that does not
' exist here: CreateObject("Scripting.FileSystemObject") finds this class by its ProgId.
' It holds only the members that btnFile_Click calls and does the work through System.IO.
Namespace Scripting

    <System.Runtime.InteropServices.ProgId("Scripting.FileSystemObject")>
    Public Class FileSystemObject
        Public Function GetFolder(ByVal FolderPath As String) As Folder
            Return New Folder(FolderPath)
        End Function
    End Class

    Public Class Folder
        Private ReadOnly FolderFiles As New System.Collections.Generic.List(Of File)

        Public Sub New(ByVal FolderPath As String)
            For Each FilePath As String In System.IO.Directory.GetFiles(FolderPath)
                FolderFiles.Add(New File(FilePath))
            Next
        End Sub

        Public ReadOnly Property Files() As System.Collections.Generic.List(Of File)
            Get
                Return FolderFiles
            End Get
        End Property
    End Class

    Public Class File
        Private ReadOnly Info As System.IO.FileInfo

        Public Sub New(ByVal FilePath As String)
            Info = New System.IO.FileInfo(FilePath)
        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return Info.Name
            End Get
        End Property

        Public ReadOnly Property DateCreated() As Date
            Get
                Return Info.CreationTime
            End Get
        End Property

        ' Renames the file, or moves it when the destination is in another folder.
        Public Sub Move(ByVal Destination As String)
            Info.MoveTo(Destination)
        End Sub
    End Class
End Namespace
