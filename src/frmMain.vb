Public Class frmMain

    Friend objConfig As clsConfig
    Friend objLib As clsVBLib
    ' The function shown in the fields, and its example.
    Dim sTenHam As String = ""
    Dim sMaViDu As String = ""

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The window opens where it was left; config.xml is written with defaults on the first run.
        objConfig = New clsConfig
        objConfig.loadConfig()
        Me.Top = objConfig.App_Top
        Me.Left = objConfig.App_Left
        Me.Width = objConfig.App_Width
        Me.Height = objConfig.App_Height
        If objConfig.App_Maximize Then Me.WindowState = FormWindowState.Maximized
        SplitContainer1.SplitterDistance = objConfig.App_Splitter

        objLib = New clsVBLib
        objLib.Ten_File_Ham = objLib.Path & "ham.xml"
        objLib.Ten_File_Nhom = objLib.Path & "nhom.xml"
        objLib.Ten_File_Vidu = objLib.Path & "vidu.xml"
        objLib.OpenDB()
        LoadTree()
    End Sub

    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' A maximized or minimized window keeps the size and place it had before.
        objConfig.App_Maximize = (Me.WindowState = FormWindowState.Maximized)
        If Me.WindowState = FormWindowState.Normal Then
            objConfig.App_Top = Me.Top
            objConfig.App_Left = Me.Left
            objConfig.App_Width = Me.Width
            objConfig.App_Height = Me.Height
        End If
        objConfig.App_Splitter = SplitContainer1.SplitterDistance
        objConfig.saveConfig()
    End Sub

    Private Sub btnConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConvert.Click
        ' frmConvert shows this window again when it closes.
        Me.Hide()
        frmConvert.Show()
    End Sub

    ''' <summary>
    ''' Fills the tree with the groups and their functions, and the group list with the groups.
    ''' </summary>
    Sub LoadTree()
        Dim nodeNhom As TreeNode = Nothing
        tvHam.Nodes.Clear()
        For Each r As DataRow In objLib.GetFuncNhom("", "TenNhom, TenHam").Rows
            If nodeNhom Is Nothing OrElse nodeNhom.Text <> r("TenNhom").ToString Then
                nodeNhom = tvHam.Nodes.Add(r("TenNhom").ToString)
            End If
            nodeNhom.Nodes.Add(r("TenHam").ToString, r("TenHam").ToString)
        Next
        tvHam.ExpandAll()
        cboNhom.DisplayMember = "TenNhom"
        cboNhom.ValueMember = "MaNhom"
        cboNhom.DataSource = objLib.Table_Nhom
    End Sub

    ''' <summary>
    ''' Builds the page of a function, gives it to the WebBrowser and fills the fields; returns the
    ''' page, or "" when the library has no such function.
    ''' </summary>
    Function ShowHam(ByVal TenHam As String) As String
        Dim objIDE As New clsIDEFormat
        Dim dt As DataTable = objLib.GetFuncVD("TenHam='" & Replace(TenHam, "'", "''") & "'", "")
        Dim s As String
        If dt.Rows.Count = 0 Then Return ""
        Dim r As DataRow = dt.Rows(0)
        sTenHam = TenHam
        sMaViDu = r("MaViDu").ToString
        txtTenHam.Text = TenHam
        cboNhom.SelectedValue = r("MaNhom").ToString
        Dim sMoTa As String = CrLf(r("MoTa"))
        txtMoTa.Text = sMoTa
        Dim sThamSo As String = CrLf(r("ThamSo"))
        txtThamSo.Text = sThamSo
        Dim sGhiChu As String = CrLf(r("GhiChu"))
        txtGhiChu.Text = sGhiChu
        Dim sHamLienQuan As String = CrLf(r("HamLienQuan"))
        txtHamLienQuan.Text = sHamLienQuan
        Dim sNoiDung As String = CrLf(r("NoiDung"))
        txtViDu.Text = sNoiDung

        s = "<b>" & System.Net.WebUtility.HtmlEncode(TenHam) & "</b><br><br>"
        s = s & "<b>Mô tả</b><br>" & objIDE.HtmlFormat(sMoTa, False)
        s = s & "<b>Tham số</b><br>" & objIDE.HtmlFormat(sThamSo, False)
        s = s & "<b>Ví dụ</b><br>" & objIDE.HtmlCode(sNoiDung)
        s = s & "<b>Ghi chú</b><br>" & objIDE.HtmlFormat(sGhiChu, False)
        s = s & "<b>Hàm liên quan</b><br>" & objIDE.HtmlFormat(sHamLienQuan, True)
        s = objIDE.HtmlHeader(s)
        WebBrowser1.DocumentText = s
        Return s
    End Function

    ''' <summary>
    ''' Line breaks may come back as a bare LF, from XML or a text box, but clsIDEFormat splits
    ''' lines on CRLF.
    ''' </summary>
    Private Function CrLf(ByVal value As Object) As String
        Return Replace(Replace(value.ToString, vbCrLf, vbLf), vbLf, vbCrLf)
    End Function

    ''' <summary>
    ''' Chooses a function in the tree, which shows it.
    ''' </summary>
    Sub SelectHam(ByVal TenHam As String)
        Dim nodes As TreeNode() = tvHam.Nodes.Find(TenHam, True)
        If nodes.Length > 0 Then tvHam.SelectedNode = nodes(0)
    End Sub

    Private Sub tvHam_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvHam.AfterSelect
        ' Only a function's node has a page; a group's node has none.
        If e.Node.Level = 1 Then ShowHam(e.Node.Text)
    End Sub

    Private Sub WebBrowser1_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles WebBrowser1.Navigating
        ' A related function's link, #name, shows that function; other links are followed.
        If e.Url.Fragment.Length > 1 Then
            e.Cancel = True
            SelectHam(Uri.UnescapeDataString(e.Url.Fragment.Substring(1)))
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' The example is added first for its id; when the name is refused, that last row goes again.
        Dim ID As String = objLib.AddVD(txtViDu.Text)
        If objLib.AddHam(txtTenHam.Text, cboNhom.SelectedValue, txtMoTa.Text, txtThamSo.Text, txtGhiChu.Text, txtHamLienQuan.Text, ID) Then
            LoadTree()
            SelectHam(txtTenHam.Text)
        Else
            objLib.Table_Vidu.Rows(objLib.Table_Vidu.Rows.Count - 1).Delete()
            MessageBox.Show("Hàm " & txtTenHam.Text & " đã có trong thư viện.", Me.Text)
        End If
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If sTenHam = "" Then Exit Sub
        objLib.DelHam("TenHam='" & Replace(sTenHam, "'", "''") & "'")
        sTenHam = ""
        WebBrowser1.DocumentText = ""
        LoadTree()
    End Sub

    Private Sub btnEditVD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditVD.Click
        If sTenHam = "" Then Exit Sub
        objLib.EditVD(sMaViDu, txtViDu.Text)
        ShowHam(sTenHam)
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim objUpdate As New clsUpdateDB
        If objUpdate.downloadFile() Then
            objLib.OpenDB()
            LoadTree()
            ' Kept in config.xml when the window closes, in the form clsConfig writes.
            objConfig.DB_Update = Now.Day & "/" & Now.Month & "/" & Now.Year
        Else
            MessageBox.Show("Không tải được thư viện.", Me.Text)
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        objLib.SaveDB()
    End Sub
End Class
