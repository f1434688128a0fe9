' Lists monsters from the SQLite master database and shows, for a player level typed into the
' form, the drop penalty, the experience adjustment and party experience splits for each monster.
' The filter controls, column checkboxes and level box all call CreateList, which rebuilds the
' query, computes each row through douPenalty, douExp and the PTBonus functions, and rebinds the
' grid. The party arrays are shared state: slot 1 holds the player, slots 1 to intPTCount are
' counted in the party sums, and slot 0 is not used. The connection is opened on load and must be
' open before any event reaches CreateList.
Imports Finisar.SQLite
Public Class PenaCalc

    Dim conn As New SQLiteConnection("Version=3;Data Source=resource/master.db;New=False;Compress=True;")

#Region "PT平均/各自算出関連"
    '名前
    Public aryPTName(6) As String
    'レベル
    Public aryPTLevel(6) As Integer
    'ジョブ
    Public aryPTJob(6) As Integer
    'PT人数
    Public intPTCount As Integer = 1


#End Region

#Region "フォームロード/アンロード時の処理"
    Private Sub PenaCalc_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        conn.Close()
        Form1.PlaySound(Form1.strSoundWindowClose)
        Form1.LabelPropertyList(Form1.mainDispMess, -1)
    End Sub

    Private Sub PenaCalc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The connection is opened first because each SelectedIndex assignment below fires its
        ' change handler, which runs CreateList against it.
        conn.Open()
        CboMonsterPlace.SelectedIndex = 0
        CboMonsterAttribute.SelectedIndex = 0
        CboMonsterLvStart.SelectedIndex = 0
        CboMonsterLvEnd.SelectedIndex = 0

        For i = 1 To 6
            aryPTName(i) = i.ToString + " 人目"
            aryPTJob(i) = 0
            aryPTLevel(i) = 0
        Next

        ' Setting the text fires txtPlayerLevel_TextChanged, which stores the level in
        ' aryPTLevel(1) and rebuilds the list.
        txtPlayerLevel.Text = 50
        'Ｌｖを変更すると再描画が走る仕委員内容に変更した為
        aryPTLevel(1) = 50
        Me.ShowInTaskbar = False
        Me.TopMost = True

    End Sub

#End Region

