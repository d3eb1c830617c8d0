' Stand-in for Scripting.FileSystemObject, the Windows scripting runtime that frmConvert's Open
' creates by its ProgId. Only what Open calls is here: OpenTextFile for reading, and ReadAll.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

<ProgId("Scripting.FileSystemObject")> _
Public Class FileSystemObject
    ''' <summary>
    ''' Format -2 reads in the system's default encoding, -1 in Unicode and 0 in ASCII.
    ''' </summary>
    Public Function OpenTextFile(ByVal FileName As String, Optional ByVal IOMode As Integer = 1, Optional ByVal Create As Boolean = False, Optional ByVal Format As Integer = 0) As TextStream
        Dim enc As Encoding = Encoding.Default
        If Format = -1 Then enc = Encoding.Unicode
        If Format = 0 Then enc = Encoding.ASCII
        Return New TextStream(New StreamReader(FileName, enc))
    End Function
End Class

Public Class TextStream
    Private reader As StreamReader
    Friend Sub New(ByVal sr As StreamReader)
        reader = sr
    End Sub
    Public Function ReadAll() As String
        ReadAll = reader.ReadToEnd()
        reader.Close()
    End Function
End Class
