<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Start
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Start))
        Me.menuMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SukebanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.SetFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SetCheckToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.EndToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        ' Mono's NotifyIcon(IContainer) does not add itself to the container.
        Me.components.Add(Me.NotifyIcon1)
        Me.menuMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'menuMenu
        '
        Me.menuMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SukebanToolStripMenuItem, Me.ToolStripSeparator2, Me.SetFileToolStripMenuItem, Me.SetCheckToolStripMenuItem, Me.ToolStripSeparator1, Me.EndToolStripMenuItem})
        Me.menuMenu.Name = "menuMenu"
        Me.menuMenu.Size = New System.Drawing.Size(170, 126)
        '
        'SukebanToolStripMenuItem
        '
        Me.SukebanToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.SukebanToolStripMenuItem.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SukebanToolStripMenuItem.Name = "SukebanToolStripMenuItem"
        Me.SukebanToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.SukebanToolStripMenuItem.Text = "チェック"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(166, 6)
        '
        'SetFileToolStripMenuItem
        '
        Me.SetFileToolStripMenuItem.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SetFileToolStripMenuItem.Name = "SetFileToolStripMenuItem"
        Me.SetFileToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.SetFileToolStripMenuItem.Text = "管理スケ番の設定"
        '
        'SetCheckToolStripMenuItem
        '
        Me.SetCheckToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripTextBox1})
        Me.SetCheckToolStripMenuItem.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SetCheckToolStripMenuItem.Name = "SetCheckToolStripMenuItem"
        Me.SetCheckToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.SetCheckToolStripMenuItem.Text = "チェック日数の設定"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ToolStripTextBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripTextBox1.MaxLength = 2
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(100, 19)
        Me.ToolStripTextBox1.ToolTipText = "0～99で入力してエンターを押してください。"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(166, 6)
        '
        'EndToolStripMenuItem
        '
        Me.EndToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.EndToolStripMenuItem.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.EndToolStripMenuItem.Name = "EndToolStripMenuItem"
        Me.EndToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.EndToolStripMenuItem.Text = "終了"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.menuMenu
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "スケ番チェッカー"
        Me.NotifyIcon1.Visible = True
        '
        'Start
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(246, 77)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Start"
        Me.Opacity = 0
        Me.Text = "スケ番チェッカー"
        Me.menuMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents menuMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents SukebanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EndToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetCheckToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
End Class
