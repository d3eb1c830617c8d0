Imports System.Windows.Forms
Public Class clsUpdateDB
    Private appPath As String
    Sub New()
        appPath = Application.StartupPath
        ' Ensure a trailing backslash so file names can be appended directly to the path.
        If (appPath.EndsWith("\") = False) Then
            appPath = appPath + "\"
        End If
    End Sub
    Function downloadFile() As Boolean

    End Function
    Private Shared Sub ExtractZipFile(ByVal zipFileName As String, ByVal destination As String)
    End Sub

End Class
