' Lists, as the user types, the level and territory of each live monster whose name contains the
' typed text, read from resource/master.db. One connection serves the form's whole life: Load
' opens it and Dispose closes it, and each text change runs CreateList against it. SQL errors go
' to the console instead of the user.
Imports Finisar.SQLite
''' <summary>
''' Location search: lists where each monster whose name holds the typed text lives.
''' </summary>
Public Class Imadoko

    ''' <summary>
    ''' The relative Data Source is resolved against the current working directory when Open runs.
    ''' </summary>
    Dim conn As New SQLiteConnection("Version=3;Data Source=resource/master.db;New=False;Compress=True;")

#Region "フォームロード/アンロード時の処理"
    Private Sub Imadoko_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        conn.Close()
        Form1.PlaySound(Form1.strSoundWindowClose)
        Form1.LabelPropertyList(Form1.mainDispMess, -1)
    End Sub

    Private Sub Imadoko_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' CreateList assumes this connection is already open.
        conn.Open()
        Me.TopMost = True
    End Sub
#End Region

#Region "検索"
    ''' <summary>
    ''' One line per live monster: name, level and territory, lowest level first.
    ''' </summary>
    Sub CreateList()
        Dim cmd As SQLiteCommand
        Dim rs As SQLiteDataReader

        ' Clearing first rebuilds the list from scratch on each call, so a query that fails leaves
        ' it empty or holding only the rows read before the error.
        lstPlace.Items.Clear()
        Try
            cmd = conn.CreateCommand
            ' With % on both sides the text may match anywhere in the name, so an empty box lists
            ' every live monster; rows of equal level fall back to MONSTER_ID order.
            cmd.CommandText = "SELECT BASE.MONSTER_NAME, HEAD.LV, HEAD.TERRITORY " & _
                              "FROM MONSTER_HEAD HEAD, M_MONSTER_BASE BASE " & _
                              "WHERE BASE.MONSTER_NAME LIKE '%' || @name || '%' AND " & _
                              " HEAD.DELETE_FLAG = 0 AND BASE.DELETE_FLAG = 0 AND " & _
                              " BASE.MONSTER_ID = HEAD.MONSTER_ID " & _
                              "ORDER BY HEAD.LV, HEAD.MONSTER_ID"
            ' Passing the text as a parameter keeps quotes from breaking the SQL, but a typed % or
            ' _ still acts as a LIKE wildcard.
            cmd.Parameters.AddWithValue("@name", txtMonsterName.Text)
            rs = cmd.ExecuteReader()
            While rs.Read()
                lstPlace.Items.Add(rs("MONSTER_NAME") & "  Lv" & rs("LV").ToString & "  " & rs("TERRITORY").ToString)
            End While
            rs.Close()
        Catch ex As SQLiteException
            Console.WriteLine(ex.ToString)
        End Try
    End Sub
#End Region

#Region "キーリスナー"
    ''' <summary>
    ''' Every change, deletions included, runs one full query.
    ''' </summary>
    Private Sub txtMonsterName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMonsterName.TextChanged
        Call CreateList()
    End Sub
#End Region

End Class
