<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConvert
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.tb1 = New System.Windows.Forms.RichTextBox
        Me.tb2 = New System.Windows.Forms.RichTextBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.BtnTCVN = New System.Windows.Forms.RadioButton
        Me.BtnUni = New System.Windows.Forms.RadioButton
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.btnFind = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.ltb = New System.Windows.Forms.RichTextBox
        Me.BtnUni1 = New System.Windows.Forms.RadioButton
        Me.stb = New System.Windows.Forms.RichTextBox
        Me.BtnTCVN1 = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.stt = New System.Windows.Forms.ToolStripStatusLabel
        Me.Button5 = New System.Windows.Forms.Button
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(194, 410)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(109, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "&Copy To Clipboard"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(403, 409)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(77, 23)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "&Exit"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(486, 414)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(75, 17)
        Me.CheckBox1.TabIndex = 6
        Me.CheckBox1.Text = "&Auto Copy"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(3, 410)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(94, 23)
        Me.Button3.TabIndex = 8
        Me.Button3.Text = "&Open Lisp File"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "lsp,dcl"
        Me.OpenFileDialog1.FileName = "Lisp File"
        '
        'tb1
        '
        Me.tb1.Location = New System.Drawing.Point(6, 35)
        Me.tb1.Name = "tb1"
        Me.tb1.Size = New System.Drawing.Size(254, 326)
        Me.tb1.TabIndex = 9
        Me.tb1.Text = ""
        '
        'tb2
        '
        Me.tb2.Location = New System.Drawing.Point(275, 35)
        Me.tb2.Name = "tb2"
        Me.tb2.Size = New System.Drawing.Size(258, 326)
        Me.tb2.TabIndex = 10
        Me.tb2.Text = ""
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(103, 410)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(85, 23)
        Me.Button4.TabIndex = 11
        Me.Button4.Text = "&Save Lisp"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'BtnTCVN
        '
        Me.BtnTCVN.AutoSize = True
        Me.BtnTCVN.Checked = True
        Me.BtnTCVN.Location = New System.Drawing.Point(88, 6)
        Me.BtnTCVN.Name = "BtnTCVN"
        Me.BtnTCVN.Size = New System.Drawing.Size(60, 17)
        Me.BtnTCVN.TabIndex = 13
        Me.BtnTCVN.TabStop = True
        Me.BtnTCVN.Text = "TCVN3"
        Me.BtnTCVN.UseVisualStyleBackColor = True
        '
        'BtnUni
        '
        Me.BtnUni.AutoSize = True
        Me.BtnUni.Location = New System.Drawing.Point(154, 6)
        Me.BtnUni.Name = "BtnUni"
        Me.BtnUni.Size = New System.Drawing.Size(65, 17)
        Me.BtnUni.TabIndex = 14
        Me.BtnUni.Text = "Unicode"
        Me.BtnUni.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(3, 2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(552, 393)
        Me.TabControl1.TabIndex = 15
        Me.TabControl1.Tag = "1"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnFind)
        Me.TabPage1.Controls.Add(Me.tb1)
        Me.TabPage1.Controls.Add(Me.BtnUni)
        Me.TabPage1.Controls.Add(Me.tb2)
        Me.TabPage1.Controls.Add(Me.BtnTCVN)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(544, 367)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Source To Hex"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btnFind
        '
        Me.btnFind.Location = New System.Drawing.Point(398, 8)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(75, 23)
        Me.btnFind.TabIndex = 15
        Me.btnFind.Text = "Button6"
        Me.btnFind.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(2, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Source String :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(272, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Lisp Code string :"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ltb)
        Me.TabPage2.Controls.Add(Me.BtnUni1)
        Me.TabPage2.Controls.Add(Me.stb)
        Me.TabPage2.Controls.Add(Me.BtnTCVN1)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(544, 367)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Hex to Source"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ltb
        '
        Me.ltb.Location = New System.Drawing.Point(6, 35)
        Me.ltb.Name = "ltb"
        Me.ltb.Size = New System.Drawing.Size(254, 326)
        Me.ltb.TabIndex = 17
        Me.ltb.Text = ""
        '
        'BtnUni1
        '
        Me.BtnUni1.AutoSize = True
        Me.BtnUni1.Location = New System.Drawing.Point(425, 6)
        Me.BtnUni1.Name = "BtnUni1"
        Me.BtnUni1.Size = New System.Drawing.Size(65, 17)
        Me.BtnUni1.TabIndex = 20
        Me.BtnUni1.Text = "Unicode"
        Me.BtnUni1.UseVisualStyleBackColor = True
        '
        'stb
        '
        Me.stb.Location = New System.Drawing.Point(275, 35)
        Me.stb.Name = "stb"
        Me.stb.Size = New System.Drawing.Size(258, 326)
        Me.stb.TabIndex = 18
        Me.stb.Text = ""
        '
        'BtnTCVN1
        '
        Me.BtnTCVN1.AutoSize = True
        Me.BtnTCVN1.Checked = True
        Me.BtnTCVN1.Location = New System.Drawing.Point(359, 6)
        Me.BtnTCVN1.Name = "BtnTCVN1"
        Me.BtnTCVN1.Size = New System.Drawing.Size(60, 17)
        Me.BtnTCVN1.TabIndex = 19
        Me.BtnTCVN1.TabStop = True
        Me.BtnTCVN1.Text = "TCVN3"
        Me.BtnTCVN1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(272, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Source String :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(2, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Lisp Code string :"
        '
        'TabPage3
        '
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(544, 367)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Lib"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stt})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 435)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.Size = New System.Drawing.Size(791, 22)
        Me.StatusStrip1.TabIndex = 16
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'stt
        '
        Me.stt.Name = "stt"
        Me.stt.Size = New System.Drawing.Size(146, 17)
        Me.stt.Text = "Welcome Lisp Helper Tool"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(309, 410)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(88, 23)
        Me.Button5.TabIndex = 17
        Me.Button5.Text = "&Test"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(590, 63)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(111, 20)
        Me.txtSearch.TabIndex = 18
        '
        'frmConvert
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(791, 457)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmConvert"
        Me.Text = "Lisp Tool ! @lisphelper from forum.example"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents tb1 As System.Windows.Forms.RichTextBox
    Friend WithEvents tb2 As System.Windows.Forms.RichTextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents BtnTCVN As System.Windows.Forms.RadioButton
    Friend WithEvents BtnUni As System.Windows.Forms.RadioButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ltb As System.Windows.Forms.RichTextBox
    Friend WithEvents BtnUni1 As System.Windows.Forms.RadioButton
    Friend WithEvents stb As System.Windows.Forms.RichTextBox
    Friend WithEvents BtnTCVN1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents stt As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox

End Class
