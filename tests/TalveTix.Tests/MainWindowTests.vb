''' <summary>
''' Checks the main window's statement runner against a fresh database, and how the window reacts
''' when the database file is missing. Each expected message box needs one queued button, and its
''' text is collected in Messages.
''' </summary>
Public Class MainWindowTests
    Inherits MainWindowTest

    <Fact>
    Public Sub MainWindowRunsStatementsOnTheDatabaseAndShowsFailures()
        AddPhoto("P1", "10:00:00", "2026/12/01", "a", "/photos/a.jpg")
        AddPhoto("P2", "11:00:00", "2026/12/01", "b", "/photos/b.jpg")
        Dim Main As Form1 = OpenMainWindow()

        Main.SQLBun = "UPDATE PhotoTbl SET Shubetu = '1'"
        Main.RInfoDBAccess()
        Assert.Equal(2, Main.UpdateCount)
        Assert.Equal({"1", "1"}, Column("SELECT Shubetu FROM PhotoTbl"))

        Answer("OK")
        Main.SQLBun = "UPDATE NoSuchTbl SET Shubetu = '1'"
        Main.RInfoDBAccess()
        ' The missing table makes the command throw, so UpdateCount stays at the 0 set before the
        ' attempt.
        Assert.Equal(0, Main.UpdateCount)
        Assert.Contains("UPDATE NoSuchTbl SET Shubetu = '1'", Messages.Single())
    End Sub

    <Fact>
    Public Sub MainWindowSaysSoWhenTheDatabaseIsMissing()
        ' This deletes the file that the base constructor made, so opening fails during Load and
        ' the shown exception text names the file.
        File.Delete(DbPath)
        Answer("OK")
        OpenMainWindow()
        Assert.Contains("PhotoDiary.mdb", Messages.Single())
    End Sub
End Class
