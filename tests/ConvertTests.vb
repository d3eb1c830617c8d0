Imports System.Reflection

''' <summary>
''' xUnit makes a new instance of this class for every test, so the constructor and Dispose wrap
''' each test with its own newly shown converter.
''' </summary>
Public Class ConvertTests
    Implements IDisposable

    ''' <summary>
    ''' A new converter instance rather than the My.Forms default, so text, options and selection
    ''' left by one test never reach the next.
    ''' </summary>
    Private f As New frmConvert

    Public Sub New()
        f.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closing the converter shows the main window, which is closed too.
        f.Close()
        Global.LispTool.My.MyProject.Forms.frmMain.Close()
    End Sub

    ' Raises one of the form's own event handlers, as leaving or typing in a box would.
    Private Sub Raise(ByVal sHandler As String, ByVal sender As Object, ByVal e As EventArgs)
        ' The handlers are private, so reflection finds them by name with the NonPublic and
        ' Instance flags; a renamed handler makes GetMethod return Nothing and the Invoke throw.
        GetType(frmConvert).GetMethod(sHandler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {sender, e})
    End Sub

    ''' <summary>
    ''' Selecting one character makes SelectionColor report that character's colour; this moves the
    ''' box's selection, so read colours only after the text is set.
    ''' </summary>
    Private Function ColorAt(ByVal rtb As RichTextBox, ByVal iPos As Integer) As Color
        rtb.Select(iPos, 1)
        Return rtb.SelectionColor
    End Function

    <Fact>
    Public Sub J9_SourceToHex_TCVN3AndUnicode_ColoursLispWords()
        ' Setting tb1's text alone fills tb2, so the conversion runs on each text change;
        ' ChrW(&HB8) comes out as \U+00E1 under the default table while ASCII passes unchanged.
        f.tb1.Text = "(princ ""ch" & ChrW(&HB8) & "o"")"
        Assert.Equal("(princ ""ch\U+00E1o"")", f.tb2.Text)
        ' Index 1 is the p of princ, a Lisp word coloured blue; index 9 is the h inside the quoted
        ' string, which is not.
        Assert.Equal(Color.Blue, ColorAt(f.tb1, 1))
        Assert.NotEqual(Color.Blue, ColorAt(f.tb1, 9))
        ' With BtnUni checked, U+00E0 and U+1EA1 come out as their own code points in four
        ' upper-case hex digits.
        f.BtnUni.Checked = True
        f.tb1.Text = "ch" & ChrW(&HE0) & "o " & ChrW(&H1EA1)
        Assert.Equal("ch\U+00E0o \U+1EA1", f.tb2.Text)
    End Sub

    <Fact>
    Public Sub J10_HexToSource_BothTables()
        ' The reverse direction under the default table: the same table J9 reads forwards turns
        ' \U+00E1 back into ChrW(&HB8).
        f.ltb.Text = "(princ ""\U+00E1\U+0110"")"
        Assert.Equal("(princ """ & ChrW(&HB8) & ChrW(&HA7) & """)", f.stb.Text)
        ' Checking BtnUni1 alone reconverts stb without retyping ltb, so changing the option
        ' reruns the conversion.
        f.BtnUni1.Checked = True
        Assert.Equal("(princ """ & ChrW(&HE1) & ChrW(&H110) & """)", f.stb.Text)
    End Sub

    <Fact>
    Public Sub J13_CopyAndAutoCopy_TakeTheActiveOutput()
        f.tb1.Text = ChrW(&HB8)
        ' On the first tab, Button1 copies that tab's output, tb2.
        f.Button1.PerformClick()
        Assert.Equal("\U+00E1", Clipboard.GetText())
        ' With CheckBox1 on, a change on the second tab copies its output with no click; \U+00E0
        ' maps back to ChrW(&HB5).
        f.CheckBox1.Checked = True
        f.TabControl1.SelectedIndex = 1
        f.ltb.Text = "\U+00E0"
        Assert.Equal(ChrW(&HB5).ToString, Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub J14_Brackets_ReportedInTheStatusBar()
        ' A typed bracket is reported in the status bar at once.
        Raise("tb1_KeyPress", f.tb1, New KeyPressEventArgs("("c))
        Assert.Equal("Dấu (", f.stt.Text)
        ' Two opening brackets against one closing one leave one ( over when tb1 loses focus.
        f.tb1.Text = "(setq a (car b)"
        Raise("tb1_LostFocus", f.tb1, EventArgs.Empty)
        Assert.Equal("Lisp thừa 1 dấu ( . Hãy kiểm tra lại !", f.stt.Text)
        ' The second tab has its own check, on ltb leaving focus: one opening bracket against two
        ' closing ones.
        f.ltb.Text = "(car b))"
        Raise("ltb_LostFocus", f.ltb, EventArgs.Empty)
        Assert.Equal("Lisp thừa 1 dấu ) . Hãy kiểm tra lại !", f.stt.Text)
        ' Balanced brackets put back the status bar's usual text.
        f.ltb.Text = "(car b)"
        Raise("ltb_LostFocus", f.ltb, EventArgs.Empty)
        Assert.Equal("Chương trình hỗ trợ lập trình Lisp - Nguyễn Văn A", f.stt.Text)
    End Sub

    <Fact>
    Public Sub J15_DoubleClickColoursTheOutput()
        f.tb1.Text = "(setq a (strcat ""x""))"
        ' Index 1 starts setq and index 9 starts strcat, both blue; index 6 is the variable a,
        ' which is not.
        Raise("tb2_MouseDoubleClick", f.tb2, New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
        Assert.Equal(Color.Blue, ColorAt(f.tb2, 1))
        Assert.Equal(Color.Blue, ColorAt(f.tb2, 9))
        Assert.NotEqual(Color.Blue, ColorAt(f.tb2, 6))
    End Sub

    <Fact>
    Public Sub J16_TestWritesTheLspAndSendsLoad()
        ' Test writes the converted text to the executable's path with .lsp appended.
        Dim sLsp As String = Application.ExecutablePath & ".lsp"
        Dim sw As New StringWriter
        Dim oldOut As TextWriter = Console.Out
        f.tb1.Text = "(alert """ & ChrW(&HB8) & """)"
        ' Console output goes to a StringWriter so the sent command can be read; Finally restores
        ' the old writer even when the click throws.
        Console.SetOut(sw)
        Try
            f.Button5.PerformClick()
        Finally
            Console.SetOut(oldOut)
        End Try
        ' The file begins with a newline before the converted text.
        Assert.Equal(Environment.NewLine & "(alert ""\U+00E1"")", File.ReadAllText(sLsp))
        ' The load command doubles each backslash of the path and ends with a space and a carriage
        ' return.
        Assert.Contains("(LOAD """ & sLsp.Replace("\", "\\") & """) " & vbCr, sw.ToString)
    End Sub

    <Fact>
    Public Sub J17_FindSelectsEachQuotedSpanInTurn()
        f.tb1.Text = "(princ ""ab"" ""c"")"
        ' The message box that shows the next start is closed as soon as it opens.
        Dim t As Timer = CloseMessageBoxSoon(f)
        ' A selection runs from an opening quote to just before its closing quote: start 7, length
        ' 3 covers the quote and ab; start 12, length 2 covers the quote and c.
        f.btnFind.PerformClick()
        Assert.Equal(7, f.tb1.SelectionStart)
        Assert.Equal(3, f.tb1.SelectionLength)
        f.btnFind.PerformClick()
        Assert.Equal(12, f.tb1.SelectionStart)
        Assert.Equal(2, f.tb1.SelectionLength)
        ' No quoted span is left: the click finds none, and the next one starts from the top.
        f.btnFind.PerformClick()
        f.btnFind.PerformClick()
        t.Stop()
        ' After a click that finds nothing, the search wraps, so the fourth click selects the
        ' first span again, at 7.
        Assert.Equal(7, f.tb1.SelectionStart)
    End Sub

    <Fact>
    Public Sub J11_J12_CancelledDialogs_LeaveTheTextAndTheFile()
        ' A real file shows that a cancelled save leaves its content untouched.
        Dim sFile As String = Path.GetTempFileName()
        File.WriteAllText(sFile, "(princ)")
        f.OpenFileDialog1.FileName = sFile
        f.SaveFileDialog1.FileName = sFile
        f.tb1.Text = "(setq a 1)"
        ' Each dialog is cancelled as soon as it opens.
        Dim t As Timer = CloseMessageBoxSoon(f)
        ' Button3 and Button4 open the two file dialogs; each is cancelled, so neither text nor
        ' file may change.
        f.Button3.PerformClick()
        f.Button4.PerformClick()
        t.Stop()
        Assert.Equal("(setq a 1)", f.tb1.Text)
        Assert.Equal("(princ)", File.ReadAllText(sFile))
        File.Delete(sFile)
    End Sub

    <Fact>
    Public Sub RepKeyStrS_CommasSplitItems_EmptyReplacementDeletes()
        ' Items pair up by position, a to x and b to y; with no replacement list each item is
        ' removed.
        Assert.Equal("xyc", f.RepKeyStrS("abc", "a,b", "x,y"))
        Assert.Equal("c", f.RepKeyStrS("abc", "a,b"))
    End Sub
End Class