#Region "バイルの経験値/ドロップペナルティ再計算"
    ''' <summary>
    ''' Returns the drop rate as a percent, from 20 to 100, falling 1.5% compounded per step once
    ''' the player outlevels the monster by the threshold. Example: player 40, monster 10 gives a
    ''' gap of 30 and nine excess levels; the loop runs 0 To 9, ten passes, so 100 * 0.985^10 is
    ''' about 86.
    ''' </summary>
    Private Function douPenalty(ByVal intPlayerLevel As Integer, _
                                     ByVal intMonsterLevel As Integer) As Double
        'ペナルティ率
        Dim douPenaltyRate As Double
        'ループ変数
        Dim intCnt1 As Integer
        'Lv差
        Dim intSubLevel As Integer
        'Lv50未満
        If intPlayerLevel < 50 Then
            'Lv差計算
            intSubLevel = intPlayerLevel - intMonsterLevel
            'バイルＬｖ+21より下なら計算。30％(20%)まで減少
            If intSubLevel >= 21 Then
                intSubLevel = intSubLevel - 21
                douPenaltyRate = 100
                ' The loop is inclusive of 0, so a gap of exactly 21 already applies one 1.5%
                ' reduction (98.5).
                For intCnt1 = 0 To intSubLevel
                    douPenaltyRate = douPenaltyRate - (douPenaltyRate * 0.015)
                Next
            Else
                douPenaltyRate = 100
            End If
        'Lv50以上
        Else
            'Lv差計算
            intSubLevel = intPlayerLevel - intMonsterLevel
            douPenaltyRate = 100
            'バイルＬｖ+20%より下なら計算。30％(20%)まで減少
            If intSubLevel >= (intPlayerLevel - 50) * 0.25 + 20 Then
                ' The Double result is stored in an Integer, so fractional thresholds are rounded
                ' here; for player 52, a gap of 21 minus 20.5 becomes 0 and still makes one pass.
                intSubLevel = intSubLevel - ((intPlayerLevel - 50) * 0.25 + 20)
                douPenaltyRate = 100
                For intCnt1 = 0 To intSubLevel
                    douPenaltyRate = douPenaltyRate - (douPenaltyRate * 0.015)
                Next
            Else
                douPenaltyRate = 100
            End If
        End If

        ' About 107 passes are needed before this floor applies.
        If douPenaltyRate <= 20 Then
            douPenaltyRate = 20
        End If

        douPenalty = douPenaltyRate
    End Function

    ''' <summary>
    ''' Returns the experience rate as a percent of base, driven by monster level minus player
    ''' level. A monster 10 levels above gives 10 - 6 + 11 = 15, so 115; gaps from -20 to 5 give
    ''' 100, and 31 and above are capped at 135.
    ''' </summary>
    Private Function douExp(ByVal intPlayerLevel As Integer, _
                             ByVal intMonsterLevel As Integer) As Double
        '経験値増減率
        Dim douExpRate As Double
        'Lv差
        Dim intSubLevel As Integer

        intSubLevel = intMonsterLevel - intPlayerLevel

        'バイルの強さにより経験値を増加します。
        If intSubLevel >= 6 And intSubLevel <= 30 Then
            ' At a gap of 30 this gives 35, matching the cap for 31 and above.
            douExpRate = intSubLevel - 6 + 11
        ElseIf intSubLevel >= 31 Then
            douExpRate = 35
        ElseIf intSubLevel <= -21 And intSubLevel >= -30 Then
            douExpRate = -5
        ElseIf intSubLevel <= -31 And intSubLevel >= -40 Then
            douExpRate = -10
        ElseIf intSubLevel <= -41 And intSubLevel >= -50 Then
            douExpRate = -20
        ElseIf intSubLevel <= -51 And intSubLevel >= -60 Then
            douExpRate = -30
        ElseIf intSubLevel <= -61 Then
            douExpRate = -40
        Else
            douExpRate = 0
        End If


        douExp = 100 + douExpRate
    End Function
#End Region

#Region "検索キーのTextBoxが変更されたら"
    Private Sub txtPlayerLevel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPlayerLevel.TextChanged
        Dim intPlayerLevel As Integer
        Dim strVal As String = txtPlayerLevel.Text
        Try
            ' Any text that does not convert, including empty text, counts as level 0, which turns
            ' off the party columns.
            intPlayerLevel = CInt(strVal)
        Catch
            intPlayerLevel = 0
        End Try
        aryPTLevel(1) = intPlayerLevel
        Call Me.CreateList()
    End Sub
#End Region

#Region "データテーブル動的n生成(バイルリスト値設定)"

    ''' <summary>
    ''' Rebuilds the whole grid from scratch on every call. Columns 0 and 1 are always present; each
    ''' optional column exists only while its checkbox is unchecked, so the order of columns added,
    ''' cells filled and widths set must stay the same in all three places.
    ''' </summary>
    Sub CreateList()
        'データセット作成
        Dim table As New DataTable
        Dim newRow As DataRow
        Dim view As DataView
        Dim intPlayerLevel As Integer
        Dim intColCnt As Integer = 0

        Dim cmd As New SQLiteCommand

        ' Index of the first optional column, right after Lv and the monster name.
        Dim intColStartPos = 2

        Dim strVal As String = txtPlayerLevel.Text
        Try
            ' The level is read again from the text box rather than from aryPTLevel(1), so the
            ' penalty and experience columns follow the text while the party columns follow the
            ' array.
            intPlayerLevel = CInt(strVal)
        Catch
            intPlayerLevel = 0
        End Try

        '列追加
        table.Columns.Add(New DataColumn("Lv", GetType(Integer)))
        table.Columns.Add(New DataColumn("バイル名", GetType([String])))
        If chk03.Checked = False Then table.Columns.Add(New DataColumn("バイル属性/有効属性", GetType([String])))
        If chk04.Checked = False Then table.Columns.Add(New DataColumn("生息地", GetType([String])))
        If chk05.Checked = False Then table.Columns.Add(New DataColumn("ドロップペナルティ" & vbCrLf & "ペナ率/ドロップ率", GetType([String])))
        If chk06.Checked = False Then table.Columns.Add(New DataColumn("経験値取得率" & vbCrLf & "取得率/調整率", GetType([String])))
        If chk07.Checked = False Then table.Columns.Add(New DataColumn("経験値取得", GetType([String])))
        If chk08.Checked = False Then table.Columns.Add(New DataColumn("PT均等", GetType(Integer)))
        If chk09.Checked = False Then table.Columns.Add(New DataColumn("PT各自", GetType([String])))

        Dim str As String
        Dim dobPlayerShare As Double
        Dim rs As SQLiteDataReader
        Dim dobExp, dobPenalty As Double
        Dim sbuExp As String
        Dim intOrderEx As Integer
        Try
            cmd = conn.CreateCommand
            str = ""
            str = str + ("SELECT ")
            str = str + (" HEAD.MONSTER_ID, ")
            str = str + (" BASE.MONSTER_NAME, ")
            ' Empty levels are read as 0, so CInt on LV below does not fail on blank data.
            str = str + (" COALESCE(NULLIF(HEAD.LV,''),0) AS LV, ")
            str = str + (" HEAD.TERRITORY, ")
            str = str + (" HEAD.ATTRIBUTE, ")
            str = str + (" HEAD.EXPERIENCE ")
            str = str + ("FROM ")
            str = str + (" MONSTER_HEAD HEAD, ")
            str = str + (" M_MONSTER_BASE BASE ")
            str = str + ("WHERE ")

            ' Each optional filter ends with AND, so the fixed DELETE_FLAG and join conditions
            ' always complete the WHERE clause.
            If txtMonsterName.Text <> "" Then
                ' Single quotes in the name are doubled so they stay inside the SQL string
                ' literal.
                str = str + (" MONSTER_NAME LIKE '%" & txtMonsterName.Text.Replace("'", "''") & "%' AND ")
            End If
            ' Index 0 of each combo box means no filter for that field.
            If CboMonsterPlace.SelectedIndex <> 0 Then
                str = str + (" TERRITORY LIKE '%" & CboMonsterPlace.Text & "%' AND ")
            End If
            If CboMonsterAttribute.SelectedIndex <> 0 Then
                str = str + (" ATTRIBUTE LIKE '%" & CboMonsterAttribute.Text & "%' AND ")
            End If
            If CboMonsterLvStart.SelectedIndex <> 0 Then
                str = str + (" LV >= '" + CboMonsterLvStart.SelectedItem + "' AND ")
            End If

            If CboMonsterLvEnd.SelectedIndex <> 0 Then
                str = str + (" LV <= '" + CboMonsterLvEnd.SelectedItem + "' AND ")
            End If

            str = str + (" HEAD.DELETE_FLAG = 0 AND ")
            str = str + (" BASE.DELETE_FLAG = 0 AND ")
            str = str + (" BASE.MONSTER_ID = HEAD.MONSTER_ID ")
            str = str + ("ORDER BY ")
            str = str + (" HEAD.LV, ")
            str = str + (" HEAD.MONSTER_ID ")

            cmd.CommandText = str
            rs = cmd.ExecuteReader()
            ' The player share depends only on the party arrays, so it is computed once for all
            ' rows.
            dobPlayerShare = PTBonus_PlayerShare()

            While rs.Read()

                dobPenalty = douPenalty(intPlayerLevel, CInt(rs("LV")))
                dobExp = douExp(intPlayerLevel, CInt(rs("LV")))

                sbuExp = "-"
                If Not IsDBNull(rs("EXPERIENCE")) Then
                    sbuExp = ""
                    ' Builds text such as 230(@200/30) for 200 base experience at 115%: adjusted
                    ' value, base, and the difference, which is negative when the rate is below
                    ' 100.
                    sbuExp = sbuExp & (CDbl(rs("EXPERIENCE")) * dobExp / 100).ToString("##0") & "(@"
                    sbuExp = sbuExp & rs("EXPERIENCE").ToString & "/"
                    sbuExp = sbuExp & (-1 * (CDbl(rs("EXPERIENCE")) - _
                                              CDbl(rs("EXPERIENCE")) * dobExp / 100)).ToString("##0") & ")"
                End If
                newRow = table.NewRow()
                newRow(0) = (rs("LV"))
                newRow(1) = (rs("MONSTER_NAME"))
                intColCnt = intColStartPos
                ' intColCnt moves forward only for columns that exist, keeping each value aligned
                ' with the columns added above.
                If chk03.Checked = False Then newRow(intColCnt) = rs("ATTRIBUTE") : intColCnt += 1
                If chk04.Checked = False Then newRow(intColCnt) = rs("TERRITORY") : intColCnt += 1
                ' Shows the lost share first and the kept rate second; a penalty of 86 shows as
                ' 14% / 86%.
                If chk05.Checked = False Then newRow(intColCnt) = (100 - dobPenalty).ToString("##0") & "% / " & dobPenalty.ToString("##0") & "%" : intColCnt += 1
                If chk06.Checked = False Then newRow(intColCnt) = (dobExp.ToString("##0") & "% / " & IIf(dobExp > 100, "+", "") & (dobExp - 100).ToString("##0") & "%") : intColCnt += 1
                If chk07.Checked = False Then newRow(intColCnt) = (sbuExp) : intColCnt += 1

                'Ｌｖが入っていない、または経験値が無い場合
                If aryPTLevel(1) = 0 Or IsDBNull(rs("EXPERIENCE")) Then
                    If chk08.Checked = False Then newRow(intColCnt) = 0 : intColCnt += 1
                    If chk09.Checked = False Then newRow(intColCnt) = 0 : intColCnt += 1
                Else
                    If chk08.Checked = False Then newRow(intColCnt) = (PTBonus_Equability(CInt(rs("EXPERIENCE")), dobPlayerShare).ToString("##0")) : intColCnt += 1
                    ' The party bonus is rounded through the "##0" format before conversion, so
                    ' the value shown in parentheses and the sum use the same whole number.
                    intOrderEx = CInt(PTBonus_Severalty(CInt(rs("EXPERIENCE")), dobPlayerShare).ToString("##0"))
                    ' Example: base 200 with a bonus of 44 shows 244(@44).
                    If chk09.Checked = False Then newRow(intColCnt) = (CInt(rs("EXPERIENCE")) + intOrderEx).ToString & _
                                                                        "(@" & intOrderEx & ")" : intColCnt += 1
                End If
                table.Rows.Add(newRow)
            End While

            rs.Close()

        Catch ex As SQLiteException
            ' Errors are only written to the console; the rows read before the error are still
            ' bound to the grid below.
            Console.WriteLine(ex.ToString)
        Catch ex As Exception
            'エラー
            Console.WriteLine(ex.ToString)
        End Try

        'ビューに追加
        view = New DataView(table)
        ' Binding creates the grid columns from the table, so widths can only be set after this
        ' line.
        grdMain.DataSource = view
        grdMain.Columns(0).Width = 25
        grdMain.Columns(1).Width = 125
        intColCnt = 2
        If chk03.Checked = False Then grdMain.Columns(intColCnt).Width = 125 : intColCnt += 1
        If chk04.Checked = False Then grdMain.Columns(intColCnt).Width = 125 : intColCnt += 1
        If chk05.Checked = False Then grdMain.Columns(intColCnt).Width = 100 : intColCnt += 1
        If chk06.Checked = False Then grdMain.Columns(intColCnt).Width = 100 : intColCnt += 1
        If chk07.Checked = False Then grdMain.Columns(intColCnt).Width = 100 : intColCnt += 1
        If chk08.Checked = False Then grdMain.Columns(intColCnt).Width = 100 : intColCnt += 1
        If chk09.Checked = False Then grdMain.Columns(intColCnt).Width = 100 : intColCnt += 1

    End Sub

