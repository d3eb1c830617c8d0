' Keeps the main window's position, size, maximized state, splitter position, an IsVB6 flag and a
' date text, and persists them in config.xml beside the executable. Callers construct it, call
' loadConfig to fill the fields, read or change the properties, then call saveConfig to write them
' back. saveConfig reloads the existing file, so that file must exist first.
Imports System.IO

Public Class clsConfig
    Dim sPath As String
    Dim bolVB6 As Boolean
    Dim intTop As Integer
    Dim intLeft As Integer
    Dim intWidth As Integer
    Dim intHeight As Integer
    Dim bolState As Boolean
    Dim intSpliter As Integer
    Dim DBUpdate As String

    ''' <summary>
    ''' Builds the path from the startup folder and adds a backslash only when it is missing, so
    ''' C:\App and C:\App\ both give C:\App\config.xml.
    ''' </summary>
    Public Sub New()
        sPath = Application.StartupPath
        If Not sPath.EndsWith("\") Then sPath &= "\"
        sPath &= "config.xml"
    End Sub

    Public Property IsVB6() As Boolean
        Get
            Return bolVB6
        End Get
        Set(ByVal value As Boolean)
            bolVB6 = value
        End Set
    End Property
    Public Property App_Splitter() As Integer
        Get
            Return intSpliter
        End Get
        Set(ByVal value As Integer)
            intSpliter = value
        End Set
    End Property

    Public Property App_Maximize() As Boolean
        Get
            Return bolState
        End Get
        Set(ByVal value As Boolean)
            bolState = value
        End Set
    End Property

    Public Property App_Top() As Integer
        Get
            Return intTop
        End Get
        Set(ByVal value As Integer)
            intTop = value
        End Set
    End Property
    Public Property App_Left() As Integer
        Get
            Return intLeft
        End Get
        Set(ByVal value As Integer)
            intLeft = value
        End Set
    End Property
    Public Property App_Width() As Integer
        Get
            Return intWidth
        End Get
        Set(ByVal value As Integer)
            intWidth = value
        End Set
    End Property
    Public Property App_Height() As Integer
        Get
            Return intHeight
        End Get
        Set(ByVal value As Integer)
            intHeight = value
        End Set
    End Property

    Public Property DB_Update() As String
        Get
            Return DBUpdate
        End Get
        Set(ByVal value As String)
            DBUpdate = value
        End Set
    End Property

    ''' <summary>
    ''' Reads each element by name from the root. Any exception (missing file, malformed XML, absent
    ''' element, unconvertible text) goes to Catch, which overwrites the file with defaults and
    ''' loads it again.
    ''' </summary>
    Public Sub loadConfig()
        ' Declared as Object so member calls bind late and InnerText strings convert on
        ' assignment, such as "700" to 700 and "false" to False.
        Dim objdoc As Object = New System.Xml.XmlDocument
        Dim sw As Object
        Try
            objdoc.Load(sPath)
            DBUpdate = objdoc.DocumentElement("dbUpdate").InnerText
            intTop = objdoc.DocumentElement("top").InnerText
            intLeft = objdoc.DocumentElement("left").InnerText
            intWidth = objdoc.DocumentElement("width").InnerText
            intHeight = objdoc.DocumentElement("height").InnerText
            bolState = objdoc.DocumentElement("maximize").InnerText
            intSpliter = objdoc.DocumentElement("spliter").InnerText
            bolVB6 = objdoc.DocumentElement("isVB").InnerText
        Catch
            sw = New StreamWriter(sPath)
            sw.WriteLine("<?xml version='1.0' encoding='utf-8'?>")
            sw.WriteLine("<config>")
            ' Writes the date as day/month/year without zero padding, so day 5 of month 3 starts
            ' "5/3/".
            sw.WriteLine("  <dbUpdate>" & Now.Day & "/" & Now.Month & "/" & Now.Year & "</dbUpdate>")
            sw.WriteLine("  <width>700</width>")
            sw.WriteLine("  <height>600</height>")
            sw.WriteLine("  <top>100</top>")
            sw.WriteLine("  <left>100</left>")
            sw.WriteLine("  <maximize>false</maximize>")
            sw.WriteLine("  <spliter>200</spliter>")
            sw.WriteLine("  <isVB>false</isVB>")
            sw.WriteLine("</config>")
            sw.Close()

            ' Reading back the file just written keeps the fields equal to the defaults on disk;
            ' an error here is not caught and reaches the caller.
            objdoc.Load(sPath)
            DBUpdate = objdoc.DocumentElement("dbUpdate").InnerText
            intTop = objdoc.DocumentElement("top").InnerText
            intLeft = objdoc.DocumentElement("left").InnerText
            intWidth = objdoc.DocumentElement("width").InnerText
            intHeight = objdoc.DocumentElement("height").InnerText
            bolState = objdoc.DocumentElement("maximize").InnerText
            intSpliter = objdoc.DocumentElement("spliter").InnerText
            bolVB6 = objdoc.DocumentElement("isVB").InnerText
        End Try
    End Sub

    ''' <summary>
    ''' Edits the loaded document in place, so other content survives. It throws if the file or any
    ''' named element is missing.
    ''' </summary>
    Public Sub saveConfig()
        Dim objdoc As Object = New System.Xml.XmlDocument
        objdoc.Load(sPath)

        ' An empty value keeps the stored date; Nothing also equals "" in VB, so an unset value is
        ' skipped too.
        If DBUpdate <> "" Then _
            objdoc.DocumentElement("dbUpdate").InnerText = DBUpdate
        objdoc.DocumentElement("top").InnerText = intTop
        objdoc.DocumentElement("left").InnerText = intLeft
        objdoc.DocumentElement("width").InnerText = intWidth
        objdoc.DocumentElement("height").InnerText = intHeight
        ' The Boolean is stored as True or False text, which loadConfig converts back.
        objdoc.DocumentElement("maximize").InnerText = bolState
        objdoc.DocumentElement("spliter").InnerText = intSpliter
        objdoc.DocumentElement("isVB").InnerText = bolVB6

        objdoc.Save(sPath)
    End Sub
End Class
