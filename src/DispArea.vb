''' <summary>
''' Reads a project task sheet from an Excel workbook and shows its pending work packages as a tree,
''' with a count, a rating message and a picture. On load, the workbook is opened through late-bound
''' COM and the project name is taken from cell A1. CreateTree then walks the rows from row 4 and
''' passes the number of pending tasks to DispHyouka. While walking, CreateTree also builds two task
''' lists in the form's fields, one escaped for a mailto URL and one plain. Button1 uses the first
''' to open a mail, or puts the second on the clipboard if that fails. The other handlers toggle the
''' tree's expansion, show messages and animate a picture.
''' </summary>
Public Class DispArea

    ' Excel に表現されている列数と各列の列名
    Private Enum SukebanColumn
        dummy = 0   '   列は1から数える
        Hyouji = 1
        Wp = 2
        Task = 3
        Kigen = 4
        Tanto = 5
        KaishiYotei = 6
        KanryoYotei = 7
        Kosu = 8
        Kaishi = 9
        Kanryo = 10
    End Enum

    Private Const SHEET As String = "task"
    ''' <summary>
    ''' Taken from cell A1 on load and used in the mail subject.
    ''' </summary>
    Private MstrProjectName As String
    ''' <summary>
    ''' Mail body lines, escaped for a mailto URL. It starts as Nothing, which VB string
    ''' concatenation treats as empty.
    ''' </summary>
    Private MstrText As String
    ''' <summary>
    ''' The same lines as plain text, used only when the mailer cannot be started.
    ''' </summary>
    Private MstrClipboardText As String = ""

    Private Sub DispArea_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim app As Object = CreateObject("Excel.Application")
        Dim books As Object = app.Workbooks
        Dim book As Object = books.Open(PstrSukebanPath)
        Dim sheets As Object = book.worksheets(SHEET)
        MstrProjectName = sheets.Cells(1, 1).value
        Call CreateTree(sheets)
        book.close()
        app.quit()
        ' Dropping the reference and forcing a collection lets the COM wrapper be released, so the
        ' Excel instance can exit.
        app = Nothing
        GC.Collect()
    End Sub

    Private Sub CreateTree(ByVal _xlSheet As Object)

        Dim topNode As TreeNodeEx = Nothing
        Dim middleNode As TreeNodeEx = Nothing
        Dim buttomNode As TreeNodeEx = Nothing
        Dim strTmpTop As String = ""
        Dim strTmpMiddle As String = ""
        Dim strTmpButtom As String = ""
        Dim intRow As Integer = 4
        ' Set once the current top-level node holds a pending work package. A top node is added to
        ' the tree only then, so groups with nothing pending are dropped.
        Dim bolAddNode As Boolean = False
        Dim intUnfinishedTask As Integer = 0

        tView.Nodes.Clear()

        '   最上位以外のタスクがあるまでループ
        strTmpTop = Trim(_xlSheet.Cells(intRow, SukebanColumn.Task).value)
        ' strTmpTop is seeded from row 4 so that a 最上位 row there does not count as a change of
        ' top-level name.
        Do While True
            '   ワークパッケージが空になれば終了（その行には別シートを参照するワークシート関数が記載してある）
            If Trim(_xlSheet.Cells(intRow, SukebanColumn.Wp).value) = "" Then
                '追加する最上位ノードがあればノードに追加する
                If bolAddNode = True Then
                    tView.Nodes.Add(topNode)
                End If
                Call DispHyouka(intUnfinishedTask)
                Exit Do
            End If
            '   ワークパッケージの値別に処理を分岐
            Select Case _xlSheet.Cells(intRow, SukebanColumn.Wp).value
                Case "最上位"
                    '追加する最上位ノードがあればノードに追加する
                    If strTmpTop <> Trim$(_xlSheet.Cells(intRow, SukebanColumn.Task).value) Then
                        If bolAddNode = True Then
                            tView.Nodes.Add(topNode)
                            bolAddNode = False
                        End If
                    End If
                    strTmpTop = Trim$(_xlSheet.Cells(intRow, SukebanColumn.Task).value)

                    ' A top-level row with the same name as the one before goes on with its node.
                    If topNode Is Nothing OrElse topNode.Text <> strTmpTop Then
                        topNode = New TreeNodeEx(strTmpTop)
                    End If
                    ' An empty-text middle node means no 下位 row has been seen since this top row,
                    ' so the following work packages hang directly under the top node. This
                    ' placeholder is never added to the tree.
                    middleNode = New TreeNodeEx("")
                Case "下位"
                    strTmpMiddle = Trim(_xlSheet.Cells(intRow, SukebanColumn.Task).value)
                    middleNode = New TreeNodeEx(strTmpMiddle)
                    ' A 下位 row needs an earlier 最上位 row, since topNode is Nothing before one. The
                    ' middle node is added even if none of its work packages turn out to be
                    ' pending.
                    topNode.Nodes.Add(middleNode)
                Case "ＷＰ"    'ＷＰの場合
                    '   １．完了予定日が入っておらず、完了日が入っていたら表示しない
                    '   ２．完了予定日まで入っていて、完了日も入っていやら表示する
                    If Trim(_xlSheet.Cells(intRow, SukebanColumn.KanryoYotei).value) <> "" Then
                        ' A row is pending when it has no completion date and its planned
                        ' completion is no later than now plus PintCheckDay days. For example,
                        ' with PintCheckDay = 3, an unfinished task due in two days is shown, but
                        ' one due in five days is not. Rows without a planned completion date are
                        ' skipped.
                        If Trim(_xlSheet.Cells(intRow, SukebanColumn.Kanryo).value) = "" And Trim(_xlSheet.Cells(intRow, SukebanColumn.KanryoYotei).value) <= DateAdd(DateInterval.Day, PintCheckDay, Now) Then
                            '攻略表示フラグをオン
                            bolAddNode = True
                            intUnfinishedTask = intUnfinishedTask + 1
                            strTmpButtom = Trim(_xlSheet.Cells(intRow, SukebanColumn.Task).value) & "(" & Trim(_xlSheet.Cells(intRow, SukebanColumn.Tanto).value) & ")(" & Trim(_xlSheet.Cells(intRow, SukebanColumn.KanryoYotei).value) & ")"

                            buttomNode = New TreeNodeEx(strTmpButtom)
                            ' A non-empty deadline column turns the node red, and red nodes are
                            ' marked 重要 in both mail lists.
                            If Trim(_xlSheet.Cells(intRow, SukebanColumn.Kigen).value) <> "" Then
                                buttomNode.ForeColor = Color.Red
                            End If
                            ' Only work packages under a 下位 node go into the mail lists. Those
                            ' placed directly under a top node appear only in the tree.
                            If middleNode.Text = "" Then
                                topNode.Nodes.Add(buttomNode)
                            Else
                                middleNode.Nodes.Add(buttomNode)
                                If buttomNode.ForeColor = Color.Red Then
                                    ' The mail body goes into a mailto URL, so the task text is escaped
                                    ' and line breaks are written as %0D%0A. The clipboard copy uses
                                    ' the plain text and real CR LF.
                                    MstrText = MstrText & "■【重要】" & Uri.EscapeDataString(buttomNode.Text) & "%0D%0A%0D%0A"
                                    MstrClipboardText = MstrClipboardText & "■【重要】" & buttomNode.Text & vbCrLf & vbCrLf
                                Else
                                    MstrText = MstrText & "■" & Uri.EscapeDataString(buttomNode.Text) & "%0D%0A%0D%0A"
                                    MstrClipboardText = MstrClipboardText & "■" & buttomNode.Text & vbCrLf & vbCrLf
                                End If
                            End If
                        End If
                    End If
            End Select
            intRow = intRow + 1
        Loop
    End Sub

    Private Sub DispHyouka(ByVal _intUnfinishedTask As Integer)
        lblCount.Text = _intUnfinishedTask & " 件"
        ' The count only grows from zero, so these cases cover every value: 0 shows pic1, 1 to 10
        ' shows pic2, and above 10 shows pic3.
        Select Case _intUnfinishedTask
            Case 0
                lblHyouka.Text = "完璧なプロジェクト管理ですね (・▽・)v"
                pic1.Visible = True
            Case Is <= 10
                lblHyouka.Text = "もう少しなんだからガンバレ！"
                pic2.Visible = True
            Case Is > 10
                lblHyouka.Text = "やばい・・・早くリスケしないと・・・"
                pic3.Visible = True
        End Select
    End Sub

    Private Sub cmdDispAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDispAll.Click
        ' The button caption itself holds the toggle state.
        If cmdDispAll.Text = "Open" Then
            tView.ExpandAll()
            cmdDispAll.Text = "Close"
        Else
            tView.CollapseAll()
            cmdDispAll.Text = "Open"
        End If
    End Sub

    Private Sub pic1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic1.Click
        ' Starts the slide animation that Timer1_Tick plays once.
        Timer1.Enabled = True
    End Sub

    Private Sub pic2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic2.Click
        MsgBox("・・・。", MsgBoxStyle.OkOnly, "")
    End Sub

    Private Sub pic3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic3.Click
        MsgBox("・・・・・・。", MsgBoxStyle.OkOnly, "")
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim intTmp As Integer

        ' Moves pic1 left one pixel at a time from x 242 to 0, redrawing at each step, so the
        ' whole slide runs inside a single tick. Afterwards pic1 is put back and the timer is
        ' stopped, so the slide plays once per click.
        For intTmp = 242 To 0 Step -1
            pic1.Location = New System.Drawing.Point(intTmp, 240)
            Me.Refresh()
        Next
        pic1.Location = New System.Drawing.Point(242, 240)
        Me.Refresh()

        Timer1.Enabled = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' The subject and the task lines are escaped, while the fixed header text between them
            ' is passed as written.
            Process.Start("mailto:?&subject=" & Uri.EscapeDataString(MstrProjectName & "　のご連絡") & "&body=" & "%0D%0A%0D%0A%0D%0A－－－－－　スケ番のタスク状況　－－－－－－－－－－－－－－－－－" & "%0D%0A%0D%0A" & MstrText)
        Catch ex As Exception
            ' The second argument True keeps the text on the clipboard after the program exits.
            Clipboard.SetDataObject(MstrClipboardText, True)
            MsgBox("メーラー起動時にエラーが発生しました。" & vbCrLf & vbCrLf & _
                   "クリップボードに進捗状況をコピーしましたので" & vbCrLf & "手動でメーラーを起動してペーストしてお使いください。", MsgBoxStyle.Critical)
        End Try

    End Sub
End Class
