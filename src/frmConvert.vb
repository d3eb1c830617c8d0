''' <summary>
''' Converts Vietnamese characters in Lisp or DCL source text between plain text and "\U+" escape
''' tokens, in two tabs. On tab 0, each edit of tb1 runs Vupdate, which passes the text through
''' ToUniHex into tb2. On tab 1, each edit of ltb runs Supdate, which passes the text through
''' ToSource (built on RepKeyStrS) back into stb. Copy, save and send-to-AutoCAD all read
''' TabControl1.SelectedIndex to pick tb2 or stb as the output. The paren-count checks and the find
''' button report through the stt status label and the startPos/endPos fields.
''' </summary>
Public Class frmConvert

    ''' <summary>
    ''' Position where the next btnFind search begins; it carries over between clicks and is reset
    ''' to 0 once no further quoted span is found.
    ''' </summary>
    Dim startPos As Int32 = 0
    Dim endPos As Int32

    ''' <summary>
    ''' Late-bound AutoCAD application object, set only by Button5 through GetObject or
    ''' CreateObject.
    ''' </summary>
    Public AcadApp
    Dim sfile As String
    ''' <summary>
    ''' Form-level counter shared by the For Me.i loops in several handlers; none of those loops
    ''' calls another that uses it.
    ''' </summary>
    Dim i As Integer
    Dim SttDefault As String = "Chương trình hỗ trợ lập trình Lisp - Nguyễn Văn A"
    ''' <summary>
    ''' Space-separated Lisp function names; splitting it gives the word list used for highlighting
    ''' in ch_Color and tb1_TextChanged.
    ''' </summary>
    Dim keyLsp As String = "0 abs acad_colordlg acad_helpdlg alert and angle angtof angtos append apply arx ascii assoc atan atof atoi atom atoms-family autoarxload autoload caddr cadr car cdr chr close command cond cons cos cvunit defun distance distof done_dialog entdel entget entlast entmake entmakex entmod entnext entsel entupd eq equal *error* eval exit exp expand expt fix float foreach function findfile fill_image gc gcd get_attr get_tile getangle getcfg getcname getcorner getdist getenv getfield getint getkword getorient getpoint getreal getstring getvar graphscr grclear grdraw grread grtext grvecs handent help if initdia initget inters itoa lambda last layoutlist layerstate-addlayers layerstate-delete layerstate-export layerstate-has layerstate-import layerstate-getlayers layersstate-rename layerstate-restore layerstate-save length list listp load load_dialog log logand logior lsh mapcar max mem member menucmd menugroup min minusp mode_tile namedobjdict nentsel nentselp new_dialog not nth null numberp open or osnap polar prin1 princ print progn prompt quit quote read read-char read-line redraw regapp rem repeat revrse rtos set setq set_tile setcfg setenv setfunhelp setq setvar setview sin slide_image snvaild sqrt ssadd ssdel ssget ssgetfirst sslength ssmemb ssname ssnamex sssetfirst startapp start_dialog start_image start_list strcase strcat strlen subst substr tablet tblnext tblobjname tblsearch term_dialog terpro textbox textpage textscr trace trans type unload_dialog untrace wcmatch while write-char write-line xdroom xdsize zerop vector_image ver vl-acad-defun vl-acad-undefun vl-arx-import vl-bb-ref vl-bb-set vl-catch-all-apply vl-catch-all-error-message vl-catch-all-error-p vl-cmdf vl-consp vl-directory-files vl-doc-export vl-doc-ref vl-evert vl-exit-with-error vl-exit-with-value vl-file-copy vl-file-delete vl-file-directory-p vl-file-rename vl-file-size vl-file-system vl-filename-base vl-filename-directory vl-filename-extension vl-filename-mktemp vl-get-resource vl-list* vl-list->string vl-list-exported-functions vl-list-length vl-list-loaded-vlx vl-load-all vl-load-com vl-load-reactors vl-mkdir vl-member-if vl-member-if-not vl-position vl-prin1-to-string vl-pric-to-string vl-propagate vl-registry-delete vl-registry-read vl-registry-write vl-remove vl-remove-if vl-remove-if-not vl-some vl-sort vl-sort-i vl-string->list vlax-for vlax-ename->vla-object"
    Dim arrKey() As String = Split(keyLsp, " ")
    ''' <summary>
    ''' Colours the first occurrence of each keyword from arrKey(1) onward, because InStr returns
    ''' only the first match, then moves the caret to the end with no selection.
    ''' </summary>
    Sub ch_Color(ByVal richtb As System.Windows.Forms.RichTextBox)
        Dim ii = 1
        For Me.i = 1 To UBound(arrKey)
            ii = InStr(richtb.Text, arrKey(i))
            If ii Then
                ' InStr is 1-based and SelectionStart is 0-based, so a match at position 5 selects
                ' from index 4.
                richtb.SelectionStart = ii - 1
                richtb.SelectionLength = arrKey(i).Length
                richtb.SelectionColor = Color.Blue
            End If
        Next
        richtb.SelectionStart = Len(richtb.Text)
    End Sub

    ''' <summary>
    ''' Copies the output box of the active tab; the True argument keeps the text on the clipboard
    ''' after the application exits.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TabControl1.SelectedIndex = 0 Then
            Clipboard.SetDataObject(tb2.Text, True)
        Else
            Clipboard.SetDataObject(stb.Text, True)
        End If

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        On Error GoTo l0
        Dim fso, objFsoFile
        Dim strFileName As String
        With OpenFileDialog1
            .Filter = "Lisp files (*.lsp)|*.lsp|DCL files (*.dcl)|*.dcl"
            ' A cancelled dialog or an empty file name leaves both text boxes untouched.
            If .ShowDialog() <> DialogResult.OK Then Exit Sub
            If Len(.FileName) = 0 Then
                Exit Sub
            Else
                strFileName = .FileName
            End If
        End With
        ' FileSystemObject is created late-bound through COM, so its members are resolved only at
        ' run time.
        fso = CreateObject("Scripting.FileSystemObject")
        ' 1 opens the file for reading and -2 uses the system default encoding. Any error jumps to
        ' l0, which tells the user, and the text is left as it was.
        objFsoFile = fso.OpenTextFile(strFileName, 1, , -2) ' open file for reading in default mode
        ' Assigning Text raises that box's TextChanged handler, so the converted output box is
        ' refreshed right away.
        If TabControl1.SelectedIndex = 0 Then
            tb1.Text = objFsoFile.ReadAll
        Else
            ltb.Text = objFsoFile.ReadAll
        End If
        objFsoFile.Close()
        Exit Sub
l0:
        MessageBox.Show("Không mở được tệp: " & Err.Description, Me.Text)
    End Sub
    ''' <summary>
    ''' Character codes 40 and 41 are "(" and ")"; the status line shows which one was just typed.
    ''' </summary>
    Private Sub tb1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb1.KeyPress
        Dim v As Integer
        v = Asc(e.KeyChar)
        If v = 40 Then stt.Text = "Dấu ("
        If v = 41 Then stt.Text = "Dấu )"
    End Sub
    Private Sub tb1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tb1.LostFocus
        Dim V1 As Integer = 0
        Dim V2 As Integer = 0
        ' Only the totals of "(" and ")" are compared, not their order or nesting, and brackets
        ' inside strings or comments count too. For example, 5 opening and 3 closing brackets
        ' report 2 extra "(".
        For Me.i = 1 To tb1.TextLength
            If Mid(tb1.Text, i, 1) = "(" Then
                V1 = V1 + 1
            End If
            If Mid(tb1.Text, i, 1) = ")" Then
                V2 = V2 + 1
            End If
        Next
        If V1 > V2 Then stt.Text = "Lisp thừa " & CStr(V1 - V2) & " dấu ( . Hãy kiểm tra lại !"
        If V1 < V2 Then stt.Text = "Lisp thừa " & CStr(V2 - V1) & " dấu ) . Hãy kiểm tra lại !"
        If V1 = V2 Then stt.Text = SttDefault
    End Sub
    ''' <summary>
    ''' The text is converted first, and the colouring is applied afterwards. The lists are painted
    ''' in the order red, blue, purple, green, so where matches overlap the later colour wins.
    ''' </summary>
    Private Sub tb1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tb1.TextChanged
        Vupdate()
        Dim keyWords As New List(Of String)
        Dim BlueWords As New List(Of String)
        Dim PurpleWords As New List(Of String)
        Dim GreenWords As New List(Of String)
        keyWords.Add("RED")
        keyWords.Add("bike")
        ' Every entry of arrKey, from index 0, is added to the blue list along with the literal
        ' words below.
        For Me.i = 0 To UBound(arrKey)
            BlueWords.Add(arrKey(i))
        Next
        BlueWords.Add("BLUE")
        BlueWords.Add("dog")
        PurpleWords.Add("PURPLE")
        PurpleWords.Add("cat")
        GreenWords.Add("GREEN")
        GreenWords.Add("torch")

        If tb1.Text.Length > 0 Then
            Dim intPos As Integer = tb1.SelectionStart
            For Each word As String In keyWords
                Dim index As Integer = 0
                ' Find all key words
                While tb1.Text.ToUpper().IndexOf(word.ToUpper(), index) >= 0
                    ' Get the index of the first word
                    index = tb1.Text.ToUpper().IndexOf(word.ToUpper(), index)
                    tb1.SelectionStart = index
                    tb1.SelectionLength = word.Length

                    'Change this to what you want
                    tb1.SelectionColor = Color.Red


                    index += 1
                End While
            Next

            For Each word As String In BlueWords
                Dim index As Integer = 0
                ' Find all key words
                While tb1.Text.ToUpper().IndexOf(word.ToUpper(), index) >= 0
                    ' Get the index of the first word
                    index = tb1.Text.ToUpper().IndexOf(word.ToUpper(), index)
                    tb1.SelectionStart = index
                    tb1.SelectionLength = word.Length

                    'Change this to what you want
                    tb1.SelectionColor = Color.Blue


                    index += 1
                End While
            Next

            For Each word As String In PurpleWords
                Dim index As Integer = 0
                ' Find all key words
                ' Get the index of the first word
                While tb1.Text.ToUpper().IndexOf(word.ToUpper(), index) >= 0
                    index = tb1.Text.ToUpper().IndexOf(word.ToUpper(), index)
                    tb1.SelectionStart = index
                    tb1.SelectionLength = word.Length

                    'Change this to what you want
                    tb1.SelectionColor = Color.Purple


                    index += 1
                End While
            Next

            For Each word As String In GreenWords
                Dim index As Integer = 0
                ' Find all key words
                ' Get the index of the first word
                While tb1.Text.ToUpper().IndexOf(word.ToUpper(), index) >= 0
                    index = tb1.Text.ToUpper().IndexOf(word.ToUpper(), index)
                    tb1.SelectionStart = index
                    tb1.SelectionLength = word.Length

                    'Change this to what you want
                    tb1.SelectionColor = Color.Green


                    index += 1
                End While
            Next

            ' Restores the caret saved before the colouring loops moved the selection around.
            tb1.SelectionStart = intPos
            tb1.SelectionLength = 0
        End If
    End Sub

    ''' <summary>
    ''' Writes the active tab's output to the chosen file.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        With SaveFileDialog1
            .Filter = "Lisp files (*.lsp)|*.lsp|DCL files (*.dcl)|*.dcl"

            If .ShowDialog() <> DialogResult.OK Then Exit Sub
            If Len(.FileName) = 0 Then
                Exit Sub
            Else
                sfile = .FileName
            End If
        End With
        ' The True argument opens the file in append mode, so existing content is kept and a blank
        ' line is written before the new text.
        Dim writer As New System.IO.StreamWriter(sfile, True)
        writer.WriteLine()
        If TabControl1.SelectedIndex = 0 Then
            writer.Write(tb2.Text)
        Else
            writer.Write(stb.Text)
        End If

        writer.Close()
    End Sub
    ''' <summary>
    ''' Mode 1 matches characters against the VNHex table and mode 2 against the VNlit table. The
    ''' auto-copy below copies the active tab's output, which on tab 1 is stb rather than the tb2
    ''' just rebuilt.
    ''' </summary>
    Sub Vupdate()
        If BtnTCVN.Checked Then
            tb2.Text = ToUniHex(1, tb1.Text)
        Else
            tb2.Text = ToUniHex(2, tb1.Text)
        End If
        If CheckBox1.Checked = True Then
            If TabControl1.SelectedIndex = 0 Then
                Clipboard.SetDataObject(tb2.Text, True)
            Else
                Clipboard.SetDataObject(stb.Text, True)
            End If

        End If
    End Sub
    Private Sub BtnTCVN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTCVN.CheckedChanged
        Vupdate()
    End Sub
    Private Sub BtnUni_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUni.CheckedChanged
        Vupdate()
    End Sub
    ''' <summary>
    ''' Replaces each character found in the table chosen by Mode with the token at the same
    ''' position in UniABC and passes every other character through. For example, "á" is first in
    ''' VNlit, so in mode 2 InStr returns 1 and UniHex(0), "\U+00E1", is appended. Where a character
    ''' occurs more than once in the table, InStr returns its first position and that token is used.
    ''' An empty input returns "".
    ''' </summary>
    Function ToUniHex(ByVal Mode As Short, ByVal str As String) As String
        Dim UniHex() As String
        Dim i As Integer
        ToUniHex = ""
        Dim j As String = ""
        '-----------------------------------------------
        Dim VNlit As String = "áảãạàÁẢÃẠÀéẻẽẹèÉẺẼẸÈíỉĩịìÍỈĨỊÌúủũụùÚỦŨỤÙóỏõọòÓỎÕỌÒâấẩẫậầÂẤẨẪẬẦêếểễệềÊẾỂỄỆỀôốổỗộồÔỐỔỖỘỒưứửữựừƯỨỬỮỰỪơớởỡợờƠỚỞỠỢỜđĐýỷỹỵỳÝỶỸỴỲ"
        Dim VNHex As String = "¸¶·¹µ¸¶·¹µÐÎÏÑÌÐÎÏÑÌÝØÜÞ×ÝØÜÞ×óñòôïóñòôïãáâäßãáâäß©ÊÈÉËÇ¢ÊÈÉËÇªÕÓÔÖÒ£ÕÓÔÖÒ«èæçéå¤èæçéå­øö÷ùõ¦øö÷ùõ¬íëìîê¥íëìîê®§ýûüþúýûüþú"
        Dim UniABC As String = "\U+00E1 \U+1EA3 \U+00E3 \U+1EA1 \U+00E0 \U+00C1 \U+1EA2 \U+00C3 \U+1EA0 \U+00C0 \U+00E9 \U+1EBB \U+1EBD \U+1EB9 \U+00E8 \U+00C9 \U+1EBA \U+1EBC \U+1EB8 \U+00C8 \U+00ED \U+1EC9 \U+0129 \U+1ECB \U+00EC \U+00CD \U+1EC8 \U+0128 \U+1ECA \U+00CC \U+00FA \U+1EE7 \U+0169 \U+1EE5 \U+00F9 \U+00DA \U+1EE6 \U+0168 \U+1EE4 \U+00D9 \U+00F3 \U+1ECF \U+00F5 \U+1ECD \U+00F2 \U+00D3 \U+1ECE \U+00D5 \U+1ECC \U+00D2 \U+00E2 \U+1EA5 \U+1EA9 \U+1EAB \U+1EAD \U+1EA7 \U+00C2 \U+1EA4 \U+1EA8 \U+1EAA \U+1EAC \U+1EA6 \U+00EA \U+1EBF \U+1EC3 \U+1EC5 \U+1EC7 \U+1EC1 \U+00CA \U+1EBE \U+1EC2 \U+1EC4 \U+1EC6 \U+1EC0 \U+00F4 \U+1ED1 \U+1ED5 \U+1ED7 \U+1ED9 \U+1ED3 \U+00D4 \U+1ED0 \U+1ED4 \U+1ED6 \U+1ED8 \U+1ED2 \U+01B0 \U+1EE9 \U+1EED \U+1EEF \U+1EF1 \U+1EEB \U+01AF \U+1EE8 \U+1EEC \U+1EEE \U+1EF0 \U+1EEA \U+01A1 \U+1EDB \U+1EDF \U+1EE1 \U+1EE3 \U+1EDD \U+01A0 \U+1EDA \U+1EDE \U+1EE0 \U+1EE2 \U+1EDC \U+0111 \U+0110 \U+00FD \U+1EF7 \U+1EF9 \U+1EF5 \U+1EF3 \U+00DD \U+1EF6 \U+1EF8 \U+1EF4 \U+1EF2"
        ' UniHex must stay index-aligned with both 1-based tables: position p in either table maps
        ' to UniHex(p - 1).
        UniHex = Split(UniABC, " ")
        Select Case Mode

            Case 1
                j = VNHex
            Case 2
                j = VNlit

        End Select


        ' With a Mode other than 1 or 2, j stays empty, InStr returns 0 for every character, and
        ' the text comes back unchanged.
        For i = 1 To Len(str)
            If InStr(j, Mid(str, i, 1)) > 0 Then
                ToUniHex = ToUniHex & UniHex(InStr(j, Mid(str, i, 1)) - 1)
            Else
                ToUniHex = ToUniHex & Mid(str, i, 1)
            End If
        Next i
    End Function

    ''' <summary>
    ''' Reverses ToUniHex by replacing every "\U+" token in str with the entry at the same index in
    ''' the VNHex list (mode 1, also the default) or the VNlit list (mode 2). The three
    ''' space-separated lists must keep the same length and order.
    ''' </summary>
    Function ToSource(ByVal Mode As Short, ByVal str As String) As String
        Dim str1, str2, str3 As String
        Dim i As Integer

        str1 = "á ả ã ạ à Á Ả Ã Ạ À é ẻ ẽ ẹ è É Ẻ Ẽ Ẹ È í ỉ ĩ ị ì Í Ỉ Ĩ Ị Ì ú ủ ũ ụ ù Ú Ủ Ũ Ụ Ù ó ỏ õ ọ ò Ó Ỏ Õ Ọ Ò â ấ ẩ ẫ ậ ầ Â Ấ Ẩ Ẫ Ậ Ầ ê ế ể ễ ệ ề Ê Ế Ể Ễ Ệ Ề ô ố ổ ỗ ộ ồ Ô Ố Ổ Ỗ Ộ Ồ ư ứ ử ữ ự ừ Ư Ứ Ử Ữ Ự Ừ ơ ớ ở ỡ ợ ờ Ơ Ớ Ở Ỡ Ợ Ờ đ Đ ý ỷ ỹ ỵ ỳ Ý Ỷ Ỹ Ỵ Ỳ"
        str2 = "¸ ¶ · ¹ µ ¸ ¶ · ¹ µ Ð Î Ï Ñ Ì Ð Î Ï Ñ Ì Ý Ø Ü Þ × Ý Ø Ü Þ × ó ñ ò ô ï ó ñ ò ô ï ã á â ä ß ã á â ä ß © Ê È É Ë Ç ¢ Ê È É Ë Ç ª Õ Ó Ô Ö Ò £ Õ Ó Ô Ö Ò « è æ ç é å ¤ è æ ç é å ­ ø ö ÷ ù õ ¦ ø ö ÷ ù õ ¬ í ë ì î ê ¥ í ë ì î ê ® § ý û ü þ ú ý û ü þ ú"
        str3 = "\U+00E1 \U+1EA3 \U+00E3 \U+1EA1 \U+00E0 \U+00C1 \U+1EA2 \U+00C3 \U+1EA0 \U+00C0 \U+00E9 \U+1EBB \U+1EBD \U+1EB9 \U+00E8 \U+00C9 \U+1EBA \U+1EBC \U+1EB8 \U+00C8 \U+00ED \U+1EC9 \U+0129 \U+1ECB \U+00EC \U+00CD \U+1EC8 \U+0128 \U+1ECA \U+00CC \U+00FA \U+1EE7 \U+0169 \U+1EE5 \U+00F9 \U+00DA \U+1EE6 \U+0168 \U+1EE4 \U+00D9 \U+00F3 \U+1ECF \U+00F5 \U+1ECD \U+00F2 \U+00D3 \U+1ECE \U+00D5 \U+1ECC \U+00D2 \U+00E2 \U+1EA5 \U+1EA9 \U+1EAB \U+1EAD \U+1EA7 \U+00C2 \U+1EA4 \U+1EA8 \U+1EAA \U+1EAC \U+1EA6 \U+00EA \U+1EBF \U+1EC3 \U+1EC5 \U+1EC7 \U+1EC1 \U+00CA \U+1EBE \U+1EC2 \U+1EC4 \U+1EC6 \U+1EC0 \U+00F4 \U+1ED1 \U+1ED5 \U+1ED7 \U+1ED9 \U+1ED3 \U+00D4 \U+1ED0 \U+1ED4 \U+1ED6 \U+1ED8 \U+1ED2 \U+01B0 \U+1EE9 \U+1EED \U+1EEF \U+1EF1 \U+1EEB \U+01AF \U+1EE8 \U+1EEC \U+1EEE \U+1EF0 \U+1EEA \U+01A1 \U+1EDB \U+1EDF \U+1EE1 \U+1EE3 \U+1EDD \U+01A0 \U+1EDA \U+1EDE \U+1EE0 \U+1EE2 \U+1EDC \U+0111 \U+0110 \U+00FD \U+1EF7 \U+1EF9 \U+1EF5 \U+1EF3 \U+00DD \U+1EF6 \U+1EF8 \U+1EF4 \U+1EF2"
        Dim UniABC() As String = Split(str3, " ")
        Dim VNlit() As String = Split(str1, " ")
        Dim VNHex() As String = Split(str2, " ")
        Dim str0() As String = VNHex
        ToSource = str
        Select Case Mode
            Case 1
                str0 = VNHex
            Case 2
                str0 = VNlit
        End Select
        For i = 0 To UBound(UniABC)
            ' Each pass replaces one token everywhere in the running result. Replace uses binary
            ' comparison, so only tokens written with an upper-case "\U+" and upper-case hex
            ' digits are matched.
            ToSource = RepKeyStrS(ToSource, UniABC(i), str0(i))
        Next

    End Function
    ''' <summary>
    ''' Splits both arguments on commas or CRLF and replaces every occurrence of the i-th search
    ''' item with the i-th replacement item, in order. For example, RepKeyStrS("a-b", "a,b", "x,y")
    ''' returns "x-y". With the replacement omitted, each item is deleted.
    ''' </summary>
    Public Function RepKeyStrS(ByVal ChuoiGoc As String, ByVal DaiChuoiBo As String, Optional ByVal DaiChuoiThayThe As String = "") As String
        Dim strItem, strReplace As String, DAIARR(), DAICTIEARR() As String 'khai báo 2 chuỗi cần thay thế và 2 mảng
        ' Commas become line breaks, so both separators split the same way.
        DaiChuoiBo = Replace(DaiChuoiBo, ",", vbCrLf, , , CompareMethod.Text)
        DAIARR = Split(DaiChuoiBo, vbCrLf)
        DAICTIEARR = Split(DaiChuoiThayThe, vbCrLf)
        If DaiChuoiThayThe <> "" Then
            DaiChuoiThayThe = Replace(DaiChuoiThayThe, ",", vbCrLf, , , CompareMethod.Text)
            DAICTIEARR = Split(DaiChuoiThayThe, vbCrLf)
        Else
            DaiChuoiThayThe = ""
        End If
        Dim I As Integer
        For I = 0 To UBound(DAIARR)
            strItem = DAIARR(I)

            If DaiChuoiThayThe <> "" Then
                strReplace = DAICTIEARR(I)
            Else
                strReplace = ""
            End If

            ' Each step works on the result of the previous step, so a replacement can be matched
            ' again by a later search item.
            ChuoiGoc = Replace(ChuoiGoc, strItem, strReplace) 'chuyển từng chuỗi kí tự trong chuỗi gốc nhờ mảng và thay bằng lần lượt mảng chuỗi thay thế
        Next
        Return ChuoiGoc 'trả lại giá trị
    End Function
    ''' <summary>
    ''' Removes the temporary file that Button5 writes beside the executable, then shows frmMain.
    ''' </summary>
    Private Sub frmConvert_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        sfile = Application.ExecutablePath & ".lsp"
        If System.IO.File.Exists(sfile) Then
            Kill(sfile)
        End If
        Me.Hide()
        frmMain.Show()
    End Sub


    Private Sub frmConvert_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        stt.Text = SttDefault

    End Sub
#Region "Source"
    Private Sub ltb_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ltb.LostFocus
        Dim V1 As Integer = 0
        Dim V2 As Integer = 0
        For Me.i = 1 To ltb.TextLength
            If Mid(ltb.Text, i, 1) = "(" Then
                V1 = V1 + 1
            End If
            If Mid(ltb.Text, i, 1) = ")" Then
                V2 = V2 + 1
            End If
        Next
        If V1 > V2 Then stt.Text = "Lisp thừa " & CStr(V1 - V2) & " dấu ( . Hãy kiểm tra lại !"
        If V1 < V2 Then stt.Text = "Lisp thừa " & CStr(V2 - V1) & " dấu ) . Hãy kiểm tra lại !"
        If V1 = V2 Then stt.Text = SttDefault
    End Sub
    Private Sub ltb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ltb.TextChanged
        Supdate()
    End Sub
    ''' <summary>
    ''' Mirror of Vupdate for tab 1: BtnTCVN1 chooses mode 1 for ToSource, otherwise mode 2, and the
    ''' same auto-copy rule follows.
    ''' </summary>
    Sub Supdate()
        If BtnTCVN1.Checked Then
            stb.Text = ToSource(1, ltb.Text)
        Else
            stb.Text = ToSource(2, ltb.Text)
        End If
        If CheckBox1.Checked = True Then
            If TabControl1.SelectedIndex = 0 Then
                Clipboard.SetDataObject(tb2.Text, True)
            Else
                Clipboard.SetDataObject(stb.Text, True)
            End If
        End If
    End Sub
    Private Sub BtnTCVN1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTCVN1.CheckedChanged
        Supdate()
    End Sub
    Private Sub BtnUni1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUni1.CheckedChanged
        Supdate()
    End Sub

    ''' <summary>
    ''' Double-clicking an output box runs keyword colouring on it.
    ''' </summary>
    Private Sub tb2_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tb2.MouseDoubleClick
        ch_Color(tb2)
    End Sub

    Private Sub stb_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles stb.DoubleClick
        ch_Color(stb)
    End Sub

    ''' <summary>
    ''' Writes the active tab's output to the executable path with ".lsp" added and has AutoCAD load
    ''' it. On Error Resume Next lets the steps after a failure still run.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        On Error Resume Next

        sfile = Application.ExecutablePath & ".lsp"

        ' Deleting first means the append-mode writer below starts from an empty file instead of
        ' adding to an earlier run.
        If System.IO.File.Exists(sfile) Then
            Kill(sfile)
        End If

        Dim writer As New System.IO.StreamWriter(sfile, True)
        writer.WriteLine()

        If TabControl1.SelectedIndex = 0 Then
            writer.Write(tb2.Text)
        Else
            writer.Write(stb.Text)
        End If
        writer.Close()

        ' GetObject attaches to a running AutoCAD instance. If that fails, the error is cleared
        ' and a new instance is started.
        AcadApp = GetObject(, "AutoCAD.Application")
        If Err.Number <> 0 Then Err.Clear() : AcadApp = CreateObject("AutoCAD.Application")
        AppActivate(AcadApp.caption)
        AcadApp.visible = True
        AcadApp.windowstate = 3
        ' Backslashes are doubled because AutoLISP string literals treat a single backslash as an
        ' escape, and vbCr submits the command line.
        AcadApp.ActiveDocument.sendcommand("(LOAD " & """" & Replace(sfile, "\", "\\") & """" & ") " & vbCr)

    End Sub
#End Region

    ''' <summary>
    ''' Selects the next double-quoted span in tb1, starting at startPos. Math.Min keeps the start
    ''' within the text after edits have shortened it.
    ''' </summary>
    Public Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        startPos = tb1.Find("""", Math.Min(startPos, tb1.Text.Length), tb1.Text.Length, RichTextBoxFinds.None)
        endPos = tb1.Find("""", startPos + 1, tb1.Text.Length, RichTextBoxFinds.None)
        ' With no further quoted span, nothing is selected and the next click starts from the top.
        If startPos < 0 Or endPos < 0 Then startPos = 0 : Exit Sub
        tb1.SelectionStart = startPos 'start of word 
        ' The selection covers the opening quote and the contents but not the closing quote. For
        ' example, in (princ "hi") the quotes are at 7 and 10, so it selects 3 characters from 7,
        ' and the next search starts at 11.
        tb1.SelectionLength = endPos - startPos ' this is the length of the word 
        tb1.SelectionColor = Color.Violet ' for testing that the word has been selected 
        startPos = endPos + 1 ' you need to restart one character beyond the last match. 
        MessageBox.Show(startPos.ToString)
    End Sub

    
End Class