#End Region

#Region "キーリスナー"
    Private Sub txtMonsterName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMonsterName.TextChanged
        Call CreateList()
    End Sub

    Private Sub PenaCalc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Call Me.Close()
        End Select
    End Sub

    Private Sub CboMonsterPlace_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboMonsterPlace.SelectedIndexChanged
        Call Me.CreateList()
    End Sub

    Private Sub CboMonsterAttribute_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboMonsterAttribute.SelectedIndexChanged
        Call Me.CreateList()
    End Sub

    Private Sub CboMonsterLvStart_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboMonsterLvStart.SelectedIndexChanged
        Call Me.CreateList()
    End Sub

    Private Sub CboMonsterLvEnd_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboMonsterLvEnd.SelectedIndexChanged
        Call Me.CreateList()
    End Sub

    Private Sub btnPTInput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPTInput.Click
        ' Opens the party input form; this form reads the party arrays each time CreateList runs.
        PTBonusCalc.Show()
    End Sub
#End Region

#Region "PT計算"
    ''' <summary>
    ''' Returns the even-split value: base experience plus the party bonus weighted by the player's
    ''' job, times the player's level share. Example: 200 base, three members, bonus 60, job 0,
    ''' share 0.735 gives (200 + 60) * 0.735, which rounds to 191.
    ''' </summary>
    Private Function PTBonus_Equability(ByVal intExp As Integer, ByVal dobPlayerShare As Double) As Integer
        'PTなしなら計算しない
        If intPTCount = 1 Then
            PTBonus_Equability = 0
            Exit Function
        End If

        'PT成分を抜いた経験値を出した後に、均等配分を出してから、
        PTBonus_Equability = (intExp + PTBonus_MonsterExp(intExp) * _
                               PTBonus_Job(aryPTJob(1))) * dobPlayerShare
    End Function

    ''' <summary>
    ''' Returns the player's part of the party bonus alone; with a bonus of 60 and share 0.735 this
    ''' is 44.1, rounded to 44 by the Integer return.
    ''' </summary>
    Private Function PTBonus_Severalty(ByVal intExp As Integer, ByVal dobPlayerShare As Double) As Integer
        'PTなしなら計算しない
        If intPTCount = 1 Then
            PTBonus_Severalty = 0
            Exit Function
        End If

        'PT成分による各自を算出して返す
        PTBonus_Severalty = PTBonus_MonsterExp(intExp) * dobPlayerShare
    End Function

    'PT格差
    Private Function PTBonus_PlayerShare() As Double
        '経験値成分を見る為　バイルのLvが0の場合計算しない
        If aryPTLevel(1) = 0 Then
            PTBonus_PlayerShare = 0
            Exit Function
        End If
        '計算
        Dim intCnt1 As Integer
        ' A Long holds the sum of squares.
        Dim lngSquareSum As Long
        lngSquareSum = 0
        For intCnt1 = 1 To intPTCount
            lngSquareSum = lngSquareSum + (aryPTLevel(intCnt1) * aryPTLevel(intCnt1))
        Next

        'PT格差計算
        PTBonus_PlayerShare = (aryPTLevel(1) * aryPTLevel(1)) / lngSquareSum

    End Function

    ''' <summary>
    ''' Adds 15% of base experience for each member beyond the first; 200 base with three members
    ''' gives 60.
    ''' </summary>
    Private Function PTBonus_MonsterExp(ByVal intExp As Integer) As Double
        '(バイルのExp*15/100)*(PT人数-1)

        PTBonus_MonsterExp = intExp * 15 / 100 * (intPTCount - 1)
    End Function

    ''' <summary>
    ''' Multiplier applied to the party bonus in the even split; a job value other than 0, 1 or 2
    ''' leaves the result at its default of 0.
    ''' </summary>
    Private Function PTBonus_Job(ByVal intJob As Integer) As Integer
        Select Case intJob
            Case 0
                PTBonus_Job = 1
            Case 1
                '戦士
                PTBonus_Job = 3
            Case 2
                '狩人
                PTBonus_Job = 2
        End Select
    End Function
#End Region

#Region "チャック"
    ''' <summary>
    ''' Any change to a column checkbox rebuilds the table, since the set of columns is fixed when
    ''' CreateList creates the table.
    ''' </summary>
    Private Sub chkColumn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk07.CheckedChanged, chk06.CheckedChanged, chk06.CheckedChanged, chk05.CheckedChanged, chk04.CheckedChanged, chk03.CheckedChanged, chk08.CheckedChanged, chk09.CheckedChanged
        Call Me.CreateList()
    End Sub

    Private Sub chkTitle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTitle.CheckedChanged
        ' A checked box hides the grid headers.
        grdMain.ColumnHeadersVisible = Not chkTitle.Checked
    End Sub
#End Region

    Private Structure MonsterData
        Public strName As String
        Public intLevel As Integer
        Public strPlace As String
        Public strAttribute As String
    End Structure

End Class
