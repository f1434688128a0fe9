' Runs an item lookup window over a local SQLite database, with a filtered and sorted list of item
' names and an HTML detail page in a web view. Tab images drawn straight onto the form choose an
' item category and a sort order. The name and material boxes narrow the list as the user types.
' All list rebuilds and detail queries share one connection that Load opens and Disposed closes,
' so no query may run before Load or after disposal. Choosing a name maps it back to an item ID
' through a hashtable filled during the list rebuild, and that ID drives every detail query.
Imports Finisar.SQLite

Public Class ItemInfo

    'DB関連
    Dim conn As New SQLiteConnection("Version=3;Data Source=resource/master.db;New=False;Compress=True;")

    ''' <summary>
    ''' Item ID of the current selection, set by lstItem_SelectedIndexChanged and written into each
    ''' query that CreateItemInfo and its section helpers build.
    ''' </summary>
    Dim intItemID As Integer
    ''' <summary>
    ''' Maps each displayed item name to its ITEM_ID. CreateItemList clears and refills it on every
    ''' run, so it only holds the names now in the list.
    ''' </summary>
    Dim hasItemId As New Collections.Hashtable()
    Dim hasToId As New Collections.Hashtable()

    ''' <summary>
    ''' Index 0 to 5 of the highlighted category tab. TabDraw uses it to pick the overlay image, and
    ''' SelectTab turns it into the category filter code.
    ''' </summary>
    Dim intTabID As Integer

    ''' <summary>
    ''' Style block and meta tags, built once in Load and inserted into every page given to
    ''' webDisplay.
    ''' </summary>
    Dim strStyle As String = ""
    Dim strMeta As String = ""

    ''' <summary>
    ''' Index of the active sort tab: 0 sorts by name, and 1 sorts by purchase price and then name.
    ''' It also indexes bmpSTabImage, so it must stay within 0 and 1.
    ''' </summary>
    Dim intSortKey As Integer = 0

    ''' <summary>
    ''' Category filter code read by CreateItemList. Code 0 adds no type test, codes 1 to 4 each add
    ''' one ITEM_TYPE_ID test, and 99 excludes the four IDs those codes test.
    ''' </summary>
    Dim intType As Integer = 0

    'イメージ展開
    Dim bmpTabImage(5) As Bitmap
    ''' <summary>
    ''' Normal and highlighted images for each tab, indexed like intTabID. The S arrays hold only
    ''' the two sort tabs, in slots 0 and 1, and leave the other slots unset.
    ''' </summary>
    Dim bmpTabImageOn(5) As Bitmap
    Dim bmpSTabImage(5) As Bitmap
    Dim bmpSTabImageOn(5) As Bitmap

    ''' <summary>
    ''' On disposal plays the close sound, passes mainDispMess and -1 to Form1.LabelPropertyList,
    ''' and closes the shared connection, after which no query can run.
    ''' </summary>
    Private Sub ItemInfo_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Form1.PlaySound(Form1.strSoundWindowClose)
        Form1.LabelPropertyList(Form1.mainDispMess, -1)

        conn.Close()

    End Sub

    ''' <summary>
    ''' Order matters here. The style and meta strings must exist before any page is built, and the
    ''' connection must be open before CreateItemList queries. The tab bitmaps must also be loaded
    ''' before TabDraw and the hit tests read their sizes.
    ''' </summary>
    Private Sub ItemInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '初期設定
        strMeta &= "<meta http-equiv='content-type' content='text/html;charset=UTF-8'>" & vbCrLf
        strMeta &= "<meta http-equiv='content-style-type' content='text/css'>" & vbCrLf
        strMeta &= "<meta http-equiv='content-script-type' content='text/javascript'>" & vbCrLf
        strMeta &= "<meta http-equiv='Pragma' content='no-cache' />" & vbCrLf
        strMeta &= "<meta http-equiv='Cache-Control' content='no-cache,no-store' />" & vbCrLf
        strMeta &= "<meta http-equiv='Expires' content='0' />" & vbCrLf

        strStyle &= "<style>" & vbCrLf
        strStyle &= ".sellcolor1 {  background-color: #FFCCFF; font-size: 12px; font-family: 'ＭＳ Pゴシック';  color: #000000}" & vbCrLf
        strStyle &= ".sellcolor2 {  background-color: #FFFFFF; font-size: 12px; font-family: 'ＭＳ Pゴシック'; font-weight: normal; color: #000000; border: 0px none;}" & vbCrLf
        strStyle &= ".koumoku1   {  background-color: #FFEDC1; font-size: 12px; font-family: 'ＭＳ Pゴシック'; font-weight: normal; color: #333333; border: 1px dashed #E73718;}" & vbCrLf
        strStyle &= ".koumoku2   {  background-color: #FFFFC1; font-size: 12px; font-family: 'ＭＳ Pゴシック'; font-weight: normal; color: #333333; border: 1px dashed #E73718;}" & vbCrLf
        strStyle &= "table       {  border: 0px none; }" & vbCrLf
        strStyle &= ".item       {   font-family: 'ＭＳ Pゴシック'; font-size: 12px; font-weight: bold; color: #E73718; background-color: #FFD860; border: 1px solid #E73718;}" & vbCrLf
        strStyle &= ".explain    {   font-family: 'ＭＳ Pゴシック'; font-size: 12px; color: #333333; background-color: #FFF3CE; border: 1px dashed #E73718;}" & vbCrLf
        strStyle &= "</style>" & vbCrLf


        conn.Open()

        bmpTabImage(0) = Form1.hasImageResource("itemdb_zenbu_up").Obj
        bmpTabImage(1) = Form1.hasImageResource("itemdb_shushu_up").Obj
        bmpTabImage(2) = Form1.hasImageResource("itemdb_kaifuku_up").Obj
        bmpTabImage(3) = Form1.hasImageResource("itemdb_sho_up").Obj
        bmpTabImage(4) = Form1.hasImageResource("itemdb_garder_up").Obj
        bmpTabImage(5) = Form1.hasImageResource("itemdb_etc_up").Obj

        bmpTabImageOn(0) = Form1.hasImageResource("itemdb_zenbu_down").Obj
        bmpTabImageOn(1) = Form1.hasImageResource("itemdb_shushu_down").Obj
        bmpTabImageOn(2) = Form1.hasImageResource("itemdb_kaifuku_down").Obj
        bmpTabImageOn(3) = Form1.hasImageResource("itemdb_sho_down").Obj
        bmpTabImageOn(4) = Form1.hasImageResource("itemdb_garder_down").Obj
        bmpTabImageOn(5) = Form1.hasImageResource("itemdb_etc_down").Obj

        bmpSTabImage(0) = Form1.hasImageResource("itemdb_sortname_up").Obj
        bmpSTabImage(1) = Form1.hasImageResource("itemdb_sortkakaku_up").Obj

        bmpSTabImageOn(0) = Form1.hasImageResource("itemdb_sortname_down").Obj
        bmpSTabImageOn(1) = Form1.hasImageResource("itemdb_sortkakaku_down").Obj

        ' The first page is a usage guide for the name box. It lists the exact, minimum, maximum
        ' and range price forms that CreateItemList parses.
        Dim strExplain As String = ""

        strExplain &= "<!DOCTYPE HTML PUBLIC '-//W3C//DTD HTML 4.01 Transitional//EN'>" & vbCrLf
        strExplain &= "<html>" & vbCrLf
        strExplain &= "<head>" & vbCrLf
        strExplain &= "<title>SealClock Database</title>" & vbCrLf

        strExplain &= strStyle & strMeta

        strExplain &= "<body topmargin='0' leftmargin='0' bottommargin='0' rightmargin='0'>" & vbCrLf

        strExplain &= "<table width='100%'>"
        strExplain &= "  <tr>"
        strExplain &= "    <td class='sellcolor1' nowrap>アイテムを選択すると、詳細の閲覧が出来ます</td>"
        strExplain &= "  </tr>"
        strExplain &= "  <tr>"
        strExplain &= "    <td class='koumoku1' nowrap>名前検索</td>"
        strExplain &= "  </tr>"
        strExplain &= "  <tr>"
        strExplain &= "    <td class='sellcolor1' nowrap>文字を入力すると、アイテム名から検索します</td>"
        strExplain &= "  </tr>"
        strExplain &= "  <tr>"
        strExplain &= "    <td class='koumoku1' nowrap>購入価格検索</td>"
        strExplain &= "  </tr>"
        strExplain &= "  <tr>"
        strExplain &= "    <td class='sellcolor1' nowrap>数値を入力すると、購入価格から検索します</td>"
        strExplain &= "  </tr>"
        strExplain &= "  <tr>"
        strExplain &= "    <td class='koumoku1' nowrap>絶対価格検索</td>"
        strExplain &= "  </tr>"
        strExplain &= "  <tr>"
        strExplain &= "    <td class='sellcolor1' nowrap>購入価格と一致するアイテムを抽出します<BR />入力例：2500</td>"
        strExplain &= "  </tr>"
        strExplain &= "  <tr>"
        strExplain &= "    <td class='koumoku1' nowrap>最低価格検索（入力値～）</td>"
        strExplain &= "  </tr>"
        strExplain &= "  <tr>"
        strExplain &= "    <td class='sellcolor1' nowrap>入力値以上の購入価格のアイテムを抽出します<BR />入力例：2500-</td>"
        strExplain &= "  </tr>"
        strExplain &= "  <tr>"
        strExplain &= "    <td class='koumoku1' nowrap>最高価格検索（～入力値）</td>"
        strExplain &= "  </tr>"
        strExplain &= "  <tr>"
        strExplain &= "    <td class='sellcolor1' nowrap>入力値以下の購入価格のアイテムを抽出します<BR />入力例：-2500</td>"
        strExplain &= "  </tr>"
        strExplain &= "  <tr>"
        strExplain &= "    <td class='koumoku1' nowrap>範囲価格検索（入力値～入力値）</td>"
        strExplain &= "  </tr>"
        strExplain &= "  <tr>"
        strExplain &= "    <td class='sellcolor1' nowrap>一定範囲の購入価格のアイテムを抽出します<BR />入力例：1200-2500</td>"
        strExplain &= "  </tr>"
        strExplain &= "</table>"

        strExplain &= "</body>" & vbCrLf
        strExplain &= "</html>"

        ' Setting DocumentText replaces the whole page. Each list selection later overwrites it
        ' with the output of CreateItemInfo.
        webDisplay.DocumentText = strExplain

        DrawLoopImage()

        CreateItemList()

    End Sub

    ''' <summary>
    ''' Every repaint redraws the tab strips through TabDraw, including the repaint that Resize
    ''' forces with Refresh.
    ''' </summary>
    Private Sub ItemInfo_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        TabDraw()
    End Sub

    ''' <summary>
    ''' Builds both tab strips on an off-screen bitmap the size of the form and copies it to the
    ''' form in one call, then disposes all three graphics objects. Category tabs stack downward
    ''' from (12, 50), each one offset by the image height. Sort tabs run rightward from x 28, at y
    ''' 50 plus the list height. For example, with 20-pixel tabs, tab 3 is drawn at y 50 + 20*3 =
    ''' 110.
    ''' </summary>
    Private Sub TabDraw()

        Dim bmp As New Bitmap(Me.Width, Me.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)

        'タブを描画
        Dim x As Integer = 0
        Dim y As Integer = 0

        Dim i As Integer = 0
        For y = 0 To 5

            ' All six normal images are drawn first, so the highlighted image drawn next covers
            ' the matching slot.
            g.DrawImage(bmpTabImage(y), 12, 50 + bmpTabImage(y).Height * y)

        Next

        ' The overlay is placed using the normal image's height at that index, so each up and down
        ' image pair must be the same size to line up.
        g.DrawImage(bmpTabImageOn(intTabID), 12, 50 + bmpTabImage(intTabID).Height * intTabID)

        '並び替えタブを描画
        For x = 0 To 1
            g.DrawImage(bmpSTabImage(x), 28 + bmpSTabImage(x).Width * x, 50 + lstItem.Height)
        Next
        g.DrawImage(bmpSTabImageOn(intSortKey), 28 + bmpSTabImage(intSortKey).Width * intSortKey, 50 + lstItem.Height)

        'フォームに描く
        Dim g_form As Graphics = Me.CreateGraphics
        ' The composed bitmap is copied at the form's origin, so it covers everything TabDraw drew
        ' earlier.
        g_form.DrawImage(bmp, 0, 0)

        '後始末
        g_form.Dispose()
        g.Dispose()
        bmp.Dispose()

    End Sub

    ''' <summary>
    ''' Tab 5 maps to filter code 99, while tabs 0 to 4 pass their index straight through. The list
    ''' is rebuilt before the tabs are redrawn.
    ''' </summary>
    Private Sub SelectTab(ByVal intSelect As Integer)
        intTabID = intSelect
        If intTabID = 5 Then
            intType = 99
        Else
            intType = intTabID
        End If

        CreateItemList()
        TabDraw()

    End Sub

    ''' <summary>
    ''' A new sort key only reorders the rows, because CreateItemList rebuilds the whole list with
    ''' the new ORDER BY. It runs even when that key is already active.
    ''' </summary>
    Private Sub SelectSTab(ByVal intSelect As Integer)
        intSortKey = intSelect
        CreateItemList()

        TabDraw()

    End Sub

    ''' <summary>
    ''' Only forwards to TabDraw. It is called after Load and after each list selection.
    ''' </summary>
    Private Sub DrawLoopImage()

        TabDraw()

    End Sub

    Private Sub lstItem_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstItem.SelectedIndexChanged

        Try
            ' Looks the selected name up in hasItemId. When CreateItemList clears the list,
            ' SelectedItem is Nothing, and the Hashtable indexer throws on a Nothing key. The
            ' empty Catch then leaves intItemID and the current page unchanged.
            intItemID = hasItemId(lstItem.SelectedItem)
            DrawLoopImage()

            webDisplay.DocumentText = CreateItemInfo()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Only switches the cursor to a hand over a tab. The hit boxes use the size of image 0 in each
    ''' array for every tab, so all tabs are taken to be the same size as that image.
    ''' </summary>
    Private Sub ItemInfo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

        'タブのマウスオーバー

        Dim CursorPosition As Point = MousePosition
        Dim localPosition As Point = Me.PointToClient(CursorPosition)
        Dim x As Integer = localPosition.X
        Dim y As Integer = localPosition.Y

        Dim boolFlg

        boolFlg = False

        ' Bounds are inclusive at both ends, so the pixel row shared by two neighbouring tabs
        ' counts for both. With 20-pixel tabs, y 70 lies inside tab 0 and tab 1.
        If x >= 12 And y >= 50 + bmpTabImage(0).Height * 0 And x <= 12 + bmpTabImage(0).Width And y <= 50 + bmpTabImage(0).Height * 1 Then
            boolFlg = True
        ElseIf x >= 12 And y >= 50 + bmpTabImage(0).Height * 1 And x <= 12 + bmpTabImage(0).Width And y <= 50 + bmpTabImage(0).Height * 2 Then
            boolFlg = True
        ElseIf x >= 12 And y >= 50 + bmpTabImage(0).Height * 2 And x <= 12 + bmpTabImage(0).Width And y <= 50 + bmpTabImage(0).Height * 3 Then
            boolFlg = True
        ElseIf x >= 12 And y >= 50 + bmpTabImage(0).Height * 3 And x <= 12 + bmpTabImage(0).Width And y <= 50 + bmpTabImage(0).Height * 4 Then
            boolFlg = True
        ElseIf x >= 12 And y >= 50 + bmpTabImage(0).Height * 4 And x <= 12 + bmpTabImage(0).Width And y <= 50 + bmpTabImage(0).Height * 5 Then
            boolFlg = True
        ElseIf x >= 12 And y >= 50 + bmpTabImage(0).Height * 5 And x <= 12 + bmpTabImage(0).Width And y <= 50 + bmpTabImage(0).Height * 6 Then
            boolFlg = True
        End If

        ' Sort tab boxes start at x 28 and at y 50 plus the list height, which is where TabDraw
        ' places them. Each box is one image width wide and one image height tall.
        If x >= 28 + bmpSTabImage(0).Width * 0 And y >= 50 + lstItem.Height And x <= 28 + bmpSTabImage(0).Width * 1 And y <= 50 + lstItem.Height + bmpSTabImage(0).Height Then
            boolFlg = True
        ElseIf x >= 28 + bmpSTabImage(0).Width * 1 And y >= 50 + lstItem.Height And x <= 28 + bmpSTabImage(0).Width * 2 And y <= 50 + lstItem.Height + bmpSTabImage(0).Height Then
            boolFlg = True

        End If

        If boolFlg Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Arrow
        End If

    End Sub

    ''' <summary>
    ''' Reads the cursor position at click time rather than from event arguments. In each ElseIf
    ''' chain the first match wins, so on a shared edge, such as y 70 with 20-pixel tabs, the upper
    ''' tab is selected.
    ''' </summary>
    Private Sub ItemInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click

        Dim CursorPosition As Point = MousePosition
        Dim localPosition As Point = Me.PointToClient(CursorPosition)
        Dim x As Integer = localPosition.X
        Dim y As Integer = localPosition.Y

        ' These bounds must match the layout in TabDraw and in ItemInfo_MouseMove, or clicks will
        ' miss the drawn tabs.
        If x >= 12 And y >= 50 + bmpTabImage(0).Height * 0 And x <= 12 + bmpTabImage(0).Width And y <= 50 + bmpTabImage(0).Height * 1 Then
            SelectTab(0)
        ElseIf x >= 12 And y >= 50 + bmpTabImage(0).Height * 1 And x <= 12 + bmpTabImage(0).Width And y <= 50 + bmpTabImage(0).Height * 2 Then
            SelectTab(1)
        ElseIf x >= 12 And y >= 50 + bmpTabImage(0).Height * 2 And x <= 12 + bmpTabImage(0).Width And y <= 50 + bmpTabImage(0).Height * 3 Then
            SelectTab(2)
        ElseIf x >= 12 And y >= 50 + bmpTabImage(0).Height * 3 And x <= 12 + bmpTabImage(0).Width And y <= 50 + bmpTabImage(0).Height * 4 Then
            SelectTab(3)
        ElseIf x >= 12 And y >= 50 + bmpTabImage(0).Height * 4 And x <= 12 + bmpTabImage(0).Width And y <= 50 + bmpTabImage(0).Height * 5 Then
            SelectTab(4)
        ElseIf x >= 12 And y >= 50 + bmpTabImage(0).Height * 5 And x <= 12 + bmpTabImage(0).Width And y <= 50 + bmpTabImage(0).Height * 6 Then
            SelectTab(5)

        End If

        ' The sort tab check runs separately from the category chain. A click inside a sort box
        ' calls SelectSTab even if that key is already active.
        If x >= 28 + bmpSTabImage(0).Width * 0 And y >= 50 + lstItem.Height And x <= 28 + bmpSTabImage(0).Width * 1 And y <= 50 + lstItem.Height + bmpSTabImage(0).Height Then
            SelectSTab(0)
        ElseIf x >= 28 + bmpSTabImage(0).Width * 1 And y >= 50 + lstItem.Height And x <= 28 + bmpSTabImage(0).Width * 2 And y <= 50 + lstItem.Height + bmpSTabImage(0).Height Then
            SelectSTab(1)
        End If

    End Sub

    ''' <summary>
    ''' Every keystroke in either box reruns the full query, so the list always reflects the name
    ''' box and the material box together.
    ''' </summary>
    Private Sub txtItemName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItemName.TextChanged
        CreateItemList()

    End Sub

    Private Sub txtMaterial_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMaterial.TextChanged
        CreateItemList()

    End Sub

    ''' <summary>
    ''' Rebuilds the list and the name-to-ID table from one query. The query combines the category
    ''' tab, the name or price box, the material box and the sort tab. Every filter fragment ends in
    ''' AND, and the fixed DELETE_FLAG test closes the chain, so any fragment can be left out
    ''' without breaking the syntax.
    ''' </summary>
    Private Sub CreateItemList()

        Dim cmd As New SQLiteCommand
        Dim intCount As Integer = 0

        ' Clearing the list raises SelectedIndexChanged. The handler tolerates this, see
        ' lstItem_SelectedIndexChanged.
        lstItem.Items.Clear()
        hasItemId.Clear()

        Dim strSQL As String

        Try

            cmd = conn.CreateCommand()
            strSQL = ""
            strSQL &= "SELECT "
            strSQL &= " ITEM.ITEM_ID, "
            strSQL &= " ITEM.ITEM_NAME, "
            strSQL &= " ITEM.ITEM_PURCHASE, "
            strSQL &= " ITEM.ITEM_SELL, "
            strSQL &= " ITEM.NOTE "
            strSQL &= "FROM "

            ' The material link table joins in only when a material is typed. Its join conditions
            ' are added further down in the same case.
            If txtMaterial.Text <> "" Then
                strSQL &= " MATERIAL_ITEM_LINK MIL, "
            End If

            strSQL &= " I_ITEM_BASE ITEM "
            strSQL &= "WHERE "

            ' Filter code from SelectTab. Code 0 adds nothing here, so only the fixed type list
            ' below limits the rows.
            Select Case intType
                Case 0 '全部

                Case 1 '種

                    strSQL &= " ITEM.ITEM_TYPE_ID = 9 AND "

                Case 2 '種

                    strSQL &= " ITEM.ITEM_TYPE_ID = 8 AND "

                Case 3 '種

                    strSQL &= " ITEM.ITEM_TYPE_ID = 12 AND "

                Case 4 '種

                    strSQL &= " ITEM.ITEM_TYPE_ID = 14 AND "

                Case 99 'その他

                    strSQL &= " NOT(ITEM.ITEM_TYPE_ID IN (9,8,12,14)) AND "

            End Select

            ' These two conditions apply on every tab, so the all and other tabs also list only
            ' rows that meet both.
            strSQL &= " ITEM.UPDATE_USER_ID = 234 AND "

            strSQL &= " ITEM.ITEM_TYPE_ID IN (8,9,10,11,12,13,14) AND "

            Dim boolNum As Boolean = False
            Dim ary

            ' "-1" marks that no price was parsed. An empty piece after splitting leaves that side
            ' of the range open.
            Dim strMin As String = "-1"
            Dim strMax As String = "-1"

            ' Text that contains a dash is read as a price range split on the dash. "1200-2500"
            ' gives 1200 and 2500, "2500-" gives 2500 and an empty maximum, and "-2500" gives an
            ' empty minimum and 2500. Only the first two pieces are used, so "1-2-3" reads as 1 to
            ' 2.
            If txtItemName.Text.IndexOf("-") >= 0 Then

                ary = txtItemName.Text.Split("-")
                strMin = ary(0)
                strMax = ary(1)

            ElseIf IsNumeric(txtItemName.Text) Then

                ' A plain number such as 2500 becomes both bounds, which gives an exact purchase
                ' price match.
                strMin = txtItemName.Text
                strMax = txtItemName.Text

            End If

            ' Any price input replaces the name search. A lone dash splits into two empty pieces
            ' and adds no price condition, so it lists every item in the category. Val turns a
            ' non-numeric piece into 0, so "a-b" only matches a purchase price of 0.
            If strMin <> "-1" Or strMax <> "-1" Then
                If strMin <> "" Then
                    strSQL &= " ITEM.ITEM_PURCHASE >=" & Val(strMin) & " AND "
                End If
                If strMax <> "" Then
                    strSQL &= " ITEM.ITEM_PURCHASE <=" & Val(strMax) & " AND "
                End If
            Else
                ' With no price input the text is a substring search on the name, with single
                ' quotes doubled so they stay inside the SQL literal. Empty text matches every
                ' name.
                strSQL &= " ITEM.ITEM_NAME LIKE '%" & txtItemName.Text.Replace("'", "''") & "%' AND "
            End If

            ' The material text is matched as a substring of the link's MATERIAL_NAME, and the
            ' last condition ties each link row to its item.
            If txtMaterial.Text <> "" Then
                strSQL &= " MIL.MATERIAL_NAME LIKE '%" & txtMaterial.Text.Replace("'", "''") & "%' AND "
                strSQL &= " MIL.DELETE_FLAG = 0 AND "
                strSQL &= " MIL.ITEM_ID = ITEM.ITEM_ID AND "
            End If

            strSQL &= " ITEM.DELETE_FLAG = 0 "

            ' Grouping on every selected column merges the repeated rows that a material join
            ' produces when several links of one item match, so each item appears once.
            strSQL &= "GROUP BY "
            strSQL &= " ITEM.ITEM_ID, "
            strSQL &= " ITEM.ITEM_NAME, "
            strSQL &= " ITEM.ITEM_PURCHASE, "
            strSQL &= " ITEM.ITEM_SELL, "
            strSQL &= " ITEM.NOTE "
            strSQL &= "ORDER BY "

            ' intSortKey must be 0 or 1, because any other value leaves nothing after ORDER BY.
            Select Case intSortKey
                Case 0
                    strSQL &= " ITEM.ITEM_NAME "
                Case 1
                    strSQL &= " ITEM.ITEM_PURCHASE, "
                    strSQL &= " ITEM.ITEM_NAME "
            End Select

            cmd.CommandText = strSQL
            intCount = 0
            Dim reader As SQLiteDataReader = cmd.ExecuteReader()
            While reader.Read()

                lstItem.Items.Add(reader("ITEM_NAME"))

                ' Names are the keys for looking up IDs, because the list box holds only names.
                ' A repeated name is listed again and its key takes the later ID, so the rows
                ' after it still load.
                hasItemId(reader("ITEM_NAME")) = reader("ITEM_ID")

                intCount += 1

            End While

            reader.Close()

        Catch ex As SQLiteException
            ' Errors are only written to the console. Any rows added before the failure stay in
            ' the list and in hasItemId.
            Console.WriteLine(ex.ToString())

        Catch ex As Exception

            Console.WriteLine(ex.ToString())

        End Try

    End Sub

    ''' <summary>
    ''' Builds the full detail page for intItemID: a header table from I_ITEM_BASE, then the drop,
    ''' recovery, pet demand, pet success and gathering sections, in that order. Each helper returns
    ''' an empty string when it finds no rows, so that section is left out. If the item row is
    ''' missing or its query fails, the page still holds the sections.
    ''' </summary>
    Private Function CreateItemInfo()

        Dim strExplain As String = ""
        Dim cmd As New SQLiteCommand
        Dim intCount As Integer = 0

        strExplain &= "<!DOCTYPE HTML PUBLIC '-//W3C//DTD HTML 4.01 Transitional//EN'>" & vbCrLf
        strExplain &= "<html>" & vbCrLf
        strExplain &= "<head>" & vbCrLf
        strExplain &= "<title>SealClock Database</title>" & vbCrLf

        strExplain &= strStyle & strMeta

        strExplain &= "<body topmargin='0' leftmargin='0' bottommargin='0' rightmargin='0'>" & vbCrLf

        Try

            cmd = conn.CreateCommand()
            Dim sql As String = ""

            sql &= "SELECT "
            sql &= " ITEM_ID, "
            sql &= " ITEM_NAME, "
            sql &= " ITEM_PURCHASE, "
            sql &= " ITEM_SELL, "
            sql &= " NOTE "
            sql &= "FROM "
            sql &= " I_ITEM_BASE "
            sql &= "WHERE "
            ' The ID is written as a quoted literal. Each section helper filters on intItemID the
            ' same way.
            sql &= " ITEM_ID = '" & intItemID & "' AND "
            sql &= " DELETE_FLAG = 0 "
            sql &= "ORDER BY "
            sql &= " ITEM_NAME "

            cmd.CommandText = sql
            intCount = 0
            Dim reader As SQLiteDataReader = cmd.ExecuteReader()

            ' Only the first returned row is shown.
            If reader.Read() Then

                strExplain &= "<body topmargin='0' leftmargin='0' bottommargin='0' rightmargin='0'>"
                strExplain &= "<table width='100%'>"
                strExplain &= "  <tr>"
                strExplain &= "    <td width='25%' class='koumoku1' nowrap>アイテム名</td>"
                strExplain &= "    <td class='sellcolor1' colspan='3' nowrap>" & reader("ITEM_NAME") & "</td>"
                strExplain &= "  </tr>"
                strExplain &= "  <tr>"
                strExplain &= "    <td width='25%' class='koumoku1' nowrap>購入価格</td>"
                strExplain &= "    <td width='25%' class='sellcolor1' nowrap>" & reader("ITEM_PURCHASE") & "</td>"
                strExplain &= "    <td width='25%' class='koumoku1' nowrap>販売価格</td>"
                strExplain &= "    <td width='25%' class='sellcolor1' nowrap>" & reader("ITEM_SELL") & "</td>"
                strExplain &= "  </tr>"
                strExplain &= "  <tr>"
                strExplain &= "    <td width='25%' class='koumoku1' nowrap>説明</td>"
                strExplain &= "    <td class='sellcolor1' colspan='3'>" & reader("NOTE") & "</td>"
                strExplain &= "  </tr>"
                strExplain &= "</table>"

            End If

            reader.Close()

        Catch ex As SQLiteException
            Console.WriteLine(ex.ToString())

        Catch ex As Exception

            Console.WriteLine(ex.ToString())

        End Try

        ' Section order on the page follows these calls, and each section carries its own rule
        ' line at the top.
        strExplain &= CreateItemInfo_Drop() & vbCrLf      'ドロップするモンスター
        strExplain &= CreateItemInfo_Recovery() & vbCrLf      '回復アイテム
        strExplain &= CreateItemInfo_Pet_Demand() & vbCrLf      'ペット要求餌
        strExplain &= CreateItemInfo_Pet_Success() & vbCrLf      'ペット進化成功例
        strExplain &= CreateItemInfo_Pet_Material() & vbCrLf      '採集地
        strExplain &= "</body>" & vbCrLf
        strExplain &= "</html>"


        Return strExplain

    End Function

    ''' <summary>
    ''' Lists monsters linked to the item, joined through MONSTER_HEAD and ordered by its LV column,
    ''' four names per table row.
    ''' </summary>
    Private Function CreateItemInfo_Drop()

        Dim strExplain As String = ""
        Dim cmd As New SQLiteCommand
        Dim intCount As Integer = 0

        Try

            cmd = conn.CreateCommand()
            Dim sql As String = ""

            sql &= "SELECT "
            sql &= " MMB.MONSTER_NAME "
            sql &= "FROM "
            sql &= " MONSTER_ITEM_LINK MIL, "
            sql &= " M_MONSTER_BASE MMB, "
            sql &= " MONSTER_HEAD MOH "
            sql &= "WHERE "
            sql &= " MMB.DELETE_FLAG = 0 AND "
            sql &= " MIL.DELETE_FLAG = 0 AND "
            sql &= " MOH.DELETE_FLAG = 0 AND "
            sql &= " MIL.ITEM_ID = '" & intItemID & "' AND "
            sql &= " MIL.MONSTER_ID = MMB.MONSTER_ID AND "
            sql &= " MMB.MONSTER_ID = MOH.MONSTER_ID "
            sql &= "ORDER BY "
            sql &= " MOH.LV "

            cmd.CommandText = sql
            intCount = 0
            Dim reader As SQLiteDataReader = cmd.ExecuteReader()

            ' The rule line, the heading and the opening row tag are written before any row is
            ' read. The empty check after the loop discards them if nothing matched.
            strExplain &= "<hr />"
            strExplain &= "<table width='100%'>"
            strExplain &= "  <tr>"
            strExplain &= "    <td class='koumoku1' colspan='4' nowrap>ドロップバイル</td>"
            strExplain &= "  </tr>"
            strExplain &= "  <tr>"

            While reader.Read()

                ' A row is closed and a new one opened before the 5th, 9th and later names. For
                ' example, six names give one row of four and a second row of two. The intCount <>
                ' 0 test prevents an empty row before the first name.
                If intCount Mod 4 = 0 And intCount <> 0 Then
                    strExplain &= "  </tr>"
                    strExplain &= "  <tr>"
                End If

                strExplain &= "    <td class='sellcolor1' nowrap>" & reader("MONSTER_NAME") & "</td>"

                intCount += 1

            End While

            strExplain &= "  </tr>"
            strExplain &= "</table>"

            ' Returning an empty string lets CreateItemInfo omit the whole section, heading
            ' included.
            If intCount = 0 Then
                strExplain = ""
            End If

            reader.Close()

        Catch ex As SQLiteException
            Console.WriteLine(ex.ToString())

        Catch ex As Exception

            Console.WriteLine(ex.ToString())

        End Try

        Return strExplain

    End Function

    ''' <summary>
    ''' Shows HP and MP from the first matching recovery row, with the MP value placed under an AP
    ''' label. At most one row is read, so intCount ends at 0 or 1.
    ''' </summary>
    Private Function CreateItemInfo_Recovery()

        Dim strExplain As String = ""
        Dim cmd As New SQLiteCommand
        Dim intCount As Integer = 0

        Try

            cmd = conn.CreateCommand()
            Dim sql As String = ""

            sql &= "SELECT "
            sql &= " HP, "
            sql &= " MP "
            sql &= "FROM "
            sql &= " RECOVERY_ITEM_BASE "
            sql &= "WHERE "
            sql &= " DELETE_FLAG = 0 AND "
            sql &= " ITEM_ID = '" & intItemID & "' "

            cmd.CommandText = sql
            intCount = 0
            Dim reader As SQLiteDataReader = cmd.ExecuteReader()

            strExplain &= "<hr />"
            strExplain &= "<table width='100%'>"
            strExplain &= "  <tr>"
            strExplain &= "    <td class='koumoku1' colspan='4' nowrap>回復能力</td>"
            strExplain &= "  </tr>"

            If reader.Read() Then

                strExplain &= "  <tr>"
                strExplain &= "    <td width='25%' class='koumoku1' nowrap>HP</td>"
                strExplain &= "    <td width='25%' class='sellcolor1' nowrap>" & reader("HP") & "</td>"
                strExplain &= "    <td width='25%' class='koumoku1' nowrap>AP</td>"
                strExplain &= "    <td width='25%' class='sellcolor1' nowrap>" & reader("MP") & "</td>"
                strExplain &= "  </tr>"

                intCount += 1

            End If

            strExplain &= "</table>"

            ' With no recovery row the heading already built is discarded and the section
            ' disappears.
            If intCount = 0 Then
                strExplain = ""
            End If

            reader.Close()

        Catch ex As SQLiteException
            Console.WriteLine(ex.ToString())

        Catch ex As Exception

            Console.WriteLine(ex.ToString())

        End Try

        Return strExplain

    End Function

    ''' <summary>
    ''' Lists pets linked through PET_DEMAND_ITEM in PET_ID order, using the same four-per-row grid
    ''' as the drop section.
    ''' </summary>
    Private Function CreateItemInfo_Pet_Demand()

        Dim strExplain As String = ""
        Dim cmd As New SQLiteCommand
        Dim intCount As Integer = 0

        Try

            cmd = conn.CreateCommand()
            Dim sql As String = ""

            sql &= "SELECT "
            sql &= " PET.PET_NAME "
            sql &= "FROM "
            sql &= " PET_DEMAND_ITEM PDI, "
            sql &= " PET_HEAD PET "
            sql &= "WHERE "
            sql &= " PDI.DELETE_FLAG = 0 AND "
            sql &= " PET.DELETE_FLAG = 0 AND "
            sql &= " PDI.ITEM_ID = '" & intItemID & "' AND "
            sql &= " PDI.PET_ID = PET.PET_ID "
            sql &= "ORDER BY "
            sql &= " PET.PET_ID "

            cmd.CommandText = sql
            intCount = 0
            Dim reader As SQLiteDataReader = cmd.ExecuteReader()

            strExplain &= "<hr />"
            strExplain &= "<table width='100%'>"
            strExplain &= "  <tr>"
            strExplain &= "    <td class='koumoku1' colspan='4' nowrap>ペット要求餌</td>"
            strExplain &= "  </tr>"
            strExplain &= "  <tr>"

            While reader.Read()

                If intCount Mod 4 = 0 And intCount <> 0 Then
                    strExplain &= "  </tr>"
                    strExplain &= "  <tr>"
                End If

                strExplain &= "    <td class='sellcolor1' nowrap>" & reader("PET_NAME") & "</td>"

                intCount += 1

            End While

            strExplain &= "  </tr>"
            strExplain &= "</table>"

            If intCount = 0 Then
                strExplain = ""
            End If


            reader.Close()

        Catch ex As SQLiteException
            Console.WriteLine(ex.ToString())

        Catch ex As Exception

            Console.WriteLine(ex.ToString())

        End Try

        Return strExplain

    End Function

    ''' <summary>
    ''' Uses the same grid as the demand section but reads PET_SUCCESS_DETAIL. Grouping by name and
    ''' ID lists a pet once even when several success rows link it to this item.
    ''' </summary>
    Private Function CreateItemInfo_Pet_Success()

        Dim strExplain As String = ""
        Dim cmd As New SQLiteCommand
        Dim intCount As Integer = 0

        Try

            cmd = conn.CreateCommand()
            Dim sql As String = ""

            sql &= "SELECT "
            sql &= " PET.PET_NAME "
            sql &= "FROM "
            sql &= " PET_SUCCESS_DETAIL PSD, "
            sql &= " PET_HEAD PET "
            sql &= "WHERE "
            sql &= " PSD.DELETE_FLAG = 0 AND "
            sql &= " PET.DELETE_FLAG = 0 AND "
            sql &= " PSD.ITEM_ID = '" & intItemID & "' AND "
            sql &= " PSD.PET_ID = PET.PET_ID "
            sql &= "GROUP BY "
            sql &= " PET.PET_NAME, "
            sql &= " PET.PET_ID "
            sql &= "ORDER BY "
            sql &= " PET.PET_ID "

            cmd.CommandText = sql
            intCount = 0
            Dim reader As SQLiteDataReader = cmd.ExecuteReader()

            strExplain &= "<hr />"
            strExplain &= "<table width='100%'>"
            strExplain &= "  <tr>"
            strExplain &= "    <td class='koumoku1' colspan='4' nowrap>ペット進化成功例</td>"
            strExplain &= "  </tr>"
            strExplain &= "  <tr>"

            While reader.Read()

                If intCount Mod 4 = 0 And intCount <> 0 Then
                    strExplain &= "  </tr>"
                    strExplain &= "  <tr>"
                End If

                strExplain &= "    <td class='sellcolor1' nowrap>" & reader("PET_NAME") & "</td>"

                intCount += 1

            End While

            strExplain &= "  </tr>"
            strExplain &= "</table>"

            If intCount = 0 Then
                strExplain = ""
            End If

            reader.Close()

        Catch ex As SQLiteException
            Console.WriteLine(ex.ToString())

        Catch ex As Exception

            Console.WriteLine(ex.ToString())

        End Try


        Return strExplain

    End Function

    ''' <summary>
    ''' Lists gathering places from MATERIAL_ITEM_LINK, the same table the material box filters on.
    ''' It puts two names per row, so three names give rows of two and one.
    ''' </summary>
    Private Function CreateItemInfo_Pet_Material()

        Dim strExplain As String = ""
        Dim cmd As New SQLiteCommand
        Dim intCount As Integer = 0

        Try

            cmd = conn.CreateCommand()
            Dim sql As String = ""

            sql &= "SELECT "
            sql &= " MATERIAL_NAME "
            sql &= "FROM "
            sql &= " MATERIAL_ITEM_LINK "
            sql &= "WHERE "
            sql &= " DELETE_FLAG = 0 AND "
            sql &= " ITEM_ID = '" & intItemID & "' "
            sql &= "ORDER BY "
            sql &= " MATERIAL_NAME "

            cmd.CommandText = sql
            intCount = 0
            Dim reader As SQLiteDataReader = cmd.ExecuteReader()

            strExplain &= "<hr />"
            strExplain &= "<table width='100%'>"
            strExplain &= "  <tr>"
            strExplain &= "    <td class='koumoku1' colspan='2' nowrap>採集地</td>"
            strExplain &= "  </tr>"
            strExplain &= "  <tr>"

            While reader.Read()

                ' Same row break rule as the other grids, but with 2 instead of 4 to match the
                ' heading's colspan of 2.
                If intCount Mod 2 = 0 And intCount <> 0 Then
                    strExplain &= "  </tr>"
                    strExplain &= "  <tr>"
                End If

                strExplain &= "    <td class='sellcolor1' nowrap>" & reader("MATERIAL_NAME") & "</td>"

                intCount += 1

            End While

            strExplain &= "  </tr>"
            strExplain &= "</table>"

            If intCount = 0 Then
                strExplain = ""
            End If

            reader.Close()

        Catch ex As SQLiteException
            Console.WriteLine(ex.ToString())

        Catch ex As Exception

            Console.WriteLine(ex.ToString())

        End Try

        Return strExplain

    End Function

    ''' <summary>
    ''' ウィンドウリサイズ
    ''' </summary>
    Private Sub ItemInfo_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Refresh invalidates the form and repaints it at once, so ItemInfo_Paint redraws the
        ' tabs. TabDraw sizes its bitmap from the form on every call, so the new size is used.
        Me.Refresh()
    End Sub

End Class
