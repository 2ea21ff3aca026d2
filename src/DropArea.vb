''' <summary>
''' Lets the user choose a file by dropping it on this form. DragEnter grants the Copy effect only
''' when every dropped path is an existing file, so only such drops reach DragDrop. DragDrop saves
''' the first path through Common.SaveFilePath, stores it in Common.PstrSukebanPath, confirms it in
''' a message and closes the form.
''' </summary>
Public Class DropArea

    Private Sub DropArea_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        Dim files() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())

        ' When several files are dropped, only the first path is kept.
        Dim savePth As String = files(0)
        Call SukebanChecker.Common.SaveFilePath(savePth)
        Common.PstrSukebanPath = savePth
        MsgBox("[ " & savePth & " ] を管理スケ番に設定しました。")

        Dispose()

    End Sub

    Private Sub DropArea_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        If Not e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Exit Sub
        End If

        'ドロップされたすべてのファイル名を取得
        Dim fileName() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
        Dim i As Integer
        For i = 0 To fileName.Length - 1
            'ファイルでないものはすべて受け付けない
            If Not System.IO.File.Exists(fileName(i)) Then
                Exit Sub
            End If
        Next

        e.Effect = DragDropEffects.Copy
    End Sub


    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Dispose()
    End Sub

End Class
