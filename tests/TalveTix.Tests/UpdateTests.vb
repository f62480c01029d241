''' <summary>
''' Checks the maintenance window Form3: rewriting stored photo paths from one folder to another,
''' refusing a change to the same folder, and deleting records whose files are missing. Each action
''' is confirmed through queued message box answers. Every test closes Form3 with Button5, then
''' reads PhotoTbl and the main window's KosinSumi flag.
''' </summary>
Public Class UpdateTests
    Inherits MainWindowTest

    ''' <summary>Opens Form3 from the main window, runs act on it and closes it.</summary>
    Private Function Update(act As Action(Of Form3)) As Form1
        Dim Main As Form1 = OpenMainWindow()
        WhenShown(Of Form3)(Sub(f)
                                act(f)
                                ' Button5 ends the dialog so that Button2's ShowDialog returns and
                                ' Update can hand back the main window.
                                f.Button5.PerformClick()
                            End Sub)
        Main.Button2.PerformClick()
        Return Main
    End Function

    <Fact>
    Public Sub FolderChangeRewritesJustThePathsUnderTheOldFolder()
        AddPhoto("P1", "09:00:00", "2026/12/01", "a", "/old/pics/a.jpg")
        AddPhoto("P2", "10:00:00", "2026/12/01", "b", "/other/b.jpg")
        AddPhoto("P3", "11:00:00", "2026/12/01", "c", "/old/pics2/c.jpg")
        AddPhoto("P4", "12:00:00", "2026/12/01", "d", "/old/pics/old/pics/d.jpg")
        ' "Yes" confirms the rewrite and "OK" dismisses the report that follows.
        Answer("Yes", "OK")
        Dim Main As Form1 = Update(Sub(f)
                                       f.TextBox1.Text = "/old/pics"
                                       f.TextBox2.Text = "/new/pics"
                                       f.Button3.PerformClick()
                                   End Sub)

        ' Only paths that begin with the old folder followed by a separator change, and only that
        ' leading part is replaced. So /old/pics2 stays as it is, and the second /old/pics inside
        ' P4 is kept.
        Assert.Equal({"/new/pics/a.jpg", "/other/b.jpg", "/old/pics2/c.jpg", "/new/pics/old/pics/d.jpg"}, Column("SELECT Kakuno FROM PhotoTbl ORDER BY PhotoID"))
        Assert.Equal("1", Main.KosinSumi)
    End Sub

    <Fact>
    Public Sub FolderChangeToTheSameFolderChangesNothing()
        AddPhoto("P1", "09:00:00", "2026/12/01", "a", "/old/pics/a.jpg")
        Answer("OK")
        Dim Main As Form1 = Update(Sub(f)
                                       f.TextBox1.Text = "/old/pics"
                                       f.TextBox2.Text = "/old/pics"
                                       f.Button3.PerformClick()
                                   End Sub)

        ' Only one box appears, because a same-folder request is refused before any confirmation.
        ' That is also why KosinSumi stays empty.
        Assert.Contains("同じです", Messages.Single())
        Assert.Equal({"/old/pics/a.jpg"}, Column("SELECT Kakuno FROM PhotoTbl"))
        Assert.Equal("", Main.KosinSumi)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheRecordsOfMissingFilesAndCountsThem()
        ' A temp file really exists, so P2 is the one record that survives.
        Dim Kept As String = Path.GetTempFileName()
        AddPhoto("P1", "09:00:00", "2026/12/01", "a", "/gone/a.jpg")
        AddPhoto("P2", "10:00:00", "2026/12/01", "b", Kept)
        AddPhoto("P3", "11:00:00", "2026/12/01", "c", "/gone/c.jpg")
        Answer("Yes", "OK")
        Dim ChangeEnabled As Boolean = True
        Dim Main As Form1 = Update(Sub(f)
                                       f.Button4.PerformClick()
                                       ChangeEnabled = f.Button3.Enabled
                                   End Sub)

        ' Two of the three stored paths do not exist, which gives the count of 2.
        Assert.Equal("存在が確認できない写真ファイルの登録情報 2 件を削除しました。", Messages.Last())
        Assert.Equal({"P2"}, Column("SELECT PhotoID FROM PhotoTbl"))
        ' The folder-change button is disabled after the delete.
        Assert.False(ChangeEnabled)
        Assert.Equal("1", Main.KosinSumi)
        File.Delete(Kept)
    End Sub
End Class
