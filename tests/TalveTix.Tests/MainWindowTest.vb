' Base of the tests: makes the photo diary database from the shipped schema beside the test host,
' where the main window looks for it, opens the main window on it as the program does, and
' answers the modal windows that the forms open while a test clicks their buttons.
Public MustInherit Class MainWindowTest
    Implements IDisposable

    Protected ReadOnly DbPath As String = Path.Combine(Application.StartupPath, "PhotoDiary.mdb")
    Protected ReadOnly Messages As New List(Of String)
    Private ReadOnly Answers As New Queue(Of String)
    Private WithEvents Answerer As New Timer With {.Interval = 50}
    Private WithEvents Watcher As New Timer With {.Interval = 50}
    Private Pending As Func(Of Form, Boolean)
    Private Failure As Exception
    Private Main As Form1

    Protected Sub New()
        File.Delete(DbPath)
        File.WriteAllBytes(DbPath, New Byte() {})
        Execute(File.ReadAllText("PhotoDiary.sql"))
        Answerer.Start()
        Watcher.Start()
    End Sub

    Protected Sub AddPhoto(id As String, time As String, day As String, comment As String, path As String, Optional maker As String = "", Optional model As String = "")
        Execute("INSERT INTO PhotoTbl VALUES (?, ?, ?, ?, '', '', ?, ?, ?)", id, time, day, comment, path, maker, model)
    End Sub

    Protected Sub AddDiary(day As String, text As String)
        Execute("INSERT INTO NippoTbl VALUES (?, ?, ?, ?)", "N" & day, day & " 21:00", day, text)
    End Sub

    Protected Function OpenMainWindow() As Form1
        Main = TalveTix.My.MyProject.Forms.Form1
        Main.Show()
        Return Main
    End Function

    ''' <summary>The buttons to click, in order, on the message boxes that open next.</summary>
    Protected Sub Answer(ParamArray buttons() As String)
        Array.ForEach(buttons, AddressOf Answers.Enqueue)
    End Sub

    ''' <summary>Runs act on the next form of type T that opens; a failure in it fails the test.</summary>
    Protected Sub WhenShown(Of T As Form)(act As Action(Of T))
        Pending = Function(f As Form)
                      If Not TypeOf f Is T Then Return False
                      Pending = Nothing
                      act(DirectCast(f, T))
                      Return True
                  End Function
    End Sub

    Protected Function Column(sql As String) As List(Of String)
        Dim cn As New OleDbConnection("Data Source=" & DbPath)
        Dim Result As New List(Of String)
        cn.Open()
        Dim dr As OleDbDataReader = New OleDbCommand(sql, cn).ExecuteReader()
        While dr.Read()
            Result.Add(dr.GetString(0))
        End While
        dr.Close()
        cn.Close()
        Return Result
    End Function

    Private Sub Execute(sql As String, ParamArray values() As String)
        Dim cn As New OleDbConnection("Data Source=" & DbPath)
        cn.Open()
        Dim Com As New OleDbCommand(sql, cn)
        For Each Value As String In values
            Com.Parameters.AddWithValue("", Value)
        Next
        Com.ExecuteNonQuery()
        cn.Close()
    End Sub

    ' Two timers: a timer does not tick again while its own Tick runs, and a form's callback
    ' may open message boxes.
    Private Sub Answerer_Tick(sender As Object, e As EventArgs) Handles Answerer.Tick
        Dim Box As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso f.GetType().Name = "MessageBoxForm")
        If Box Is Nothing Then Return
        Messages.Add(CStr(Box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Box)))
        If Answers.Count = 0 Then
            Failure = If(Failure, New InvalidOperationException("unexpected message: " & Messages.Last()))
            Box.Close()
        Else
            Dim Text As String = Answers.Dequeue()
            Box.Controls.OfType(Of Button)().First(Function(b) b.Text = Text).PerformClick()
        End If
    End Sub

    Private Sub Watcher_Tick(sender As Object, e As EventArgs) Handles Watcher.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            Try
                If f.Visible AndAlso Pending IsNot Nothing AndAlso Pending(f) Then Return
            Catch ex As Exception
                Failure = If(Failure, ex)
                f.Close()
            End Try
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Answerer.Dispose()
        Watcher.Dispose()
        If Main IsNot Nothing Then Main.Close()
        File.Delete(DbPath)
        If Failure IsNot Nothing Then Throw New Exception(Failure.Message, Failure)
    End Sub
End Class
