<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' All tests share frmMain's default instance and config.xml in the program folder; the assembly
''' attribute stops test classes running at once.
''' </summary>
Public Class MainTests

    <Fact>
    Public Sub J1_FirstRunWritesDefaults_AndClosingSavesWindow()
        Dim sFile As String = Path.Combine(Application.StartupPath, "config.xml")
        ' With config.xml gone, loadConfig takes the first-run path and writes defaults: width
        ' 700, splitter 200, not maximized.
        File.Delete(sFile)
        Dim conf As New clsConfig
        conf.loadConfig()
        Assert.True(File.Exists(sFile))
        Assert.Equal(700, conf.App_Width)
        Assert.Equal(200, conf.App_Splitter)
        Assert.False(conf.App_Maximize)

        Dim f As frmMain = Global.LispTool.My.MyProject.Forms.frmMain
        f.Show()
        ' Top is 100 because frmMain_Load copies App_Top from the defaults just written.
        Assert.Equal(100, f.Top)
        ' SetBounds takes left, top, width, height, so 120 and 130 are saved as App_Left and
        ' App_Top; the window is Normal, so FormClosed records them.
        f.SetBounds(120, 130, 640, 480)
        f.SplitContainer1.SplitterDistance = 150
        f.Close()
        conf = New clsConfig
        conf.loadConfig()
        Assert.Equal(130, conf.App_Top)
        Assert.Equal(120, conf.App_Left)
        Assert.Equal(640, conf.App_Width)
        Assert.Equal(480, conf.App_Height)
        Assert.Equal(150, conf.App_Splitter)
    End Sub

    <Fact>
    Public Sub J8_ConverterHidesMain_AndClosingBringsItBack()
        ' The converter's close is expected to delete this file, the one its Test button writes.
        Dim sLsp As String = Application.ExecutablePath & ".lsp"
        Dim f As frmMain = Global.LispTool.My.MyProject.Forms.frmMain
        f.Show()
        ' btnConvert hides the main window instead of closing it, so the converter can show it
        ' again.
        f.btnConvert.PerformClick()
        Assert.False(f.Visible)
        Assert.True(Global.LispTool.My.MyProject.Forms.frmConvert.Visible)
        File.WriteAllText(sLsp, "(princ)")
        ' Closing the default converter removes the .lsp file and shows frmMain again.
        Global.LispTool.My.MyProject.Forms.frmConvert.Close()
        Assert.False(File.Exists(sLsp))
        Assert.True(f.Visible)
        f.Close()
    End Sub

    <Fact>
    Public Sub J18_ZipThenUnzipGivesTheFileBack()
        Dim sDir As String = Path.Combine(Path.GetTempPath(), "ziptest")
        Directory.CreateDirectory(sDir)
        Dim sFile As String = Path.Combine(sDir, "a.lsp")
        File.WriteAllText(sFile, "(defun c:a () (princ))")
        Dim sZip As String = Path.Combine(sDir, "a.zip")
        ' The out folder does not exist yet; UnZipFile is expected to leave a.lsp in it.
        molZip.ZipFile(sFile, sZip)
        molZip.UnZipFile(sZip, Path.Combine(sDir, "out"))
        Assert.Equal("(defun c:a () (princ))", File.ReadAllText(Path.Combine(sDir, "out", "a.lsp")))
        ' A missing archive must throw rather than do nothing.
        Assert.ThrowsAny(Of Exception)(Sub() molZip.UnZipFile(Path.Combine(sDir, "none.zip"), Path.Combine(sDir, "out")))
        Directory.Delete(sDir, True)
    End Sub

    <Fact>
    Public Sub J19_EncryptThenDecrypt_WrongPasswordKeepsInput()
        Dim sPlain As String = Path.GetTempFileName()
        Dim sCrypt As String = sPlain & ".enc"
        Dim sBack As String = sPlain & ".dec"
        Dim data As Byte() = System.Text.Encoding.UTF8.GetBytes("(setq a ""abc"")")
        File.WriteAllBytes(sPlain, data)
        ' encryptFile deletes its input on success, and decryptFile deletes the encrypted file.
        Call New FileEncryption("secret").encryptFile(sPlain, sCrypt)
        Assert.False(File.Exists(sPlain))
        Assert.NotEqual(data, File.ReadAllBytes(sCrypt))
        ' A wrong password throws and leaves the encrypted file in place, so its data is not lost.
        Assert.ThrowsAny(Of Exception)(Sub() Call New FileEncryption("wrong").decryptFile(sCrypt, sBack))
        Assert.True(File.Exists(sCrypt))
        Call New FileEncryption("secret").decryptFile(sCrypt, sBack)
        Assert.Equal(data, File.ReadAllBytes(sBack))
        Assert.False(File.Exists(sCrypt))
        ' sPlain is gone, so encrypting it again throws.
        Assert.ThrowsAny(Of Exception)(Sub() Call New FileEncryption("secret").encryptFile(sPlain, sCrypt))
        ' Under a double-byte code page, the code of á does not fit in a byte; the key still works.
        Dim oldCulture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' Finally restores the culture so later tests keep their own.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("zh-CN")
        Try
            ' A key holding á round-trips sBack through sCrypt under zh-CN, and the bytes are
            ' checked after.
            Call New FileEncryption("máy").encryptFile(sBack, sCrypt)
            Call New FileEncryption("máy").decryptFile(sCrypt, sBack)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = oldCulture
        End Try
        Assert.Equal(data, File.ReadAllBytes(sBack))
        File.Delete(sBack)
    End Sub
End Class
