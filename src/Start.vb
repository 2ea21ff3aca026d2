Imports System.Drawing.Drawing2D
Imports System.Configuration

Public Class Start

    ''' <summary>
    ''' Hiding on minimize keeps the form out of sight; Load minimizes it, so only the tray icon
    ''' stays.
    ''' </summary>
    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' フォームを最小化
        If Me.WindowState = FormWindowState.Minimized Then
            Me.Visible = False  ' フォームを非表示
        End If
    End Sub
    Private Sub SukebanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SukebanToolStripMenuItem.Click

        Dim disparea As New DispArea
        disparea.ShowDialog()
        disparea.Dispose()

    End Sub

    ''' <summary>
    ''' Disposing this form also disposes the tray icon, which was created in its components.
    ''' </summary>
    Private Sub EndToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndToolStripMenuItem.Click

        Me.Dispose()

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.WindowState = FormWindowState.Minimized  ' フォームを最小化

        '管理するスケ番のパスをグローバル変数に格納
        Common.PstrSukebanPath = System.Configuration.ConfigurationManager.AppSettings("SukebanPath")
        ' A missing CheckDay setting gives Nothing, which CInt turns into 0.
        Common.PintCheckDay = CInt(System.Configuration.ConfigurationManager.AppSettings("CheckDay"))
        ToolStripTextBox1.Text = Common.PintCheckDay

    End Sub

    Private Sub SetFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetFileToolStripMenuItem.Click

        DropArea.Show()

    End Sub

    Private Sub ToolStripTextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ToolStripTextBox1.KeyDown

        If e.KeyCode = Keys.Enter Then
            Call SaveCheckDay()

        End If

    End Sub

    ''' <summary>
    ''' Mono's menu takes Enter from the box: it closes the menu and clicks the box instead, so a
    ''' click of the box once the menu has closed saves too.
    ''' </summary>
    Private Sub ToolStripTextBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Click

        If Not menuMenu.Visible Then
            Call SaveCheckDay()
        End If

    End Sub

    ''' <summary>
    ''' Only a whole number from 0 to 99 is saved, and it is persisted before the in-memory value
    ''' changes.
    ''' </summary>
    Private Sub SaveCheckDay()

        If Not IsNumeric(ToolStripTextBox1.Text) OrElse CDbl(ToolStripTextBox1.Text) < 0 OrElse CDbl(ToolStripTextBox1.Text) > 99 _
            OrElse CDbl(ToolStripTextBox1.Text) <> Int(CDbl(ToolStripTextBox1.Text)) Then
            MsgBox("0～99で設定してください。")
            Exit Sub
        End If

        Common.SaveCheckDay(ToolStripTextBox1.Text)
        Common.PintCheckDay = ToolStripTextBox1.Text
        MsgBox("スケ番のチェック日数を [ " & ToolStripTextBox1.Text & " ] 日前に設定しました。")

    End Sub

End Class
