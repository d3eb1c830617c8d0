' Stand-in for the library's update server. It listens on the localhost prefix given first on its
' command line and answers each GET with a zip, made then, of ham.xml, nhom.xml and vidu.xml of the
' folder given second.
Imports System.IO
Imports System.IO.Compression
Imports System.Net

Module UpdateServer
    Sub Main(ByVal args As String())
        Dim listener As New HttpListener
        listener.Prefixes.Add(args(0))
        listener.Start()
        Console.WriteLine("Update server on " & args(0) & " serving " & args(1))
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim ms As New MemoryStream
            Using zip As New ZipArchive(ms, ZipArchiveMode.Create, True)
                For Each sName As String In New String() {"ham.xml", "nhom.xml", "vidu.xml"}
                    zip.CreateEntryFromFile(Path.Combine(args(1), sName), sName)
                Next
            End Using
            context.Response.ContentType = "application/zip"
            context.Response.ContentLength64 = ms.Length
            context.Response.OutputStream.Write(ms.ToArray(), 0, CInt(ms.Length))
            context.Response.Close()
        Loop
    End Sub
End Module
