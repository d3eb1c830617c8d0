Imports System.Reflection

''' <summary>
''' Works on frmMain's default instance, whose Load reads ham.xml, nhom.xml and vidu.xml from the
''' program folder.
''' </summary>
Public Class LibTests
    Implements IDisposable

    Private f As frmMain

    Public Sub New()
        ' Each test starts from the library as shipped, kept aside before any test saves over it.
        For Each sName As String In New String() {"ham.xml", "nhom.xml", "vidu.xml"}
            Dim sFile As String = Path.Combine(Application.StartupPath, sName)
            ' The first run copies each file to .shipped; later runs copy it back, so files saved
            ' by J6 and J7 never reach another test.
            If File.Exists(sFile & ".shipped") Then File.Copy(sFile & ".shipped", sFile, True) Else File.Copy(sFile, sFile & ".shipped")
        Next
        ' After Close, the next My.Forms access makes a new form, which J6 relies on to reload
        ' from disk.
        f = Global.LispTool.My.MyProject.Forms.frmMain
        f.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closing runs frmMain_FormClosed, which writes config.xml.
        f.Close()
    End Sub

    ''' <summary>
    ''' Nodes.Find matches keys in all levels; LoadTree keys only function nodes, by name, and adds
    ''' group nodes with no key, so a group name never matches.
    ''' </summary>
    Private Function Node(ByVal sName As String) As TreeNode
        Dim nodes As TreeNode() = f.tvHam.Nodes.Find(sName, True)
        If nodes.Length = 0 Then Return Nothing
        Return nodes(0)
    End Function

    Private Sub Choose(ByVal sName As String)
        ' Setting SelectedNode raises AfterSelect, so a function's node fills the fields and sets
        ' the name btnDel and btnEditVD act on.
        f.tvHam.SelectedNode = Node(sName)
    End Sub

    <Fact>
    Public Sub J2_TreeAndPage_AndRelatedLinkShowsThatFunction()
        Assert.Equal(3, f.tvHam.Nodes.Count)
        Assert.Equal("Danh sách", Node("car").Parent.Text)
        Assert.Equal(3, Node("car").Parent.Nodes.Count)
        ' ShowHam returns the page it gives the browser, so the HTML is checked directly; text is
        ' HTML-encoded, so the expected description is encoded the same way.
        Dim sPage As String = f.ShowHam("car")
        Assert.Contains(System.Net.WebUtility.HtmlEncode("Trả về phần tử đầu tiên của danh sách."), sPage)
        Assert.Contains("(<font class=k>setq</font> lst", sPage)
        ' A line starting with ; becomes a comment after a <br>, and the next assertion shows a
        ' trailing comment right after code on the same line.
        Assert.Contains("<br><font class=c>; L", sPage)
        Assert.Contains("<br>(<font class=k>car</font> lst)<font class=c>; tr", sPage)
        ' Each related function becomes a #name anchor on its own line.
        Assert.Contains("<a href=""#cdr"">cdr</a><br><a href=""#nth"">nth</a><br>", sPage)
        ' Only the fragment #nth matters to the handler: it cancels the navigation and selects
        ' nth, whose parameters then fill txtThamSo.
        Dim link As New WebBrowserNavigatingEventArgs(New Uri("about:blank#nth"), "")
        GetType(frmMain).GetMethod("WebBrowser1_Navigating", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {f.WebBrowser1, link})
        Assert.True(link.Cancel)
        Assert.Equal("nth", f.tvHam.SelectedNode.Text)
        Assert.Equal("(nth n list)", f.txtThamSo.Text)
    End Sub

    <Fact>
    Public Sub J3_AddRecordsTheUser_AndRefusesANameAlreadyThere()
        ' Counting example rows first shows one row is added on success and that a refused add
        ' deletes the row it made.
        Dim nVidu As Integer = f.objLib.Table_Vidu.Rows.Count
        ' txtUser is stored with the function, read back below as column 8 of Table_Ham.
        f.txtUser.Text = "tester"
        f.txtTenHam.Text = "cadr"
        f.txtMoTa.Text = "Phần tử thứ hai."
        f.txtViDu.Text = "(cadr lst)"
        f.btnAdd.PerformClick()
        ' btnAdd reloads the tree and selects the new name, which lands under cboNhom's selected
        ' group, Danh sách, as cboNhom is left unset here.
        Assert.Equal("cadr", f.tvHam.SelectedNode.Text)
        Assert.Equal("Danh sách", f.tvHam.SelectedNode.Parent.Text)
        Assert.Equal("tester", f.objLib.Table_Ham.Select("TenHam='cadr'")(0)(8))
        Assert.Equal(nVidu + 1, f.objLib.Table_Vidu.Rows.Count)
        Assert.Contains("<font class=k>cadr</font>", f.ShowHam("cadr"))

        ' AddHam refuses the second car, so a message box opens and the timer closes it; the
        ' example row made for it is deleted, keeping the count at one more.
        Dim t As Timer = CloseMessageBoxSoon(f)
        f.txtTenHam.Text = "car"
        f.btnAdd.PerformClick()
        t.Stop()
        Assert.Equal(nVidu + 1, f.objLib.Table_Vidu.Rows.Count)
        Assert.Single(f.objLib.Table_Ham.Select("TenHam='car'"))
    End Sub

    <Fact>
    Public Sub J4_DeleteKeepsASharedExample_UntilItsLastUserGoes()
        ' In the shipped data car and cdr share example V00001: deleting car keeps it, and
        ' deleting cdr, its last user, removes it.
        Choose("car")
        f.btnDel.PerformClick()
        Assert.Null(Node("car"))
        Assert.Single(f.objLib.Table_Vidu.Select("MaVD='V00001'"))
        Choose("cdr")
        f.btnDel.PerformClick()
        Assert.Empty(f.objLib.Table_Vidu.Select("MaVD='V00001'"))
        ' With car and cdr gone, only nth is left in their group.
        Assert.Equal(1, Node("nth").Parent.Nodes.Count)
    End Sub

    <Fact>
    Public Sub J5_EditExampleReplacesIt()
        Choose("nth")
        f.txtViDu.Text = "(nth 0 lst) ; đầu tiên"
        f.btnEditVD.PerformClick()
        ' The edit replaces NoiDung in place under the same MaVD, and Assert.Single rules out an
        ' added copy.
        Assert.Equal("(nth 0 lst) ; đầu tiên", f.objLib.Table_Vidu.Select("MaVD='V00002'")(0)("NoiDung"))
        Assert.Single(f.objLib.Table_Vidu.Select("MaVD='V00002'"))
        Assert.Contains("(<font class=k>nth</font> 0 lst)<font class=c>;", f.ShowHam("nth"))
    End Sub

    <Fact>
    Public Sub J6_SavedLibraryLoadsBackTheSame()
        ' A delete, an edit with a CRLF break and a save, then a reload, show the XML keeps every
        ' value, the row order and the line break.
        Choose("strcat")
        f.btnDel.PerformClick()
        Choose("nth")
        f.txtViDu.Text = "(nth 2 lst)" & vbCrLf & "; cuối"
        f.btnEditVD.PerformClick()
        f.btnSave.PerformClick()
        Dim sHam As String = RowsOf(f.objLib.Table_Ham)
        Dim sVidu As String = RowsOf(f.objLib.Table_Vidu)
        ' Close disposes the default instance, so the next access makes a new frmMain whose Load
        ' reads the saved files.
        f.Close()
        f = Global.LispTool.My.MyProject.Forms.frmMain
        f.Show()
        Assert.Null(Node("strcat"))
        Assert.Equal(sHam, RowsOf(f.objLib.Table_Ham))
        Assert.Equal(sVidu, RowsOf(f.objLib.Table_Vidu))
        ' The ; line after the CRLF still shows as its own comment line, so the break survived the
        ' save.
        Assert.Contains("<br><font class=c>; cu", f.ShowHam("nth"))
    End Sub

    Private Function RowsOf(ByVal dt As DataTable) As String
        Dim s As String = ""
        ' Select with an empty filter and sort keeps table order and, unlike Rows, leaves out rows
        ' marked deleted; ItemArray joins each row into one comparable line.
        For Each r As DataRow In dt.Select("", "")
            s &= String.Join("|", r.ItemArray) & vbLf
        Next
        Return s
    End Function

    <Fact>
    Public Sub J7_UpdateBringsBackADeletedFunction_AndKeepsTheDay()
        ' The stand-in serves the library as shipped, from a folder apart from the program's files.
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "lisplib")
        Directory.CreateDirectory(sDir)
        For Each sName As String In New String() {"ham.xml", "nhom.xml", "vidu.xml"}
            ' Copied from the program folder, which the constructor has just restored to the
            ' shipped files.
            File.Copy(Path.Combine(Application.StartupPath, sName), Path.Combine(sDir, sName), True)
        Next
        Dim url As New Uri(Global.LispTool.My.MySettings.Default.UpdateURL)
        ' The first argument is the scheme, host and port of UpdateURL plus /, as an HttpListener
        ' prefix must end in a slash; the second is the folder to zip.
        Dim info As New ProcessStartInfo(Path.Combine(Application.StartupPath, "UpdateServer.exe"), url.GetLeftPart(UriPartial.Authority) & "/ " & sDir)
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        Dim server As Process = Process.Start(info)
        Try
            ' The server writes one line after Start, so reading it waits until the listener takes
            ' requests.
            server.StandardOutput.ReadLine()
            Choose("car")
            f.btnDel.PerformClick()
            f.btnSave.PerformClick()
            ' An old date shows that btnUpdate writes today's day/month/year.
            f.objConfig.DB_Update = "1/1/2000"
            Dim t As Timer = CloseMessageBoxSoon(f)
            f.btnUpdate.PerformClick()
            t.Stop()
            Assert.NotNull(Node("car"))
            ' Closing saves objConfig, DB_Update included, to config.xml, which a new clsConfig
            ' reads back.
            f.Close()
            Dim conf As New clsConfig
            conf.loadConfig()
            ' The parts are joined without zero padding, so the expected text is built the same
            ' way.
            Assert.Equal(Now.Day & "/" & Now.Month & "/" & Now.Year, conf.DB_Update)
        Finally
            ' Kill in Finally stops the server even when an assertion fails, so none outlives the
            ' test.
            server.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub J7_NoServer_DownloadFails_AndTheLibraryStays()
        Dim sFile As String = Path.Combine(Application.StartupPath, "ham.xml")
        Dim before As Byte() = File.ReadAllBytes(sFile)
        ' No server is running, so downloadFile returns False and ham.xml keeps its bytes.
        Assert.False(New clsUpdateDB().downloadFile())
        Assert.Equal(before, File.ReadAllBytes(sFile))
    End Sub

    <Fact>
    Public Sub IDEFormat_CommentsStringsAndLinks()
        Dim objIDE As New clsIDEFormat
        ' A ; inside a string is not a comment, so no comment markup appears.
        Assert.DoesNotContain("class=c", objIDE.HtmlCode("(princ "";"")"))
        Assert.Equal("<font class=c>; (car a)</font><br>", objIDE.HtmlCode("; (car a)"))
        Assert.Contains("&quot;abc;d&quot;)<font class=c>; x</font>", objIDE.HtmlCode("(setq s ""abc;d"") ; x"))
        ' Code after a string that holds ; is still coloured.
        Assert.Contains("&quot;) (<font class=k>car</font> a)", objIDE.HtmlCode("(princ "";"") (car a)"))
        ' HtmlFormat encodes < and > and ends each line with <br>.
        Assert.Equal("a&lt;b&gt;<br>", objIDE.HtmlFormat("a<b>", False))
        ' With links on, a plain line becomes a #name anchor, and lines starting ?id= or ?f=
        ' become links to download/file.php and viewtopic.php.
        Dim sLinks As String = objIDE.HtmlFormat("car" & vbCrLf & "?id=5" & vbCrLf & "?f=2", True)
        Assert.Contains("href=""#car"">car</a>", sLinks)
        Assert.Contains("/download/file.php?id=5"">", sLinks)
        Assert.Contains("/viewtopic.php?f=2"">", sLinks)
    End Sub
End Class
