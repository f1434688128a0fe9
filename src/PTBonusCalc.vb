''' <summary>
''' A dialog for editing up to six party members' names, jobs and levels, and for showing two level
''' ranges derived from the level of whichever member is marked as leader. On load it binds the
''' form's controls into 1-based arrays and fills them from PenaCalc's stored party arrays. Any
''' level edit or leader change recomputes both ranges. Submit copies rows back to PenaCalc up to
''' the first row without a numeric level, records that count, copies the first row's level to the
''' player level, closes, and has PenaCalc rebuild its list.
''' </summary>
Public Class PTBonusCalc

    Private flgLeader As Boolean = True
    ''' <summary>
    ''' Each array holds indices 0 to 6; only 1 to 6 are filled, so slot 0 stays Nothing.
    ''' </summary>
    Private aryPTJob(6) As ComboBox
    Private aryPTLevel(6) As TextBox
    Private aryPTName(6) As TextBox

    Private Sub PTBonusCalc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '自分のレベルをセット
        txtPT01Level.Text = PenaCalc.txtPlayerLevel.Text

        With Me
            aryPTJob(1) = .cboPT01Job
            aryPTJob(2) = .cboPT02Job
            aryPTJob(3) = .cboPT03Job
            aryPTJob(4) = .cboPT04Job
            aryPTJob(5) = .cboPT05Job
            aryPTJob(6) = .cboPT06Job

            aryPTLevel(1) = .txtPT01Level
            aryPTLevel(2) = .txtPT02Level
            aryPTLevel(3) = .txtPT03Level
            aryPTLevel(4) = .txtPT04Level
            aryPTLevel(5) = .txtPT05Level
            aryPTLevel(6) = .txtPT06Level

            ' The first member's name box is created here rather than taken from the form, so that
            ' name is carried through load and submit without a visible field.
            aryPTName(1) = New TextBox
            aryPTName(2) = .txtPT02Name
            aryPTName(3) = .txtPT03Name
            aryPTName(4) = .txtPT04Name
            aryPTName(5) = .txtPT05Name
            aryPTName(6) = .txtPT06Name

            For i As Integer = 1 To 6
                'ＰＴ編成情報格納領域に蓄えられている情報をセット
                aryPTName(i).Text = PenaCalc.aryPTName(i)
                ' A stored index outside -1 to the item count minus one makes the ComboBox throw;
                ' -1 clears the selection.
                aryPTJob(i).SelectedIndex = PenaCalc.aryPTJob(i)
                ' A stored level of 0 is shown as blank. Assigning Text raises the TextChanged
                ' handlers below, so the ranges are recomputed during load.
                aryPTLevel(i).Text = IIf((PenaCalc.aryPTLevel(i)) = 0, "", PenaCalc.aryPTLevel(i))
            Next i

        End With '***************************************************************************************

    End Sub

    Private Sub txtPT01Level_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPT01Level.TextChanged

        ' Blank or non-numeric text skips both clamping and recomputation, so the range labels
        ' keep their last values.
        If txtPT01Level.Text = "" OrElse Not IsNumeric(txtPT01Level.Text) Then
            Exit Sub
        End If

        ' Levels are capped at 250, e.g. typing 300 becomes 250. The assignment raises TextChanged
        ' again, and the cap is checked on the new text.
        If CInt(txtPT01Level.Text) >= 250 Then
            txtPT01Level.Text = 250
        End If
        Call ComputeLevel()

    End Sub

    Private Sub txtPT02Level_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPT02Level.TextChanged

        If txtPT02Level.Text = "" OrElse Not IsNumeric(txtPT02Level.Text) Then
            Exit Sub
        End If

        If CInt(txtPT02Level.Text) >= 250 Then
            txtPT02Level.Text = 250
        End If
        Call ComputeLevel()

    End Sub

    Private Sub txtPT03Level_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPT03Level.TextChanged

        If txtPT03Level.Text = "" OrElse Not IsNumeric(txtPT03Level.Text) Then
            Exit Sub
        End If

        If CInt(txtPT03Level.Text) >= 250 Then
            txtPT03Level.Text = 250
        End If
        Call ComputeLevel()

    End Sub

    Private Sub txtPT04Level_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPT04Level.TextChanged

        If txtPT04Level.Text = "" OrElse Not IsNumeric(txtPT04Level.Text) Then
            Exit Sub
        End If

        If CInt(txtPT04Level.Text) >= 250 Then
            txtPT04Level.Text = 250
        End If
        Call ComputeLevel()

    End Sub

    Private Sub txtPT05Level_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPT05Level.TextChanged

        If txtPT05Level.Text = "" OrElse Not IsNumeric(txtPT05Level.Text) Then
            Exit Sub
        End If

        If CInt(txtPT05Level.Text) >= 250 Then
            txtPT05Level.Text = 250
        End If
        Call ComputeLevel()

    End Sub

    Private Sub txtPT06Level_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPT06Level.TextChanged

        If txtPT06Level.Text = "" OrElse Not IsNumeric(txtPT06Level.Text) Then
            Exit Sub
        End If

        If CInt(txtPT06Level.Text) >= 250 Then
            txtPT06Level.Text = 250
        End If
        Call ComputeLevel()

    End Sub

    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        Dim i As Integer = 1

        'ＰＴ編成処理
        With Me
            ' Copying stops at the first row whose level is not numeric, so later rows are
            ' dropped. For example, if rows 1, 2 and 4 have levels, the count becomes 2. AndAlso
            ' keeps index 7 from being read.
            Do While (i <= 6 AndAlso IsNumeric(aryPTLevel(i).Text))

                'ＰＴ編成情報格納領域に各コントロールの情報を代入
                PenaCalc.aryPTName(i) = aryPTName(i).Text
                PenaCalc.aryPTJob(i) = aryPTJob(i).SelectedIndex
                PenaCalc.aryPTLevel(i) = CInt(aryPTLevel(i).Text)

                i = i + 1
            Loop

            ' i is one past the last copied row.
            PenaCalc.intPTCount = i - 1
            '自分のレベルを合わせる
            PenaCalc.txtPlayerLevel.Text = .txtPT01Level.Text
        End With '***********************************************************

        Me.Close()

        'リストボックスに追加
        PenaCalc.CreateList()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

    'PTのレベルを計算してラベルに表示
    Private Sub ComputeLevel()
        Dim strComputeLevel As String = ""
        Dim intComputeLevel As Integer
        Dim intPTLeaderMax As Integer
        Dim intPTLeaderMin As Integer
        Dim intPTPartyMax As Integer
        Dim intPTPartyMin As Integer

        ' If no leader button is checked, the string stays empty, CInt fails, and the level falls
        ' back to 0.
        If radPT01Leader.Checked Then
            strComputeLevel = txtPT01Level.Text
        ElseIf radPT02Leader.Checked Then
            strComputeLevel = txtPT02Level.Text
        ElseIf radPT03Leader.Checked Then
            strComputeLevel = txtPT03Level.Text
        ElseIf radPT04Leader.Checked Then
            strComputeLevel = txtPT04Level.Text
        ElseIf radPT05Leader.Checked Then
            strComputeLevel = txtPT05Level.Text
        ElseIf radPT06Leader.Checked Then
            strComputeLevel = txtPT06Level.Text
        End If

        Try
            intComputeLevel = CInt(strComputeLevel)
        Catch
            intComputeLevel = 0
        End Try

        intPTLeaderMax = intComputeLevel + 40
        ' Integer division is used. Level 100 gives 100-40-10=50 to 140. Level 30 gives -13, which
        ' is raised to 1.
        intPTLeaderMin = intComputeLevel - 40 - intComputeLevel \ 10
        If intPTLeaderMin <= 0 Then
            intPTLeaderMin = 1
        End If

        'pt含め自分の最大値計算
        intPTPartyMax = Fix((10 * intComputeLevel + 400) / 9)
        intPTPartyMin = intComputeLevel - 40
        If intPTPartyMin <= 0 Then
            intPTPartyMin = 1
        End If

        With Me
            .lblPTRange2.Text = intPTPartyMin.ToString & " ～ " & intPTPartyMax.ToString
            .lblPTRange.Text = intPTLeaderMin.ToString & " ～ " & intPTLeaderMax.ToString
        End With '********************************************

    End Sub

    ''' <summary>
    ''' All six leader buttons share this handler. It runs for the button losing its check as well
    ''' as the one gaining it.
    ''' </summary>
    Private Sub radPT02Leader_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radPT02Leader.CheckedChanged, radPT06Leader.CheckedChanged, radPT05Leader.CheckedChanged, radPT04Leader.CheckedChanged, radPT03Leader.CheckedChanged, radPT01Leader.CheckedChanged

        Call ComputeLevel()

    End Sub

    Private Function RoundUp(ByVal dblNum As Double) As Long

        ' Rounds away from zero: 2.3 gives Int(-2.3)=-3, times -1, so 3; -2.3 gives -3.
        RoundUp = Int(Math.Abs(dblNum) * -1) * (Math.Sign(dblNum) * -1)

    End Function

End Class
