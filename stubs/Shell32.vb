' Stand-in for Shell32, the Windows shell's COM library, which molZip uses to zip and unzip.
' Only the members molZip calls are here; the zip work is done with System.IO.Compression.
Imports System.IO
Imports System.IO.Compression

Namespace Global.Shell32
    Public Class Shell
        ''' <summary>
        ''' Gives the folder at a path: a directory, or a zip file seen as a folder.
        ''' </summary>
        Public Function [NameSpace](ByVal vDir As Object) As Folder
            Return New Folder(CStr(vDir))
        End Function
    End Class

    Public Class Folder
        Private sPath As String
        Friend Sub New(ByVal sFolder As String)
            sPath = sFolder
        End Sub
        Public Function Items() As FolderItems
            Return New FolderItems(sPath)
        End Function
        ''' <summary>
        ''' A zip's items are extracted into this directory, overwriting; a file path is added to
        ''' this zip.
        ''' </summary>
        Public Sub CopyHere(ByVal vItem As Object)
            If TypeOf vItem Is FolderItems Then
                Using zip As ZipArchive = System.IO.Compression.ZipFile.OpenRead(CType(vItem, FolderItems).Path)
                    For Each entry As ZipArchiveEntry In zip.Entries
                        entry.ExtractToFile(System.IO.Path.Combine(sPath, entry.FullName), True)
                    Next
                End Using
            Else
                Using zip As ZipArchive = System.IO.Compression.ZipFile.Open(sPath, ZipArchiveMode.Update)
                    zip.CreateEntryFromFile(vItem, System.IO.Path.GetFileName(vItem))
                End Using
            End If
        End Sub
    End Class

    Public Class FolderItems
        Friend Path As String
        Friend Sub New(ByVal sFolder As String)
            Path = sFolder
        End Sub
    End Class
End Namespace
