' Stand-in for Windows' COM library IWshRuntimeLibrary (Windows Script Host's FileSystemObject),
' which this machine can't have. It holds only the members the program calls, computed from the
' real file system.
Imports System.IO

Namespace IWshRuntimeLibrary

    Public Interface IFolder
        ReadOnly Property Path As String
        ReadOnly Property Size As Object
    End Interface

    Public Interface IFile
        ReadOnly Property Name As String
        ReadOnly Property ParentFolder As IFolder
        ReadOnly Property Type As String
        ReadOnly Property DateLastModified As Date
    End Interface

    Public Class FileSystemObjectClass
        Public Function GetFolder(ByVal folderPath As String) As IFolder
            Return New FolderItem(New DirectoryInfo(folderPath))
        End Function

        Public Function GetFile(ByVal filePath As String) As IFile
            Return New FileItem(New FileInfo(filePath))
        End Function
    End Class

    Friend Class FolderItem
        Implements IFolder
        Private ReadOnly info As DirectoryInfo

        Public Sub New(ByVal info As DirectoryInfo)
            If Not info.Exists Then Throw New DirectoryNotFoundException(info.FullName)
            Me.info = info
        End Sub

        Public ReadOnly Property Path As String Implements IFolder.Path
            Get
                Return info.FullName
            End Get
        End Property

        ''' <summary>Bytes of all files below the folder, subfolders included.</summary>
        Public ReadOnly Property Size As Object Implements IFolder.Size
            Get
                Dim total As Long = 0
                For Each f In info.GetFiles("*", SearchOption.AllDirectories)
                    total += f.Length
                Next
                Return total
            End Get
        End Property
    End Class

    Friend Class FileItem
        Implements IFile
        Private ReadOnly info As FileInfo

        Public Sub New(ByVal info As FileInfo)
            If Not info.Exists Then Throw New FileNotFoundException(info.FullName)
            Me.info = info
        End Sub

        Public ReadOnly Property Name As String Implements IFile.Name
            Get
                Return info.Name
            End Get
        End Property

        Public ReadOnly Property ParentFolder As IFolder Implements IFile.ParentFolder
            Get
                Return New FolderItem(info.Directory)
            End Get
        End Property

        ''' <summary>Windows' description of an unregistered type: "MP3 File", or "File" without an extension.</summary>
        Public ReadOnly Property Type As String Implements IFile.Type
            Get
                If info.Extension.Length < 2 Then Return "File"
                ' Unlike the real FileSystemObject, which reports the type name registered in
                ' Windows for an extension, this stub always builds the name from the extension,
                ' even for registered types.
                Return info.Extension.Substring(1).ToUpper & " File"
            End Get
        End Property

        Public ReadOnly Property DateLastModified As Date Implements IFile.DateLastModified
            Get
                Return info.LastWriteTime
            End Get
        End Property
    End Class

End Namespace
