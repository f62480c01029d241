''' <summary>
''' Searches the photo records for a keyword and lists the matches, with a preview of the chosen
''' photo and its related report text. Loading, or pressing the search button, first clears the
''' Shubetu mark on every PhotoTbl row. It then sets the mark to '1' on photos whose own text
''' matches, and on photos whose TaishoHiduke equals the date of a matching NippoTbl row.
''' PhotoDGV1DispKai then lists only the marked rows. Selecting a grid row loads its image file into
''' PictureBox7 and fills the detail labels. The command and reader fields are shared by every
''' method and are replaced on each query.
''' </summary>
Public Class Form4
    Private Com As System.Data.OleDb.OleDbCommand
    Private SQLSelectRec As String
    Private DRead As System.Data.OleDb.OleDbDataReader
    Private WkBuf As String

    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TextBox1.Text = Form1.KensakuKeyWord

        '===========================================================
        '        Loadイベント:登録情報の検索一覧(Form4) 
        '===========================================================
        Me.Cursor = Cursors.WaitCursor
        ' Marks left by an earlier search are cleared first, so that after a new search through
        ' Button7 only rows matching the current keyword are listed.
        Form1.SQLBun = "UPDATE PhotoTbl SET Shubetu = ''"
        Form1.RInfoDBAccess()
        '
        SQLSelectRec = "Select * From PhotoTbl"
        Try
            Com = New System.Data.OleDb.OleDbCommand(SQLSelectRec, Form1.cn)
            DRead = Com.ExecuteReader
        Catch ex As Exception
            Form1.DBSelectErrorMsg(SQLSelectRec, ex.Message)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        '
        While DRead.Read
            ' Columns 1, 2, 3, 6, 7 and 8 are joined with no separator and compared in lower case.
            ' So keyword "Sea" matches a column holding "seaside". An empty keyword matches every
            ' row, because Contains of an empty string is always True.
            WkBuf = DRead.GetString(1) & DRead.GetString(2) & DRead.GetString(3) & _
                DRead.GetString(6) & DRead.GetString(7) & DRead.GetString(8)
            If WkBuf.ToLower.Contains(Form1.KensakuKeyWord.ToLower) Then
                ' Single quotes in the ID are doubled so the SQL literal stays closed. For
                ' example, O'Neil becomes 'O''Neil'.
                Form1.SQLBun = "UPDATE PhotoTbl SET Shubetu = '1' WHERE PhotoID = '" & DRead.GetString(0).Replace("'", "''") & "'"
                Form1.RInfoDBAccess()
            End If
        End While
        DRead.Close()
        '
        SQLSelectRec = "Select * From NippoTbl"
        Try
            Com = New System.Data.OleDb.OleDbCommand(SQLSelectRec, Form1.cn)
            DRead = Com.ExecuteReader
        Catch ex As Exception
            Form1.DBSelectErrorMsg(SQLSelectRec, ex.Message)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try
        While DRead.Read
            ' A report whose column 3 contains the keyword marks every photo taken on that
            ' report's date (column 2), even when the photo's own text does not match.
            If DRead.GetString(3).ToLower.Contains(Form1.KensakuKeyWord.ToLower) Then
                Form1.SQLBun = "UPDATE PhotoTbl SET Shubetu = '1' WHERE TaishoHiduke = '" & DRead.GetString(2).Replace("'", "''") & "'"
                Form1.RInfoDBAccess()
            End If
        End While
        DRead.Close()
        '
        PhotoDGV1DispKai()

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        '===========================================================
        '      CLSボタンｸﾘｯｸ時:登録情報の検索一覧(Form4) 
        '===========================================================
        '
        ' 以下は　条件によっては頻繁にOutOfMemoryの例外が発生するため
        Dim Bmp As New Bitmap(10, 10)
        '  必ず、Disposeしないと　例外が発生する
        Try
            Me.PictureBox7.Image.Dispose()
            Me.PictureBox7.Image = Nothing
            '  PictureBox の表示をクリアーする
            '  PictureBox の大きさは 10×10 なので実質は何も表示されない
            Me.PictureBox7.Image = Bmp
            Me.PictureBox7.Image.Dispose()
            Me.PictureBox7.Image = Nothing
        Catch ex As Exception
        End Try
        Bmp.Dispose()
        '
        Me.Close()

    End Sub

    Private Sub PhotoDGV1DispKai()

        '===========================================================
        '       DataGridView1表示開始処理：登録情報の検索一覧(Form4) 
        '===========================================================
        Dim SaidaiKosuu, HyoujiKosuu, SaishuHyoujiNo As Integer

        SaishuHyoujiNo = 0
        '
        SQLSelectRec = "Select * From PhotoTbl ORDER BY TaishoHiduke ASC, SKTime ASC"
        Try
            Com = New System.Data.OleDb.OleDbCommand(SQLSelectRec, Form1.cn)
            DRead = Com.ExecuteReader
        Catch ex As Exception
            Form1.DBSelectErrorMsg(SQLSelectRec, ex.Message)
            Exit Sub
        End Try
        '
        DataGridView1.Rows.Clear()
        '  ２件目以降のOnFormActiveでは　次行は例外が発生するため
        Try
            Me.PictureBox7.Image.Dispose()
            Me.PictureBox7.Image = Nothing
        Catch ex As Exception
        End Try
        ' The detail fields are emptied so they show nothing from a row picked in an earlier
        ' listing.
        Me.Label2.Text = ""
        Me.Label8.Text = ""
        Me.Label9.Text = ""
        Me.Label11.Text = ""
        Me.TextBox2.Text = ""
        Me.TextBox4.Text = ""
        Me.TextBox11.Text = ""
        HyoujiKosuu = 0
        '
        While DRead.Read
            ' Only rows marked '1' by the search in Form4_Load are added. Unmarked rows are
            ' skipped and take no number.
            If DRead.GetString(4) = "1" Then
                ' Numbering is 1-based: the first shown row gets "1", the second "2".
                WkBuf = (HyoujiKosuu + 1).ToString
                If SaidaiKosuu.ToString.Length - WkBuf.Length = 1 Then
                    WkBuf = " " & WkBuf
                ElseIf SaidaiKosuu.ToString.Length - WkBuf.Length = 2 Then
                    WkBuf = "  " & WkBuf
                ElseIf SaidaiKosuu.ToString.Length - WkBuf.Length = 3 Then
                    WkBuf = "   " & WkBuf
                ElseIf SaidaiKosuu.ToString.Length - WkBuf.Length = 4 Then
                    WkBuf = "    " & WkBuf
                ElseIf SaidaiKosuu.ToString.Length - WkBuf.Length = 5 Then
                    WkBuf = "      " & WkBuf
                End If
                '
                DataGridView1.Rows.Add(DRead.GetString(0), WkBuf, DRead.GetString(2),
                   DRead.GetString(1), DRead.GetString(6), DRead.GetString(3),
                   DRead.GetString(7), DRead.GetString(8))
                If DRead.GetString(5) = "1" Then
                    SaishuHyoujiNo = HyoujiKosuu
                End If
                ' HyoujiKosuu counts the rows shown. If it stays 0, the not-found message is shown
                ' below.
                HyoujiKosuu = HyoujiKosuu + 1
            End If
        End While
        DRead.Close()
        '
        If HyoujiKosuu = 0 Then
            Me.Label11.Text = "検索キーワードを含むレコードが検索できませんでした！"
        End If

    End Sub

    ''' <summary>
    ''' The row is taken from CurrentRow rather than e.RowIndex, so this also works when called from
    ''' CellEnter.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        '===========================================================
        '     DataGridView1がクリックされた時の処理：登録情報の検索一覧(Form4) 
        '===========================================================
        Dim NippoRead As System.Data.OleDb.OleDbDataReader
        '
        Dim dr As DataGridViewRow = DataGridView1.Rows(DataGridView1.CurrentRow.Index)
        Dim Str As String
        '
        Try
            '  以降の処理で例外が発生する場合がある
            Try
                Me.PictureBox7.Image.Dispose()
                Me.PictureBox7.Image = Nothing
            Catch ex As Exception
            End Try
            '
            Me.PictureBox7.Image = System.Drawing.Bitmap.FromFile(dr.Cells(4).Value)
            Me.PictureBox7.SizeMode = PictureBoxSizeMode.Zoom
            Me.Label11.Visible = False
        Catch ex As Exception
            Me.Label11.Text = "！！！この登録情報の写真ファイルが見つかりません！！！"
            Me.Label11.Visible = True
            ' Any earlier "not found" prefix is removed before it is added again. Repeated clicks
            ' on the same missing file then leave exactly one prefix: "abc" becomes
            ' "写真ファイルが見つかりませんabc" every time.
            dr.Cells(5).Value = dr.Cells(5).Value.ToString.Replace("写真ファイルが見つかりません", "")
            dr.Cells(5).Value = "写真ファイルが見つかりません" & dr.Cells(5).Value
            ' The details of the row shown before are cleared, so none of them stands for this row.
            Me.Label2.Text = ""
            Me.Label8.Text = ""
            Me.Label9.Text = ""
            Me.TextBox2.Text = ""
            Me.TextBox4.Text = ""
            Me.TextBox11.Text = ""
            Exit Sub
        End Try
        '
        Me.Label2.Text = dr.Cells(2).Value & " " & dr.Cells(3).Value
        Me.TextBox4.Text = dr.Cells(4).Value
        Me.Label8.Text = dr.Cells(6).Value
        Me.Label9.Text = dr.Cells(7).Value
        Me.TextBox11.Text = dr.Cells(5).Value
        ' Cleared first, so the box stays empty when no report matches or the query fails, since
        ' the Catch below is silent.
        Me.TextBox2.Text = ""
        Str = "Select * From NippoTbl WHERE TrgtDay = ?"
        Try
            Com = New System.Data.OleDb.OleDbCommand(Str, Form1.cn)
            ' OleDb binds ? placeholders by position, so the parameter name does not affect the
            ' match. The value is cell 2, the photo's date column.
            Com.Parameters.AddWithValue("TrgtDay", dr.Cells(2).Value)
            NippoRead = Com.ExecuteReader
            While NippoRead.Read
                ' When several reports share the date, each overwrites the last, so only the final
                ' row's column 3 remains.
                Me.TextBox2.Text = NippoRead.GetString(3)
            End While
            NippoRead.Close()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter

        '===========================================================
        '     DataGridView1からフォーカスを受け取った時の処理：登録情報の検索一覧(Form4) 
        '===========================================================
        ' Under Mono, Rows.Add fires CellEnter before the new row's values are set.
        If DataGridView1.Rows(e.RowIndex).Cells(4).Value Is Nothing Then
            Exit Sub
        End If

        ' Forwarding to the click handler means keyboard moves between rows show the same photo
        ' and details as a mouse click.
        DataGridView1_CellClick(sender, e)

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        '===========================================================
        '     「検索」ボタンのクリック時の処理：登録情報の検索一覧(Form4)
        '===========================================================

        Form1.KensakuKeyWord = Me.TextBox1.Text
        ' Form4_Load copies the keyword just stored back into TextBox1, then repeats the whole
        ' mark-and-list pass with it.
        Form4_Load(sender, e)

    End Sub

    Private Sub PictureBox7_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.DoubleClick

        '===========================================================
        '        写真エリアがダブルクリックされた時の処理：登録情報の検索一覧(Form4) 
        '===========================================================
        '
        If DataGridView1.CurrentRow Is Nothing Then
            Exit Sub
        End If
        Dim dr As DataGridViewRow = DataGridView1.Rows(DataGridView1.CurrentRow.Index)
        '
        Process1.StartInfo.FileName = "explorer.exe"
        ' The path is wrapped in double quotes so a path with spaces reaches explorer.exe as one
        ' argument.
        Process1.StartInfo.Arguments = """" & dr.Cells(4).Value & """"
        Process1.Start()
        '
        Try
            ' The image shown is disposed first, so that its file is not kept locked.
            If Me.PictureBox7.Image IsNot Nothing Then Me.PictureBox7.Image.Dispose()
            Me.PictureBox7.Image = Nothing
            ' The photo is reloaded after Explorer is started. A load failure is ignored, leaving
            ' the picture empty.
            Me.PictureBox7.Image = System.Drawing.Bitmap.FromFile(dr.Cells(4).Value)
            Me.PictureBox7.SizeMode = PictureBoxSizeMode.Zoom
        Catch ex As Exception
        End Try

    End Sub

End Class
