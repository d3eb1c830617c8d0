Imports Shell32 ' Add reference Shell32.dll as sub project does not allow this
Imports System.IO
''' <summary>
''' Builds and extracts ZIP archives through the Windows Shell's folder view of archive files.
''' ZipFile writes a fixed header file, then has the Shell copy the input into it, while UnZipFile
''' copies the archive's items into a destination directory.
''' </summary>
Module molZip
    Sub CreateZipFile(ByVal Filename As String)
        Dim Header As String
        Dim EncodedText As New System.Text.ASCIIEncoding
        Header = Chr(&H50) & Chr(&H4B) & Chr(&H5) & Chr(&H6)
        Header = Header.PadRight(22, Chr(0))
        ' Append is False, so any existing file at Filename is replaced.
        My.Computer.FileSystem.WriteAllBytes(Filename, EncodedText.GetBytes(Header), False)
    End Sub
    Public Sub ZipFile(ByVal Input As String, ByVal Filename As String)
        Dim Shl As Shell
        Shl = New Shell
        ' The archive file must exist before NameSpace can open it as a folder.
        CreateZipFile(Filename)
        Shl.NameSpace(Filename).CopyHere(Input)
    End Sub
    Public Sub UnZipFile(ByVal FileName As String, ByVal Destination As String)
        ' The destination is created first so NameSpace has a folder to copy into.
        If Directory.Exists(Destination) = False Then
            Directory.CreateDirectory(Destination)
        End If
        Dim Source As Shell32.Folder
        Dim sc As New Shell32.Shell
        Source = sc.NameSpace(FileName)
        Dim tmp As Shell32.Folder
        tmp = sc.NameSpace(Destination)
        tmp.CopyHere(Source.Items)
    End Sub
End Module
