''' <summary>
''' Checks the detail pane of the search window: what it shows when the current row changes, how it
''' marks a row whose photo file is missing, and that double-clicking the photo starts explorer with
''' the file path. Each test seeds PhotoTbl and NippoTbl, then opens the search from the main
''' window. It inspects Form4 inside the callback that runs while the dialog is modal.
''' </summary>
Public Class PreviewTests
    Inherits MainWindowTest

    ''' <summary>
    ''' CreateDirectory returns the folder even if it already exists, so files left from earlier
    ''' runs may still be there.
    ''' </summary>
    Private ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "TalveTix preview")).FullName

    Private Function PhotoFile(name As String) As String
        ' A blank 8x8 PNG is enough for the preview to load an image, and the full path it returns
        ' is what gets stored in the record.
        Dim Bmp As New Drawing.Bitmap(8, 8)
        Bmp.Save(Path.Combine(Folder, name), Drawing.Imaging.ImageFormat.Png)
        Bmp.Dispose()
        Return Path.Combine(Folder, name)
    End Function

    ''' <summary>Searches for everything from the main window and runs act on the list.</summary>
    Private Sub Search(act As Action(Of Form4))
        Dim Main As Form1 = OpenMainWindow()
        ' The handler is registered before the click because ShowDialog blocks. The Watcher timer
        ' runs act while the dialog is open, and closing the form lets PerformClick return.
        WhenShown(Of Form4)(Sub(f)
                                act(f)
                                f.Close()
                            End Sub)
        Main.Button1.PerformClick()
    End Sub

    <Fact>
    Public Sub MovingToARowShowsItsPhotoFieldsAndThatDaysDiary()
        AddPhoto("P1", "09:00:00", "2026/12/01", "Harbour", PhotoFile("p1.png"), "Canon", "EOS R")
        AddPhoto("P2", "10:30:00", "2026/12/02", "Castle", PhotoFile("p2.png"), "Nikon", "Z6")
        AddDiary("2026/12/01", "Boats")
        AddDiary("2026/12/02", "Rain in the afternoon")
        Dim Shown As New List(Of String)
        Search(Sub(f)
                   ' Row 1 comes first and row 0 second, so each step really changes the current
                   ' row. Rows are listed by date, so row 1 is P2 and the expected list follows
                   ' that order.
                   For Each Row As Integer In {1, 0}
                       f.DataGridView1.CurrentCell = f.DataGridView1.Rows(Row).Cells(2)
                       Shown.Add(String.Join("|", f.Label1.Text, f.Label2.Text, f.TextBox4.Text, f.Label8.Text, f.Label9.Text, f.TextBox11.Text, f.TextBox2.Text, f.PictureBox7.Image IsNot Nothing))
                   Next
               End Sub)

        Assert.Equal({"撮影日時|2026/12/02 10:30:00|" & Path.Combine(Folder, "p2.png") & "|Nikon|Z6|Castle|Rain in the afternoon|True",
                      "撮影日時|2026/12/01 09:00:00|" & Path.Combine(Folder, "p1.png") & "|Canon|EOS R|Harbour|Boats|True"}, Shown)
    End Sub

    <Fact>
    Public Sub ARowWhoseFileIsMissingWarnsAndIsMarkedOnce()
        AddPhoto("P1", "09:00:00", "2026/12/01", "Harbour", PhotoFile("p1.png"))
        AddPhoto("P2", "10:30:00", "2026/12/02", "Castle", Path.Combine(Folder, "gone.png"))
        Dim Warning As String = Nothing, Comment As String = Nothing
        Search(Sub(f)
                   ' Row 1 is P2, whose gone.png was never written.
                   Dim Row As DataGridViewRow = f.DataGridView1.Rows(1)
                   f.DataGridView1.CurrentCell = Row.Cells(2)
                   ' Moving a second time within the same row checks that the mark is applied
                   ' once: the comment carries the prefix only a single time.
                   f.DataGridView1.CurrentCell = Row.Cells(3)
                   Warning = If(f.Label11.Visible, f.Label11.Text, "")
                   Comment = Row.Cells(5).Value.ToString()
               End Sub)

        Assert.Equal("！！！この登録情報の写真ファイルが見つかりません！！！", Warning)
        Assert.Equal("写真ファイルが見つかりませんCastle", Comment)
    End Sub

    <Fact>
    Public Sub DoubleClickingThePhotoHandsItsPathToExplorer()
        Dim Photo As String = PhotoFile("p1.png")
        Dim Record As String = Path.Combine(Folder, "explorer.txt")
        File.Delete(Record)
        ' A shell script named explorer.exe, put first on PATH, writes the argument it receives to
        ' Record. This lets the test see what the window passes to explorer.
        File.WriteAllText(Path.Combine(Folder, "explorer.exe"), "#!/bin/sh" & vbLf & "printf '%s' ""$1"" > '" & Record & "'" & vbLf)
        Diagnostics.Process.Start("chmod", "+x """ & Path.Combine(Folder, "explorer.exe") & """").WaitForExit()
        Environment.SetEnvironmentVariable("PATH", Folder & ":" & Environment.GetEnvironmentVariable("PATH"))
        AddPhoto("P1", "09:00:00", "2026/12/01", "Harbour", Photo)
        Search(Sub(f)
                   f.DataGridView1.CurrentCell = f.DataGridView1.Rows(0).Cells(2)
                   ' OnDoubleClick is protected, so it is invoked through reflection to raise
                   ' DoubleClick on the picture box as a real double-click would.
                   GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.PictureBox7, {EventArgs.Empty})
               End Sub)

        ' The started process runs independently, so Record is polled for up to 50 × 100 ms, which
        ' is 5 seconds.
        For Wait As Integer = 1 To 50
            If File.Exists(Record) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Equal(Photo, File.ReadAllText(Record))
    End Sub
End Class
