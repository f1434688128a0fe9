Imports System.IO
Imports SealClock.My

''' <summary>
''' The UI collection is shared with MainWindowTests, and xUnit runs the tests of one collection one
''' after another, so no two tests touch these forms, the working folder or the database file at the
''' same time.
''' </summary>
<Collection("UI")>
Public Class DatabaseTests

    ''' <summary>Runs statements on the working folder's copy of master.db.</summary>
    Private Sub Sql(ByVal ParamArray aryStatement() As String)
        ' The relative path resolves against the current directory, as does Imadoko's connection
        ' string, so the rows inserted here are the ones the forms read. Each call opens and
        ' closes its own connection and runs the statements in the order given. There is no
        ' transaction, so if a statement throws, the earlier ones stay applied.
        Using conn As New Mono.Data.Sqlite.SqliteConnection("Data Source=resource/master.db")
            conn.Open()
            For Each strStatement In aryStatement
                Using cmd = conn.CreateCommand()
                    cmd.CommandText = strStatement
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    Private Function Items(ByVal lst As ListBox) As String
        ' Joins the text of each item with commas, so an assertion checks both the content and the
        ' order of the list; an empty list gives an empty string.
        Return String.Join(",", lst.Items.Cast(Of Object).Select(Function(o) o.ToString()))
    End Function

    Private Function Html(ByVal frm As Form, ByVal strFunction As String) As String
        ' Only non-public instance methods are found, so a method that is public, shared or
        ' renamed makes GetMethod return Nothing and the Invoke throws. The method is called with
        ' no arguments, and CStr turns its result into a string.
        Return CStr(frm.GetType().GetMethod(strFunction, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, Nothing))
    End Function

    Private Function GridRow(ByVal grd As DataGridView, ByVal intRow As Integer) As String
        ' Convert.ToString turns a Nothing cell value into an empty string, so a blank cell shows
        ' as two bars side by side.
        Return String.Join("|", grd.Rows(intRow).Cells.Cast(Of DataGridViewCell).Select(Function(c) Convert.ToString(c.Value)))
    End Function

    <Fact>
    Public Sub J14_PenaCalcRatesAndPartyShares()
        ' A level-50 and a level-60 monster, each with 200 as the fifth value, give two grid rows
        ' in level order.
        RunUI(Sub()
                  NewWorkDir()
                  Sql("INSERT INTO M_MONSTER_BASE VALUES (1, 'ゴブリン', 0), (2, 'スライム', 0)",
                      "INSERT INTO MONSTER_HEAD VALUES (1, 60, 'シロンの森', '火', 200, 0), (2, 50, 'ライム郊外', '水', 200, 0)")
                  Dim f = StartMain()
                  f.mnuPenaCalc.PerformClick()
                  Dim p = MyProject.Forms.PenaCalc
                  Assert.Equal(2, p.grdMain.Rows.Count)
                  Assert.Equal("50|スライム|水|ライム郊外|0% / 100%|100% / 0%|200(@200/0)|0|200(@0)", GridRow(p.grdMain, 0))
                  ' Worked example: the level-60 row reads 115% / +15%, and 200 × 1.15 = 230,
                  ' shown as 230(@200/30) because 30 is the part above the 200. The level-50 row
                  ' stays at 100% and 200.
                  Assert.Equal("60|ゴブリン|火|シロンの森|0% / 100%|115% / +15%|230(@200/30)|0|200(@0)", GridRow(p.grdMain, 1))
                  ' Changing the text re-renders the grid with no click needed. At player level
                  ' 100 the level-50 row drops to 80% / -20%, and 200 × 0.8 = 160 is shown as
                  ' 160(@200/-40).
                  p.txtPlayerLevel.Text = "100"
                  Assert.Equal("50|スライム|水|ライム郊外|25% / 75%|80% / -20%|160(@200/-40)|0|200(@0)", GridRow(p.grdMain, 0))
                  ' Back at level 50 before the party is entered, so the party result below is for
                  ' three players of equal level.
                  p.txtPlayerLevel.Text = "50"
                  ' A party of three at level 50.
                  p.btnPTInput.PerformClick()
                  Dim pt = MyProject.Forms.PTBonusCalc
                  pt.txtPT02Level.Text = "50"
                  pt.txtPT03Level.Text = "50"
                  ' Submitting the party form writes the member count back into PenaCalc; only the
                  ' last two columns of the first row are checked.
                  pt.btnSubmit.PerformClick()
                  Assert.Equal(3, p.intPTCount)
                  Assert.EndsWith("|87|220(@20)", GridRow(p.grdMain, 0))
                  ' Filters: name, place, attribute, level.
                  p.txtMonsterName.Text = "ゴブ"
                  ' Part of a name is enough: ゴブ keeps only ゴブリン.
                  Assert.Equal(1, p.grdMain.Rows.Count)
                  ' Each filter is cleared before the next one is set, so every count below tests
                  ' one filter alone. The results show that an empty name, or index 0 of a combo
                  ' box, no longer narrows the rows.
                  p.txtMonsterName.Text = ""
                  p.CboMonsterPlace.Text = "ライム郊外"
                  Assert.Equal("スライム", p.grdMain.Rows(0).Cells(1).Value)
                  Assert.Equal(1, p.grdMain.Rows.Count)
                  p.CboMonsterPlace.SelectedIndex = 0
                  p.CboMonsterAttribute.Text = "火"
                  Assert.Equal("ゴブリン", p.grdMain.Rows(0).Cells(1).Value)
                  Assert.Equal(1, p.grdMain.Rows.Count)
                  p.CboMonsterAttribute.SelectedIndex = 0
                  ' A level start of 60 keeps the level-60 monster and drops the level-50 one, so
                  ' it is a lower bound on level.
                  p.CboMonsterLvStart.Text = "60"
                  Assert.Equal("ゴブリン", p.grdMain.Rows(0).Cells(1).Value)
                  Assert.Equal(1, p.grdMain.Rows.Count)
              End Sub)
    End Sub

    <Fact>
    Public Sub J15_PetInfoEvolutionHintAndPages()
        RunUI(Sub()
                  NewWorkDir()
                  ' PET_CHART pairs read as evolved pet, then base pet: 110, 500 and 150 all
                  ' evolve from 100. Pets 100 and 200 evolve from nothing, and they make up the
                  ' starting list.
                  Sql("INSERT INTO PET_HEAD VALUES (100, 'ピヨ', '', 0), (200, 'スザク', '', 0), (110, 'ピヨ進化', '', 0), (500, 'ピヨ大', '', 0), (150, 'ピヨレア', '', 0)",
                      "INSERT INTO PET_CHART VALUES (110, 100), (500, 100), (150, 100)",
                      "INSERT INTO PET_HINT VALUES (110, '満腹で進化')",
                      "INSERT INTO I_ITEM_BASE VALUES (1, 'にく', 100, 50, '', 9, 234, 0), (2, '巻物', 500, 250, '', 13, 234, 0)",
                      "INSERT INTO PET_DEMAND_ITEM VALUES (110, 1, 0)",
                      "INSERT INTO PET_CAPACITY VALUES (110, 10, 300, '新米', 0)",
                      "INSERT INTO PET_STATUS VALUES (110, 3, 10, 11, 12, 13, 14, 15, 16, 17, 0)",
                      "INSERT INTO PET_SUCCESS_HEAD VALUES (110, 1, 40, 60, 'メモ', 0)",
                      "INSERT INTO PET_SUCCESS_DETAIL VALUES (110, 1, 1, 1, 0)",
                      "INSERT INTO SCROLL_PET_LINK VALUES (110, 2, 0)",
                      "INSERT INTO SCROLL_BASE VALUES (2, 10, 20, 30, 40, 5, 55, 2, 7, 0)")
                  Dim f = StartMain()
                  f.mnuPetDB.PerformClick()
                  Dim pi = MyProject.Forms.PetInfo
                  Assert.Equal("ピヨ,スザク", Items(pi.lstPetTo))
                  ' Choosing a pet in lstPetTo makes it the current pet and refills lstPetTo with
                  ' the pets it evolves into.
                  pi.lstPetTo.SelectedItem = "ピヨ"
                  Assert.Equal("ピヨ", pi.lblPetNow.Text)
                  Assert.Equal("ピヨレア,ピヨ大,ピヨ進化", Items(pi.lstPetTo))
                  ' ピヨ進化 has a row in each detail table, so every panel checked below has
                  ' something to show.
                  pi.lstPetTo.SelectedItem = "ピヨ進化"
                  Assert.Equal("ピヨ進化", pi.lblPetNow.Text)
                  Assert.Equal("ピヨ", Items(pi.lstPetFrom))
                  Assert.Equal("満腹で進化", pi.lblHint.Text)
                  Assert.Equal("にく", GridRow(pi.grdDemandItem, 0))
                  Assert.Equal("10|300|新米", GridRow(pi.grdCapacity, 0))
                  ' The status row puts a plus sign before the first value and a percent sign
                  ' after the last: 3 becomes + 3 and 17 becomes 17 %.
                  Assert.Equal("+ 3|10|11|12|13|14|15|16|17 %", GridRow(pi.grdStatus, 0))
                  ' The success and scroll tables are HTML built by private methods and read
                  ' through Html. The 40 comes from PET_SUCCESS_HEAD, and にく is item 1, named in
                  ' PET_SUCCESS_DETAIL.
                  Dim strSuccess As String = Html(pi, "CreateSuccessHTMLTable")
                  Assert.Contains("40", strSuccess)
                  Assert.Contains("にく", strSuccess)
                  Dim strScroll As String = Html(pi, "CreateScrollHTMLTable")
                  Assert.Contains("巻物", strScroll)
                  ' 55 is the seventh value of SCROLL_BASE, shown with a percent sign. The scroll
                  ' 巻物 is item 2, reached through SCROLL_PET_LINK.
                  Assert.Contains("55%", strScroll)
                  ' And back to where it evolves from.
                  pi.lstPetFrom.SelectedItem = "ピヨ"
                  ' Choosing in lstPetFrom moves the current pet back to the base pet.
                  Assert.Equal("ピヨ", pi.lblPetNow.Text)
                  ' Without a hint: 500 is a multiple of 100, 150 is not and is a rare evolution.
                  pi.lstPetTo.SelectedItem = "ピヨ大"
                  Assert.Equal("", pi.lblHint.Text)
                  ' ピヨ大 evolves into nothing here, so ピヨ is chosen again to bring ピヨレア back into
                  ' lstPetTo.
                  pi.lstPetFrom.SelectedItem = "ピヨ"
                  pi.lstPetTo.SelectedItem = "ピヨレア"
                  ' StartsWith leaves any text after the first sentence unchecked.
                  Assert.StartsWith("ピヨからの通常進化で稀にレア進化します。", pi.lblHint.Text)
              End Sub)
    End Sub

    <Fact>
    Public Sub J16_ItemInfoTabsSortsSearchesAndDetails()
        RunUI(Sub()
                  NewWorkDir()
                  ' Items 1 to 4 have 234 as their seventh value and are listed; item 5 has 1
                  ' there and never appears. あかい実 and いしころ share category 9, きのこ is 8 and 薬草 is
                  ' 10. Only きのこ has material, monster, recovery and pet links.
                  Sql("INSERT INTO I_ITEM_BASE VALUES (1, 'あかい実', 1000, 500, 'あまい', 9, 234, 0), (2, 'きのこ', 2000, 1000, '', 8, 234, 0), (3, 'いしころ', 3000, 1500, '', 9, 234, 0), (4, '薬草', 1500, 700, '', 10, 234, 0), (5, '他人の品', 100, 50, '', 9, 1, 0)",
                      "INSERT INTO MATERIAL_ITEM_LINK VALUES (2, '森の奥', 0)",
                      "INSERT INTO M_MONSTER_BASE VALUES (7, 'キノコ虫', 0)",
                      "INSERT INTO MONSTER_HEAD VALUES (7, 12, 'シロンの森', '木', 30, 0)",
                      "INSERT INTO MONSTER_ITEM_LINK VALUES (2, 7, 0)",
                      "INSERT INTO RECOVERY_ITEM_BASE VALUES (2, 150, 40, 0)",
                      "INSERT INTO PET_HEAD VALUES (100, 'ピヨ', '', 0)",
                      "INSERT INTO PET_DEMAND_ITEM VALUES (100, 2, 0)")
                  Dim f = StartMain()
                  f.mnuItemDB.PerformClick()
                  Dim ii = MyProject.Forms.ItemInfo
                  ' The starting order is by name: あ, い, き, then the kanji 薬草.
                  Assert.Equal("あかい実,いしころ,きのこ,薬草", Items(ii.lstItem))
                  ' Tabs are clicked by position, 44 pixels apart starting at y 50. The second tab
                  ' keeps the two items with category 9, and the sixth keeps only 薬草, with 10.
                  ClickAt(ii, 20, 50 + 44 + 10)
                  Assert.Equal("あかい実,いしころ", Items(ii.lstItem))
                  ClickAt(ii, 20, 50 + 44 * 5 + 10)
                  Assert.Equal("薬草", Items(ii.lstItem))
                  ' A click at y 60 lands on the first tab, which shows every item again.
                  ClickAt(ii, 20, 60)
                  ' The sort buttons sit under the list. The one at x 113 orders by the third
                  ' value (1000, 1500, 2000, 3000), and the one at x 38 returns to name order.
                  ClickAt(ii, 28 + 75 + 10, 50 + ii.lstItem.Height + 10)
                  Assert.Equal("あかい実,薬草,きのこ,いしころ", Items(ii.lstItem))
                  ClickAt(ii, 28 + 10, 50 + ii.lstItem.Height + 10)
                  Assert.Equal("あかい実,いしころ,きのこ,薬草", Items(ii.lstItem))
                  ii.txtItemName.Text = "き"
                  Assert.Equal("きのこ", Items(ii.lstItem))
                  ' Two numbers joined by a hyphen make a range on the third value: 1200 to 2500
                  ' keeps きのこ at 2000 and 薬草 at 1500, still in name order.
                  ii.txtItemName.Text = "1200-2500"
                  Assert.Equal("きのこ,薬草", Items(ii.lstItem))
                  ii.txtItemName.Text = ""
                  ' The material search matches part of a MATERIAL_ITEM_LINK place: 森 is found
                  ' within 森の奥.
                  ii.txtMaterial.Text = "森"
                  Assert.Equal("きのこ", Items(ii.lstItem))
                  ii.lstItem.SelectedItem = "きのこ"
                  ' The detail page gathers every linked table: the price 2000, the monster キノコ虫
                  ' that drops the item, 150 and 40 from RECOVERY_ITEM_BASE, ピヨ, which asks for
                  ' it, and the place 森の奥.
                  Dim strPage As String = Html(ii, "CreateItemInfo")
                  For Each strPart In {"きのこ", "2000", "キノコ虫", "150", "40", "ピヨ", "森の奥"}
                      Assert.Contains(strPart, strPage)
                  Next
                  ' Two items of one name: both listed, and the items after them too.
                  Sql("INSERT INTO I_ITEM_BASE VALUES (6, 'あかい実', 1200, 600, '', 9, 234, 0)")
                  ' Clearing the material text re-reads the table, which is what brings in the row
                  ' inserted above.
                  ii.txtMaterial.Text = ""
                  Assert.Equal("あかい実,あかい実,いしころ,きのこ,薬草", Items(ii.lstItem))
              End Sub)
    End Sub

    <Fact>
    Public Sub J23_ImadokoListsWhereTheNamedMonstersLive()
        RunUI(Sub()
                  NewWorkDir()
                  ' ゴーストスライム has a delete flag of 1. Jack''O doubles the quote inside the SQL
                  ' literal and is stored as Jack'O.
                  Sql("INSERT INTO M_MONSTER_BASE VALUES (1, 'ピンクスライム', 0), (2, 'ブルースライム', 0), (3, 'Jack''O', 0), (4, 'ゴーストスライム', 1)",
                      "INSERT INTO MONSTER_HEAD VALUES (1, 5, 'ライム郊外', '水', 10, 0), (2, 3, 'ライム郊外', '水', 8, 0), (3, 10, 'シロンの森', '闇', 20, 0), (4, 9, '十字湖', '闇', 20, 0)")
                  Dim f = StartMain()
                  f.mnuImadoko.PerformClick()
                  ' After the menu opens Imadoko, the main window's message label shows its
                  ' greeting; Imadoko resets that label when it is disposed.
                  Assert.Equal("お友達はどこかにゃ？", f.mainDispMess.Text)
                  Dim im = MyProject.Forms.Imadoko
                  ' Each text change re-runs the query. スライム matches two live monsters, listed by
                  ' level with Lv3 before Lv5, and the deleted ゴーストスライム is left out.
                  im.txtMonsterName.Text = "スライム"
                  Assert.Equal("ブルースライム  Lv3  ライム郊外,ピンクスライム  Lv5  ライム郊外", Items(im.lstPlace))
                  ' The lone quote reaches SQLite as a bound parameter, so it is matched as plain
                  ' text and finds only Jack'O instead of breaking the SQL.
                  im.txtMonsterName.Text = "'"
                  Assert.Equal("Jack'O  Lv10  シロンの森", Items(im.lstPlace))
              End Sub)
    End Sub
End Class
