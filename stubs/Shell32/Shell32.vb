' Stand-in for Windows's shell COM library (Shell32), which can't be had off Windows.
' It holds only the members that BulkPicMe calls: Shell.NameSpace(folder) gives the Folder,
' Folder.Items.Item(name) the FolderItem2 of that file (Nothing where there is none), and its
' ExtendedProperty("Dimensions") gives "width x height" read from the picture file itself, or
' "" where the file is not a readable picture.
Imports System.Drawing

Namespace Shell32

    Public Class Shell
        Public Function [NameSpace](ByVal folder As Object) As Folder
            Return New Folder(CStr(folder))
        End Function
    End Class

    Public Class Folder
        Private ReadOnly folderPath As String

        Friend Sub New(ByVal folderPath As String)
            Me.folderPath = folderPath
        End Sub

        Public Function Items() As FolderItems
            Return New FolderItems(folderPath)
        End Function
    End Class

    Public Class FolderItems
        Private ReadOnly folderPath As String

        Friend Sub New(ByVal folderPath As String)
            Me.folderPath = folderPath
        End Sub

        Public Function Item(ByVal name As Object) As FolderItem2
            Dim filePath As String = System.IO.Path.Combine(folderPath, CStr(name))
            If Not System.IO.File.Exists(filePath) Then Return Nothing
            Return New FolderItem2(filePath)
        End Function
    End Class

    Public Class FolderItem2
        Private ReadOnly filePath As String

        Friend Sub New(ByVal filePath As String)
            Me.filePath = filePath
        End Sub

        Public Function ExtendedProperty(ByVal propertyName As String) As Object
            Try
                Using picture As Image = Image.FromFile(filePath)
                    Return picture.Width & " x " & picture.Height
                End Using
            Catch ex As Exception
                Return ""
            End Try
        End Function
    End Class

End Namespace
