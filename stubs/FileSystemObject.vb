' Stand-in for Scripting.FileSystemObject, the Windows scripting runtime that frmConvert's Open
' creates by its ProgId. Only what Open calls is here: OpenTextFile for reading, ReadAll and Close.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

<ProgId("Scripting.FileSystemObject")> _
Public Class FileSystemObject
    ''' <summary>
    ''' Open passes Format -2, which reads in the system's default encoding.
    ''' </summary>
    Public Function OpenTextFile(ByVal FileName As String, Optional ByVal IOMode As Integer = 1, Optional ByVal Create As Boolean = False, Optional ByVal Format As Integer = 0) As TextStream
        Return New TextStream(New StreamReader(FileName, Encoding.Default))
    End Function
End Class

Public Class TextStream
    Private reader As StreamReader
    Friend Sub New(ByVal sr As StreamReader)
        reader = sr
    End Sub
    Public Function ReadAll() As String
        ReadAll = reader.ReadToEnd()
    End Function
    Public Sub Close()
        reader.Close()
    End Sub
End Class
