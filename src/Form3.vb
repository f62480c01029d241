' Keeps the photo registrations in PhotoTbl in step with where the files actually are. Two buttons
' use one shared folder dialog, opened at Form1.PhotoFolder, to pick an old folder and a new one.
' A third button rewrites the stored path in column 6 (Kakuno) for every row under the old folder.
' A fourth deletes rows whose file no longer exists. Both table jobs read all rows over Form1.cn
' and, for each row, put an SQL statement in Form1.SQLBun and run it with Form1.RInfoDBAccess,
' then set Form1.KosinSumi to "1".
Imports System.Data.OleDb      'データベース用
Imports System.IO


Public Class Form3

    ''' <summary>
    ''' The same command field is reused by the relocate and cleanup handlers and is replaced on
    ''' each run.
    ''' </summary>
    Dim Com As OleDbCommand

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        FolderBrowserDialog1.SelectedPath = Form1.PhotoFolder
        FolderBrowserDialog1.Description = "写真が格納されていたフォルダを指定して下さい。"
        ' The new-folder button is hidden, so the dialog offers only folders that already exist.
        FolderBrowserDialog1.ShowNewFolderButton = False

        'ダイアログボックスの表示
        Dim dr As DialogResult = FolderBrowserDialog1.ShowDialog()

        If dr = DialogResult.OK Then
            TextBox1.Text = FolderBrowserDialog1.SelectedPath
        End If

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click


        FolderBrowserDialog1.SelectedPath = Form1.PhotoFolder
        FolderBrowserDialog1.Description = "写真を移動した先の格納フォルダを指定して下さい。"
        FolderBrowserDialog1.ShowNewFolderButton = False

        'ダイアログボックスの表示
        Dim dr As DialogResult = FolderBrowserDialog1.ShowDialog()

        If dr = DialogResult.OK Then
            TextBox2.Text = FolderBrowserDialog1.SelectedPath
        End If

    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Dim sql As String    'SQL文
        Dim dr As OleDbDataReader
        Dim ChkFolder As String
        Dim ReplaceStr As String

        If TextBox1.Text = "" Then
            MessageBox.Show("格納元のフォルダを指定して下さい！ ", "写真日記帳")
            Exit Sub
        ElseIf TextBox2.Text = "" Then
            MessageBox.Show("格納先のフォルダを指定して下さい！！ ", "写真日記帳")
            Exit Sub
        ElseIf TextBox1.Text = TextBox2.Text Then
            MessageBox.Show("格納元のフォルダと格納先のフォルダが同じです！ ", "写真日記帳")
            Exit Sub
        End If

        If MessageBox.Show("写真格納フォルダを「" & TextBox1.Text & "」から「" & TextBox2.Text & "」へ変更しますか？", "写真日記帳",
                      MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then

            Exit Sub
        End If

        ' The wait cursor is put back to default on both the error exit and the normal end.
        Me.Cursor = Cursors.WaitCursor


        'フォトテーブルの検索
        sql = "Select * From PhotoTbl"
        Try
            Com = New OleDbCommand(sql, Form1.cn)
            dr = Com.ExecuteReader()
        Catch ex As Exception
            Call Form1.DBSelectErrorMsg(sql, ex.Message)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        ' One separator is always appended, so "C:\Photos" or "C:\Photos\" both give "C:\Photos\",
        ' and "C:\Photos2\a.jpg" does not match.
        ChkFolder = TextBox1.Text.TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
        Do While dr.Read()

            ' Column 6 holds the stored path; only a path that starts with the old folder and a
            ' separator is under it, and only that leading folder is replaced (the separator stays).
            If dr.GetString(6).StartsWith(ChkFolder) Then     '前フォルダの下にあるか
                ' Example: new folder "D:\Pics" and stored "C:\Photos\2020\a.jpg" give the tail
                ' "\2020\a.jpg" and the result "D:\Pics\2020\a.jpg".
                ReplaceStr = TextBox2.Text.TrimEnd(Path.DirectorySeparatorChar) & dr.GetString(6).Substring(ChkFolder.Length - 1)

                '登録情報を更新
                Form1.SQLBun = "UPDATE PhotoTbl SET Kakuno = '" & ReplaceStr.Replace("'", "''") & "' WHERE PhotoID = '" & dr.GetString(0).Replace("'", "''") & "'"
                Call Form1.RInfoDBAccess()

            End If

        Loop
        dr.Close()

        MessageBox.Show("写真格納フォルダの登録情報を変更しました。", "写真日記帳")
        Me.Cursor = Cursors.Default

        ' This is set even when no row was under the old folder.
        Form1.KosinSumi = "1"

    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        Dim sql As String    'SQL文
        Dim dr As OleDbDataReader
        Dim Count As Integer


        If MessageBox.Show("存在が確認できない写真ファイルの登録情報を削除しますか？", "写真日記帳",
                      MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        'フォトテーブルの検索
        sql = "Select * From PhotoTbl"
        Try
            Com = New OleDbCommand(sql, Form1.cn)
            dr = Com.ExecuteReader()
        Catch ex As Exception
            Call Form1.DBSelectErrorMsg(sql, ex.Message)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        Count = 0
        Do While dr.Read()

            ' This checks the path stored in column 6, so a row is removed whenever that file is
            ' missing at this moment.
            If File.Exists(dr.GetString(6)) = False Then     '写真ファイルが存在しないとき
                Form1.SQLBun = "Delete FROM PhotoTbl WHERE PhotoID = '" & dr.GetString(0).Replace("'", "''") & "'"
                Call Form1.RInfoDBAccess()
                ' The count adds up the rows each delete reports as affected, not the rows found
                ' missing.
                Count += Form1.UpdateCount
            End If

        Loop
        dr.Close()

        ' Nothing shown here turns this button back on, so relocation stays unavailable on this
        ' form after a cleanup.
        Button3.Enabled = False

        MessageBox.Show("存在が確認できない写真ファイルの登録情報 " & Count & " 件を削除しました。", "写真日記帳")
        Me.Cursor = Cursors.Default


        Form1.KosinSumi = "1"

    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        Me.Close()
    End Sub
End Class
