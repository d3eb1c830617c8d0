' Stand-in for the CAD host that frmConvert's Test starts by the ProgId "AutoCAD.Application". It
' is not AutoCAD: it only takes the calls Test makes, and writes each command it is sent to
' standard output.
Imports System.Runtime.InteropServices

<ProgId("AutoCAD.Application")> _
Public Class AcadApplication
    Public Caption As String = "AutoCAD stand-in"
    Public Visible As Boolean
    Public WindowState As Integer
    Public ActiveDocument As New AcadDocument
End Class

Public Class AcadDocument
    Public Sub SendCommand(ByVal Command As String)
        Console.WriteLine(Command)
    End Sub
End Class
