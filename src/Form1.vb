''' <summary>
''' Keeps one OLE DB connection to PhotoDiary.mdb in the program folder, opens it on load and closes
''' it when the window closes, and exposes public fields that the other forms share. Another form
''' puts an update statement in SQLBun, calls RInfoDBAccess and then reads UpdateCount. Errors are
''' shown in a message box rather than thrown. Button1 passes the search box text through
''' KensakuKeyWord and opens Form4 modally, and Button2 opens Form3 modally.
''' </summary>
Public Class Form1
    Public cn As System.Data.OleDb.OleDbConnection
    Public SQLBun As String                 '更新系SQL文（RInfoDBAccessで実行）
    Public UpdateCount As Integer           'RInfoDBAccessで変更されたレコード数
    Public KensakuKeyWord As String = ""    '検索キーワード
    Public KosinSumi As String = ""         '登録情報を更新したとき "1"
    Public PhotoFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '===========================================================
        '        Loadイベント:写真日記帳データベースの接続
        '===========================================================
        Try
            ' If Open throws, cn stays assigned but unopened, and the message box is the only sign
            ' of it. Any later RInfoDBAccess call then ends in its own error message.
            cn = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" &
                System.IO.Path.Combine(Application.StartupPath, "PhotoDiary.mdb"))
            cn.Open()
        Catch ex As Exception
            MessageBox.Show("データベースに接続できませんでした。" & vbCrLf & ex.Message, "写真日記帳")
        End Try

    End Sub

    Private Sub Form1_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' cn is Nothing when building the connection failed during Load, so Close is skipped.
        If cn IsNot Nothing Then
            cn.Close()
        End If
    End Sub

    Public Sub RInfoDBAccess()

        '===========================================================
        '        SQLBun の更新系SQL文を実行し、変更件数を UpdateCount に設定
        '===========================================================
        Dim Com As System.Data.OleDb.OleDbCommand

        ' The count is reset before the attempt so that a failed statement leaves 0 instead of the
        ' previous count. For example, an UPDATE that touches two rows sets 2.
        UpdateCount = 0
        Try
            Com = New System.Data.OleDb.OleDbCommand(SQLBun, cn)
            UpdateCount = Com.ExecuteNonQuery()
        Catch ex As Exception
            ' The statement text goes into the message so the failing SQL is visible. Nothing is
            ' rethrown, so the caller continues with UpdateCount at 0.
            DBSelectErrorMsg(SQLBun, ex.Message)
        End Try

    End Sub

    Public Sub DBSelectErrorMsg(ByVal sql As String, ByVal msg As String)
        MessageBox.Show("データベースのアクセスでエラーが発生しました。" & vbCrLf & sql & vbCrLf & msg, "写真日記帳")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The field is set before ShowDialog so that it is already in place when the search window
        ' opens.
        KensakuKeyWord = TextBox1.Text
        Form4.ShowDialog()
        ' Disposing the default instance means the next click gets a fresh Form4 instead of the
        ' closed one.
        Form4.Dispose()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Form3.ShowDialog()
        Form3.Dispose()
    End Sub

End Class
