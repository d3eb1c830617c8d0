Public Class frmMain

    Friend objConfig As clsConfig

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
End Class
