Imports System.Reflection

''' <summary>
''' The check window on schedule.xlsx, read through the Excel stand-in as チェック opens it.
''' </summary>
Public Class DispAreaTests

    ''' <summary>Opens the window with CheckDay set so that tasks due up to the cutoff are listed.</summary>
    Private Shared Function Opened(ByVal cutoff As Date) As DispArea
        Common.PstrSukebanPath = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "schedule.xlsx")
        ' CheckDay is the whole number of days from today to the cutoff, so the listing stays
        ' pinned to the cutoff date whatever day the tests run; with today at 10 Jan 2027 and a
        ' cutoff of 15 Jan 2027 it is 5, and once today passes the cutoff it goes negative.
        Common.PintCheckDay = (cutoff - Today).Days
        Dim area As New DispArea
        ' Show runs the form's Load, so the tree, count and labels are already filled when the
        ' caller asserts; each caller disposes the form with Using.
        area.Show()
        Return area
    End Function

    ''' <summary>
    ''' Flattens the tree depth-first, parent before children, adding one space of indent per level
    ''' and " (red)" for red text, so a whole tree compares as one ordered array.
    ''' </summary>
    Private Shared Function Lines(ByVal nodes As TreeNodeCollection, Optional ByVal indent As String = "") As List(Of String)
        Dim result As New List(Of String)
        For Each node As TreeNode In nodes
            result.Add(indent & node.Text & If(node.ForeColor = Color.Red, " (red)", ""))
            result.AddRange(Lines(node.Nodes, indent & " "))
        Next
        Return result
    End Function

    Private Shared Sub ClickOn(ByVal control As Control)
        ' OnClick is protected on Control and a PictureBox has no PerformClick, so reflection
        ' raises Click directly.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub CheckListsUnfinishedTasksDueByTheCheckDays()
        Using area As DispArea = Opened(#1/15/2027#)
            Assert.Equal({"設計",
                          " 要件まとめ(佐藤)(" & CStr(#1/5/2027#) & ")",
                          " 画面",
                          "  画面設計(鈴木)(" & CStr(#1/8/2027#) & ") (red)",
                          "  帳票設計(田中)(" & CStr(#1/10/2027#) & ")"}, Lines(area.tView.Nodes))
            ' The count covers only the three dated task lines, not the two group nodes above
            ' them.
            Assert.Equal("3 件", area.lblCount.Text)
            Assert.Equal("もう少しなんだからガンバレ！", area.lblHyouka.Text)
            Assert.True(area.pic2.Visible)
            Assert.Equal({"・・・。"}, Answer(Sub() ClickOn(area.pic2)))
        End Using
    End Sub

    <Fact>
    Public Sub OpenExpandsAndCloseCollapsesTheTree()
        Using area As DispArea = Opened(#1/15/2027#)
            ' The first click expands the whole tree, down to the nested 画面 node, and relabels the
            ' button; the second collapses it again.
            area.cmdDispAll.PerformClick()
            Assert.True(area.tView.Nodes(0).Nodes(1).IsExpanded)
            Assert.Equal("Close", area.cmdDispAll.Text)
            area.cmdDispAll.PerformClick()
            Assert.False(area.tView.Nodes(0).IsExpanded)
            Assert.Equal("Open", area.cmdDispAll.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Mono here cannot open a mailto: link, so the text goes to the clipboard; tasks directly under
    ''' a top-level item are left out of it.
    ''' </summary>
    <Fact>
    Public Sub MailPutsTheTasksUnderSubLevelItemsOnTheClipboard()
        Using area As DispArea = Opened(#1/15/2027#)
            ' The mail button fails to open a mailto link here, so exactly one error box is
            ' expected, and the clipboard gets only the two tasks under 画面, each followed by a
            ' blank line.
            Dim texts As List(Of String) = Answer(Sub() area.Button1.PerformClick())
            Assert.Equal({"メーラー起動時にエラーが発生しました。" & vbCrLf & vbCrLf & "クリップボードに進捗状況をコピーしましたので" & vbCrLf & "手動でメーラーを起動してペーストしてお使いください。"}, texts)
            Assert.Equal("■【重要】画面設計(鈴木)(" & CStr(#1/8/2027#) & ")" & vbCrLf & vbCrLf &
                         "■帳票設計(田中)(" & CStr(#1/10/2027#) & ")" & vbCrLf & vbCrLf, Clipboard.GetText())
        End Using
        ' With a cutoff of 7 Jan only 要件まとめ is listed, and it sits directly under the top-level
        ' item, so the clipboard ends up empty while the error box still appears once.
        Using area As DispArea = Opened(#1/7/2027#)
            Assert.Single(Answer(Sub() area.Button1.PerformClick()))
            Assert.Equal("", Clipboard.GetText())
        End Using
    End Sub

    <Fact>
    Public Sub EvaluationAndPictureFollowTheCount()
        Using area As DispArea = Opened(#1/1/2027#)
            Assert.Equal("0 件", area.lblCount.Text)
            Assert.Equal("完璧なプロジェクト管理ですね (・▽・)v", area.lblHyouka.Text)
            Assert.True(area.pic1.Visible)
            ClickOn(area.pic1)
            ' Messages are pumped for at most 10 seconds so Timer1's ticks can run; the loop stops
            ' once the timer disables itself or the time is up.
            Dim until As Date = Now.AddSeconds(10)
            While area.Timer1.Enabled AndAlso Now < until
                Application.DoEvents()
            End While
            Assert.False(area.Timer1.Enabled)
            Assert.Equal(New Point(242, 240), area.pic1.Location)
        End Using
        Using area As DispArea = Opened(#2/15/2027#)
            ' A later cutoff takes in more tasks, 12 here, which selects the third evaluation text
            ' and picture.
            Assert.Equal("12 件", area.lblCount.Text)
            Assert.Equal("やばい・・・早くリスケしないと・・・", area.lblHyouka.Text)
            Assert.True(area.pic3.Visible)
            Assert.Equal({"・・・・・・。"}, Answer(Sub() ClickOn(area.pic3)))
        End Using
    End Sub
End Class
