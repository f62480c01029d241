''' <summary>
''' Checks the keyword search. Form4 receives the keyword from the main window and lists photos that
''' match by their own fields or by that day's diary. Its own button searches again with a new
''' keyword. With no match, the list is empty and a message is shown.
''' </summary>
Public Class SearchTests
    Inherits MainWindowTest

    Private Shared Function Listed(f As Form4) As List(Of String)
        ' Each row reads as number then PhotoID, for example "1 P3". The number cell is trimmed
        ' before joining.
        Return f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value.ToString().Trim() & " " & r.Cells(0).Value.ToString()).ToList()
    End Function

    <Fact>
    Public Sub SearchListsPhotoAndDiaryMatchesByDateAndFromItsOwnButton()
        AddPhoto("P1", "09:00:00", "2026/12/02", "Beach walk", "/photos/p1.jpg")
        AddPhoto("P2", "10:00:00", "2026/12/01", "Lunch", "/photos/p2.jpg")
        AddPhoto("P3", "08:00:00", "2026/12/01", "Dawn", "/photos/p3.jpg")
        AddPhoto("P4", "07:00:00", "2026/11/30", "Hill", "/photos/p4.jpg", "Canon", "Mountain X")
        AddDiary("2026/12/01", "We went to the BEACH")
        AddDiary("2026/11/30", "Rain")
        Dim Main As Form1 = OpenMainWindow()
        Dim First As List(Of String) = Nothing, Second As List(Of String) = Nothing
        Dim Box As String = Nothing
        WhenShown(Of Form4)(Sub(f)
                                Box = f.TextBox1.Text
                                First = Listed(f)
                                f.TextBox1.Text = "mountain"
                                f.Button7.PerformClick()
                                Second = Listed(f)
                                ' This callback never closes Form4 itself, so Button1 has to end
                                ' the dialog for the main window's click to return.
                                f.Button1.PerformClick()
                            End Sub)

        Main.TextBox1.Text = "beach"
        Main.Button1.PerformClick()

        Assert.Equal("beach", Box)
        ' P1 matches by its comment, while P2 and P3 match only through the diary of 2026/12/01,
        ' with letter case ignored in both. Rows are in date then time order, so the 08:00 photo
        ' P3 comes before the 10:00 photo P2.
        Assert.Equal({"1 P3", "2 P2", "3 P1"}, First)
        ' After Button7, only P4 matches "mountain", through its camera model "Mountain X". The
        ' earlier diary matches are gone.
        Assert.Equal({"1 P4"}, Second)
    End Sub

    <Fact>
    Public Sub SearchWithoutMatchSaysNothingWasFound()
        AddPhoto("P1", "09:00:00", "2026/12/02", "Beach walk", "/photos/p1.jpg")
        Dim Main As Form1 = OpenMainWindow()
        Dim Rows As Integer = -1
        Dim Message As String = Nothing
        WhenShown(Of Form4)(Sub(f)
                                Rows = f.DataGridView1.Rows.Count
                                Message = f.Label11.Text
                                f.Close()
                            End Sub)

        Main.TextBox1.Text = "nowhere"
        Main.Button1.PerformClick()

        Assert.Equal(0, Rows)
        Assert.Equal("検索キーワードを含むレコードが検索できませんでした！", Message)
    End Sub
End Class
