Imports System.IO
Imports System.Reflection

''' <summary>
''' The tray jobs: start, the check days, registering the workbook, and 終了.
''' </summary>
Public Class TrayTests
    Implements IDisposable

    ''' <summary>The config as it was before each test; the tests that save put it back.</summary>
    Private ReadOnly configBefore As String = File.ReadAllText(ConfigPath)

    ''' <summary>
    ''' xUnit makes a new instance for every test, so configBefore is read again before each one and
    ''' written back afterwards, keeping one test's saves out of the next.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        File.WriteAllText(ConfigPath, configBefore)
    End Sub

    ''' <summary>
    ''' The subclass exposes the protected drag handlers, so drag events can be raised without a
    ''' real mouse drag.
    ''' </summary>
    Private Class DropTarget
        Inherits DropArea

        Sub DragIn(ByVal e As DragEventArgs)
            OnDragEnter(e)
        End Sub

        Sub Drop(ByVal e As DragEventArgs)
            OnDragDrop(e)
        End Sub
    End Class

    Private Shared Function Dragged(ByVal ParamArray paths() As String) As DragEventArgs
        ' The data carries the paths as a FileDrop list; Effect starts as None, so whatever the
        ' handler sets is what the test reads back.
        Return New DragEventArgs(New DataObject(DataFormats.FileDrop, paths), 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
    End Function

    <Fact>
    Public Sub LoadReadsBothSettingsAndHidesTheForm()
        ' Show runs Load, which must take both values from the config and then hide the form.
        Using start As New Start
            start.Show()
            Assert.Equal("schedule.xlsx", Common.PstrSukebanPath)
            Assert.Equal(5, Common.PintCheckDay)
            Assert.Equal("5", start.ToolStripTextBox1.Text)
            Assert.False(start.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub SavesRewriteTheConfigBesideTheExe()
        Common.SaveCheckDay("15")
        Common.SaveFilePath("/data/schedule.xlsx")
        ' Saved reads the config file back from disk, so these asserts prove the file itself was
        ' rewritten, not just values held in memory.
        Assert.Equal("15", Saved("CheckDay"))
        Assert.Equal("/data/schedule.xlsx", Saved("SukebanPath"))
    End Sub

    <Fact>
    Public Sub DragEnterTakesFilesAndRefusesAFolder()
        ' GetTempFileName creates a real empty file, while GetTempPath is a folder, so the second
        ' drag mixes a file with a folder and must be refused as a whole.
        Dim file As String = Path.GetTempFileName()
        Using drop As New DropTarget
            Dim e As DragEventArgs = Dragged(file)
            drop.DragIn(e)
            Assert.Equal(DragDropEffects.Copy, e.Effect)

            e = Dragged(file, Path.GetTempPath())
            drop.DragIn(e)
            Assert.Equal(DragDropEffects.None, e.Effect)
        End Using
    End Sub

    <Fact>
    Public Sub DragDropRegistersTheFirstPath()
        Dim first As String = Path.GetTempFileName()
        Dim drop As New DropTarget
        ' Two files are dropped; only the first is registered in memory and in the config, one
        ' message names it, and the drop form disposes itself afterwards.
        Dim texts As List(Of String) = Answer(Sub() drop.Drop(Dragged(first, Path.GetTempFileName())))
        Assert.Equal(first, Common.PstrSukebanPath)
        Assert.Equal(first, Saved("SukebanPath"))
        Assert.Equal({"[ " & first & " ] を管理スケ番に設定しました。"}, texts)
        Assert.True(drop.IsDisposed)
    End Sub

    <Theory>
    <InlineData("ab")>
    <InlineData("-3")>
    <InlineData(".5")>
    Public Sub CheckDaysBoxRefusesAllButWholeNumbersFrom0To99(ByVal text As String)
        ' Read first so the test can show that a refused entry leaves the saved value as it was.
        Dim before As String = Saved("CheckDay")
        Using start As New Start
            start.Show()
            start.ToolStripTextBox1.Text = text
            ' OnKeyDown is protected, so reflection delivers the Enter key to the box; each input
            ' yields the range message and keeps the 5 set by Load.
            Dim onKeyDown As MethodInfo = GetType(ToolStripControlHost).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim texts As List(Of String) = Answer(Sub() onKeyDown.Invoke(start.ToolStripTextBox1, {New KeyEventArgs(Keys.Enter)}))
            Assert.Equal({"0～99で設定してください。"}, texts)
            Assert.Equal(5, Common.PintCheckDay)
            Assert.Equal(before, Saved("CheckDay"))
        End Using
    End Sub

    ''' <summary>
    ''' Under Mono, Enter in the box closes the menu and clicks the box.
    ''' </summary>
    <Fact>
    Public Sub EnterClickSavesTheCheckDays()
        Using start As New Start
            start.Show()
            start.ToolStripTextBox1.Text = "12"
            Dim texts As List(Of String) = Answer(Sub() start.ToolStripTextBox1.PerformClick())
            Assert.Equal({"スケ番のチェック日数を [ 12 ] 日前に設定しました。"}, texts)
            Assert.Equal(12, Common.PintCheckDay)
            Assert.Equal("12", Saved("CheckDay"))
        End Using
    End Sub

    <Fact>
    Public Sub EndDisposesTheTrayIconWithTheForm()
        Dim start As New Start
        Dim iconDisposed As Boolean = False
        start.Show()
        ' The handler is attached after Show and records through the closure whether the tray icon
        ' was disposed.
        AddHandler start.NotifyIcon1.Disposed, Sub() iconDisposed = True
        ' 終了 must dispose both the form and its tray icon.
        start.EndToolStripMenuItem.PerformClick()
        Assert.True(start.IsDisposed)
        Assert.True(iconDisposed)
    End Sub
End Class
