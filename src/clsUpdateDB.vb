' Downloads an archive from the configured update address into the program's startup folder, then
' passes it to the extraction routine with that folder as the destination. The constructor makes
' sure the folder path ends in a backslash, so file names can be appended directly.
Imports System.Windows.Forms
Public Class clsUpdateDB
    Private appPath As String
    Sub New()
        appPath = Application.StartupPath
        If (appPath.EndsWith("\") = False) Then
            appPath = appPath + "\"
        End If
    End Sub
    Function downloadFile() As Boolean
        ' The library's archive is saved beside the program and unzipped there, over the old files.
        Dim sZip As String = appPath & "lisplib.zip"
        Try
            Dim client As New System.Net.WebClient
            client.DownloadFile(My.Settings.UpdateURL, sZip)
            ExtractZipFile(sZip, appPath)
        Catch ex As Exception
            ' Any failure while downloading or extracting is swallowed and reported only as False.
            Return False
        End Try
        Return True
    End Function
    Private Shared Sub ExtractZipFile(ByVal zipFileName As String, ByVal destination As String)
        UnZipFile(zipFileName, destination)
    End Sub

End Class
