' Browses pet evolutions stored in a local SQLite database, with the current pet ID driving every
' query. Load opens the shared connection, builds the HTML head pieces and loads the tab images,
' then calls DrawLoopImage. That call must come after those steps because it queries the
' connection and ends by drawing the tabs. DrawLoopImage fills the list of pets that evolve into
' the current one, the list of pets it evolves into, and five tab panels of grids and HTML views.
' Picking a name in either list looks up its ID, stores it and rebuilds everything, and Reset goes
' back to ID 0. The tab strip is drawn by hand, and clicks and mouse moves are hit-tested against
' the same coordinates.
Imports Finisar.SQLite
Public Class PetInfo

    ''' <summary>
    ''' Single connection shared by every query in the form. Load opens it before the first
    ''' DrawLoopImage and the Disposed handler closes it. The data source is a relative path, so it
    ''' resolves against the process working directory.
    ''' </summary>
    Private conn As New SQLiteConnection("Version=3;Data Source=resource/master.db;New=False;Compress=True;")
    ''' <summary>
    ''' ID of the pet being shown, and every query filters on it. 0 is the start state, where the To
    ''' list offers the fixed pets 100, 200, 300 and 400, and the name label stays empty unless
    ''' PET_HEAD has a row with ID 0.
    ''' </summary>
    Private intPetID As Integer
    ''' <summary>
    ''' Maps each name shown in lstPetFrom to its PET_ID. It is rebuilt by each DrawLoopImage and
    ''' read when that list's selection changes.
    ''' </summary>
    Private hasFromId As New Hashtable
    ''' <summary>
    ''' Same name-to-ID mapping for lstPetTo, rebuilt together with it.
    ''' </summary>
    Private hasToId As New Hashtable

    ''' <summary>
    ''' Index 0 to 4 of the selected tab, which tells TabDraw which highlighted image to overlay and
    ''' where. Reset and DrawLoopImage leave it unchanged, so the same panel stays visible after a
    ''' rebuild.
    ''' </summary>
    Private intTabID As Integer
    ''' <summary>
    ''' CSS and meta blocks are appended once in Load and inserted into the head of both generated
    ''' HTML pages. They start empty so those appends yield exactly one copy.
    ''' </summary>
    Private strStyle As String = ""
    Private strMeta As String = ""

    ''' <summary>
    ''' Normal and highlighted tab images. The arrays have upper bound 5, giving six slots, but Load
    ''' fills only 0 to 4, and the drawing and hit-test code reads only those.
    ''' </summary>
    Private bmpTabImage(5) As Bitmap
    Private bmpTabImageOn(5) As Bitmap

    '-------------------------------------------------------------------------------------
    '　プロシージャ名　：クリック時
    '-------------------------------------------------------------------------------------
    Private Sub PetInfo_Click(sender As Object, e As System.EventArgs) Handles Me.Click
        ' MousePosition is in screen coordinates, so it is converted to client coordinates before
        ' the hit test.
        Dim x, y As Integer
        Dim p As Point = System.Windows.Forms.Form.MousePosition
        Dim pctlToClient As Point = Me.PointToClient(p)
        x = pctlToClient.X
        y = pctlToClient.Y

        ' Tab k spans x from 12 + k·W to 12 + (k+1)·W and y from 85 to 85 + H, where W and H come
        ' from tab 0's image, so every tab is assumed to share its size. With W = 60, x = 100
        ' falls in 72..132 and selects tab 1. Both ends are inclusive, so x = 72 matches tab 0
        ' first because the branches are tried in order. Clicks outside the strip change nothing.
        If x >= 12 + (bmpTabImage(0).Width * 0) And y >= 85 And x <= 12 + (bmpTabImage(0).Width * 1) And y <= 85 + bmpTabImage(0).Height Then
            SelectTab(0)
        ElseIf x >= 12 + (bmpTabImage(0).Width * 1) And y >= 85 And x <= 12 + (bmpTabImage(0).Width * 2) And y <= 85 + bmpTabImage(0).Height Then
            SelectTab(1)
        ElseIf x >= 12 + (bmpTabImage(0).Width * 2) And y >= 85 And x <= 12 + (bmpTabImage(0).Width * 3) And y <= 85 + bmpTabImage(0).Height Then
            SelectTab(2)
        ElseIf x >= 12 + (bmpTabImage(0).Width * 3) And y >= 85 And x <= 12 + (bmpTabImage(0).Width * 4) And y <= 85 + bmpTabImage(0).Height Then
            SelectTab(3)
        ElseIf x >= 12 + (bmpTabImage(0).Width * 4) And y >= 85 And x <= 12 + (bmpTabImage(0).Width * 5) And y <= 85 + bmpTabImage(0).Height Then
            SelectTab(4)
        End If
    End Sub


    '-------------------------------------------------------------------------------------
    '　プロシージャ名　：フォームが閉じる時
    '-------------------------------------------------------------------------------------
    Private Sub PetInfo_Disposed(sender As Object, e As System.EventArgs) Handles Me.Disposed
        ' Calls back into Form1 with its mainDispMess value and -1 and plays the window-close
        ' sound. It then closes the shared connection, so no query can run after this.
        Form1.LabelPropertyList(Form1.mainDispMess, -1)
        Form1.PlaySound(Form1.strSoundWindowClose)
        conn.Close()
    End Sub


    '-------------------------------------------------------------------------------------
    '　プロシージャ名　：ロード時
    '-------------------------------------------------------------------------------------
    Private Sub PetInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The meta and style strings must be complete before DrawLoopImage below, because the HTML
        ' builders it calls read them.
        strMeta &= "<meta http-equiv='content-type' content='text/html;charset=UTF-8'>" & vbNewLine
        strMeta &= "<meta http-equiv='content-style-type' content='text/css'>" & vbNewLine
        strMeta &= "<meta http-equiv='content-script-type' content='text/javascript'>" & vbNewLine
        strMeta &= "<meta http-equiv='Pragma' content='no-cache' />" & vbNewLine
        strMeta &= "<meta http-equiv='Cache-Control' content='no-cache,no-store' />" & vbNewLine
        strMeta &= "<meta http-equiv='Expires' content='0' />" & vbNewLine

        strStyle &= "<style>" & vbNewLine
        strStyle &= ".sellcolor1 {  background-color: #FFCCFF; font-size: 12px; font-family: 'ＭＳ Pゴシック';  color: #000000}" & vbNewLine
        strStyle &= ".sellcolor2 {  background-color: #FFFFFF; font-size: 12px; font-family: 'ＭＳ Pゴシック'; font-weight: normal; color: #000000; border: 0px none;}" & vbNewLine
        strStyle &= ".koumoku1   {  background-color: #FFEDC1; font-size: 12px; font-family: 'ＭＳ Pゴシック'; font-weight: normal; color: #333333; border: 1px dashed #E73718;}" & vbNewLine
        strStyle &= ".koumoku2   {  background-color: #FFFFC1; font-size: 12px; font-family: 'ＭＳ Pゴシック'; font-weight: normal; color: #333333; border: 1px dashed #E73718;}" & vbNewLine
        strStyle &= "table       {  border: 0px none; }" & vbNewLine
        strStyle &= ".item       {   font-family: 'ＭＳ Pゴシック'; font-size: 12px; font-weight: bold; color: #E73718; background-color: #FFD860; border: 1px solid #E73718;}" & vbNewLine
        strStyle &= ".explain    {   font-family: 'ＭＳ Pゴシック'; font-size: 12px; color: #333333; background-color: #FFF3CE; border: 1px dashed #E73718;}" & vbNewLine
        strStyle &= "</style>" & vbNewLine

        ' The connection must be open before DrawLoopImage issues its queries.
        conn.Open()
        ' Start state: no pet chosen and the first tab selected, which matches the hint panel
        ' being made visible below.
        intPetID = 0
        intTabID = 0

        ' Tab images must be loaded before DrawLoopImage, which ends with TabDraw, and before any
        ' Paint, Click or MouseMove reads their sizes. The b keys fill the normal array and the a
        ' keys fill the array that TabDraw overlays on the selected tab.
        bmpTabImage(0) = Form1.hasImageResource("petdb_tab1b").Obj
        bmpTabImage(1) = Form1.hasImageResource("petdb_tab2b").Obj
        bmpTabImage(2) = Form1.hasImageResource("petdb_tab3b").Obj
        bmpTabImage(3) = Form1.hasImageResource("petdb_tab4b").Obj
        bmpTabImage(4) = Form1.hasImageResource("petdb_tab5b").Obj

        bmpTabImageOn(0) = Form1.hasImageResource("petdb_tab1a").Obj
        bmpTabImageOn(1) = Form1.hasImageResource("petdb_tab2a").Obj
        bmpTabImageOn(2) = Form1.hasImageResource("petdb_tab3a").Obj
        bmpTabImageOn(3) = Form1.hasImageResource("petdb_tab4a").Obj
        bmpTabImageOn(4) = Form1.hasImageResource("petdb_tab5a").Obj

        ' Only the hint panel is shown at start, to match intTabID = 0. SelectTab manages
        ' visibility after this.
        pnlHint.Visible = True

        DrawLoopImage()

    End Sub

    '-------------------------------------------------------------------------------------
    '　プロシージャ名　：描画時
    '-------------------------------------------------------------------------------------
    Private Sub PetInfo_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' TabDraw paints through CreateGraphics rather than e.Graphics, so repeating it on every
        ' Paint is what puts the tab strip back after the form is covered or resized.
        TabDraw()
    End Sub

    '-------------------------------------------------------------------------------------
    '　プロシージャ名　：タブを描画する
    '-------------------------------------------------------------------------------------
    Private Sub TabDraw()
        ' Composes the strip off screen in a bitmap the size of the form, then copies it to the
        ' form in one DrawImage. A new Bitmap starts fully transparent, so drawing it at 0,0
        ' changes only the pixels where tab images were drawn.
        Dim bmpBox As New Bitmap(Me.Width, Me.Height)
        Dim g As Graphics = Graphics.FromImage(bmpBox)
        Dim gf As Graphics
        Dim j As Integer

        j = 0
        ' Draws all five normal tabs side by side from x = 12, each offset by its own width times
        ' its index.
        For j = 0 To 4
            g.DrawImage(bmpTabImage(j), 12 + (bmpTabImage(j).Width * j), 85)
        Next j
        ' Overlays the highlighted image on the selected tab's slot, covering the normal image
        ' drawn there. With intTabID = 2 and 60-pixel tabs, it lands at x = 132.
        g.DrawImage(bmpTabImageOn(intTabID), 12 + (bmpTabImageOn(intTabID).Width * intTabID), 85)
        gf = Me.CreateGraphics()
        gf.DrawImage(bmpBox, 0, 0)

        ' The three GDI+ objects are disposed on every call because TabDraw runs on every paint,
        ' tab selection and rebuild.
        gf.Dispose()
        g.Dispose()
        bmpBox.Dispose()
    End Sub

    '-------------------------------------------------------------------------------------
    '　プロシージャ名　：タブの選択
    '-------------------------------------------------------------------------------------
    Private Sub SelectTab(ByVal intSelect As Integer)
        ' Only changes which panel is visible and where the highlight sits. The panel contents
        ' were built by the last DrawLoopImage, so switching tabs runs no query.
        intTabID = intSelect
        ' All five panels are hidden first so that exactly one is visible for indexes 0 to 4. Any
        ' other value would leave none visible, but the click handler passes only 0 to 4.
        pnlHint.Visible = False
        pnlSuccess.Visible = False
        pnlDemandItem.Visible = False
        pnlStatus.Visible = False
        pnlScroll.Visible = False

        Select Case intTabID
            Case 0
                pnlHint.Visible = True
            Case 1
                pnlSuccess.Visible = True
            Case 2
                pnlDemandItem.Visible = True
            Case 3
                pnlStatus.Visible = True
            Case 4
                pnlScroll.Visible = True
        End Select

        ' Redraws now so the highlight moves to the new tab at once, instead of waiting for the
        ' next paint.
        TabDraw()

    End Sub

    '-------------------------------------------------------------------------------------
    '　プロシージャ名　：進化前後のペット一覧と各タブの内容を表示する
    '-------------------------------------------------------------------------------------
    Private Sub DrawLoopImage()
        ' Rebuilds the whole form for intPetID: the From list, the current name, the To list,
        ' every tab's content and finally the tab strip. Each step re-reads the database, so it is
        ' called after every change of intPetID.
        Dim command1 As New SQLiteCommand()
        Dim sqlText As String
        Dim reader As SQLiteDataReader
        Dim i As Integer

        ' Maps and lists are cleared together so that every name shown has a matching key for the
        ' selection handlers to look up.
        hasFromId.Clear()
        hasToId.Clear()

        lstPetFrom.Items.Clear()
        lstPetTo.Items.Clear()
        lblPetNow.Text = ""

        Try
            command1 = conn.CreateCommand()

            sqlText = ""
            ' Pets that evolve into the current one: chart rows whose PET_ID is the current pet,
            ' joined to the head table through FROM_PET_ID and sorted by name.
            sqlText &= "SELECT "
            sqlText &= " PET.PET_ID, "
            sqlText &= " PET.PET_NAME, "
            sqlText &= " PET.IMAGE_URL "
            sqlText &= "FROM "
            sqlText &= " PET_CHART CHART, "
            sqlText &= " PET_HEAD PET "
            sqlText &= "WHERE "
            sqlText &= " PET.PET_ID = CHART.FROM_PET_ID AND "
            sqlText &= " CHART.PET_ID = '" & intPetID & "'"
            sqlText &= "ORDER BY "
            sqlText &= " PET.PET_NAME "
            command1.CommandText = sqlText
            i = 0

            reader = command1.ExecuteReader()
            While reader.Read()
                lstPetFrom.Items.Add(reader.Item("PET_NAME"))
                ' Names are the keys because the ListBox holds only names, and SelectedItem is
                ' looked up here later. A repeated name is listed again and its key takes the
                ' later ID, so the rest of the list and every tab are still built.
                hasFromId(reader.Item("PET_NAME")) = reader.Item("PET_ID")
                i = i + 1
            End While
            ' With no predecessors, a single クリア entry mapped to ID 0 is added. Choosing it
            ' returns to the start state, just like the Reset button.
            If i = 0 Then
                lstPetFrom.Items.Add("クリア")
                hasFromId.Add("クリア", 0)
            End If
            reader.Close()

            sqlText = ""
            sqlText &= "SELECT "
            sqlText &= " PET.PET_ID, "
            sqlText &= " PET.PET_NAME, "
            sqlText &= " PET.IMAGE_URL "
            sqlText &= "FROM "
            sqlText &= " PET_HEAD PET "
            sqlText &= "WHERE "
            sqlText &= " PET.PET_ID = '" & intPetID & "'"
            sqlText &= "ORDER BY "
            sqlText &= " PET.PET_NAME "
            command1.CommandText = sqlText
            i = 0
            reader = command1.ExecuteReader()
            ' If several rows came back, the last name would win. With no row, such as ID 0 in a
            ' database without that row, the label stays empty.
            While reader.Read()
                lblPetNow.Text = reader.Item("PET_NAME")
                i = i + 1
            End While
            reader.Close()


            ' In the start state the To list offers the fixed IDs 100, 200, 300 and 400 in ID
            ' order. Otherwise it lists, by name, the pets whose chart row names the current pet
            ' as FROM_PET_ID.
            If intPetID = 0 Then
                sqlText = ""
                sqlText &= "SELECT "
                sqlText &= " PET.PET_ID, "
                sqlText &= " PET.PET_NAME, "
                sqlText &= " PET.IMAGE_URL "
                sqlText &= "FROM "
                sqlText &= " PET_HEAD PET "
                sqlText &= "WHERE "
                sqlText &= " PET.PET_ID IN (100,200,300,400) "
                sqlText &= "ORDER BY "
                sqlText &= " PET.PET_ID "
            Else
                sqlText = ""
                sqlText &= "SELECT "
                sqlText &= " PET.PET_ID, "
                sqlText &= " PET.PET_NAME, "
                sqlText &= " PET.IMAGE_URL "
                sqlText &= "FROM "
                sqlText &= " PET_CHART CHART, "
                sqlText &= " PET_HEAD PET "
                sqlText &= "WHERE "
                sqlText &= " PET.PET_ID = CHART.PET_ID AND "
                sqlText &= " CHART.FROM_PET_ID = '" & intPetID & "'"
                sqlText &= "ORDER BY "
                sqlText &= " PET.PET_NAME "

            End If


            command1.CommandText = sqlText
            i = 0
            reader = command1.ExecuteReader()
            While reader.Read()
                lstPetTo.Items.Add(reader.Item("PET_NAME"))
                ' Unlike the From list, no placeholder is added here, so a pet with no successors
                ' leaves the To list empty.
                hasToId(reader.Item("PET_NAME")) = reader.Item("PET_ID")
                i = i + 1
            End While
            reader.Close()

            ' The tab builders all read intPetID and the shared connection. They run only if every
            ' query above succeeded, because an exception jumps to the Catch. In that case the
            ' panels keep the previous pet's content while the lists may be partly filled.
            CreateDemandList()
            CreateHint()
            CreateCapacity()
            CreateStatus()
            webSuccess.DocumentText = CreateSuccessHTMLTable()
            webScroll.DocumentText = CreateScrollHTMLTable()

        Catch ex As SQLiteException
            Console.WriteLine(ex.ToString())

        Catch ex As Exception
            Console.WriteLine(ex.ToString())
        End Try

        ' Runs after the Try as well as after an error, so the tab strip is always redrawn.
        TabDraw()

    End Sub

    '-------------------------------------------------------------------------------------
    '　プロシージャ名　：ToのLstを変えた時
    '-------------------------------------------------------------------------------------
    Private Sub lstPetTo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPetTo.SelectedIndexChanged
        Try
            ' The selected name is looked up to get its ID. If SelectedItem is Nothing, the
            ' Hashtable lookup throws and the empty Catch ignores it, so nothing is rebuilt. A
            ' name missing from the map returns Nothing, which converts to 0 and shows the start
            ' state.
            intPetID = hasToId.Item(lstPetTo.SelectedItem)
            DrawLoopImage()
        Catch ex As System.Exception

        End Try

    End Sub

    '-------------------------------------------------------------------------------------
    '　プロシージャ名　：ToじゃないLstを変えた時
    '-------------------------------------------------------------------------------------
    Private Sub lstPetFrom_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPetFrom.SelectedIndexChanged
        Try
            ' Works like the To list handler. The クリア placeholder maps to 0 and so returns to the
            ' start state.
            intPetID = hasFromId.Item(lstPetFrom.SelectedItem)
            DrawLoopImage()
        Catch ex As System.Exception

        End Try


    End Sub


    '-------------------------------------------------------------------------------------
    '　プロシージャ名　：必要なアイテムのグリッドを作成
    '-------------------------------------------------------------------------------------
    Private Sub CreateDemandList()
        ' Fills grdDemandItem with the names of the items linked to the current pet in
        ' PET_DEMAND_ITEM, sorted by name, as a one-column table.
        Dim table As New DataTable
        Dim command1 As New SQLiteCommand()
        Dim sqlText As String
        Dim reader As SQLiteDataReader
        Dim row As DataRow
        Dim dataView As DataView
        Dim i As Integer = 0

        ' The column is added before the query, so the table still has its column, and the width
        ' setting below still finds Columns(0), when the query fails or returns no rows.
        table.Columns.Add(New DataColumn("アイテム名", GetType(System.String)))

        Try
            command1 = conn.CreateCommand()

            sqlText = ""
            sqlText &= "SELECT "
            sqlText &= " ITEM.ITEM_NAME "
            sqlText &= "FROM "
            sqlText &= " I_ITEM_BASE ITEM, "
            sqlText &= " PET_DEMAND_ITEM DEMAND "
            sqlText &= "WHERE "
            sqlText &= " DEMAND.PET_ID = '" & intPetID & "' AND "
            sqlText &= " ITEM.ITEM_ID = DEMAND.ITEM_ID "
            sqlText &= "ORDER BY "
            sqlText &= " ITEM.ITEM_NAME "

            command1.CommandText = sqlText
            reader = command1.ExecuteReader()
            While reader.Read()

                row = table.NewRow
                row(0) = reader("ITEM_NAME")
                table.Rows.Add(row)

            End While

            reader.Close()

        Catch ex As SQLiteException
            Console.WriteLine(ex.ToString())

        Catch ex As Exception
            Console.WriteLine(ex.ToString())
        End Try

        ' Binding a new DataView replaces the previous pet's rows. The width is set after binding
        ' because binding generates the column.
        dataView = New DataView(table)
        grdDemandItem.DataSource = dataView
        grdDemandItem.Columns(0).Width = 150

    End Sub

    '-------------------------------------------------------------------------------------
    '　プロシージャ名　：ヒントを作成
    '-------------------------------------------------------------------------------------
    Private Sub CreateHint()
        ' Sets lblHint from PET_HINT or, when no hint row exists, from text built by getRare for
        ' some IDs.
        Dim command1 As New SQLiteCommand()
        Dim sqlText As String
        Dim reader As SQLiteDataReader
        Dim i As Integer = 0


        ' Cleared first so that a pet without a hint never shows the previous pet's text.
        lblHint.Text = ""
        Try
            command1 = conn.CreateCommand()

            sqlText = ""
            sqlText &= "SELECT "
            sqlText &= " HINT_STRING "
            sqlText &= "FROM "
            sqlText &= " PET_HINT "
            sqlText &= "WHERE "
            sqlText &= " PET_ID = '" & intPetID & "' "
            command1.CommandText = sqlText
            reader = command1.ExecuteReader()
            ' Only the first matching hint row is used.
            If reader.Read() Then
                lblHint.Text = reader.Item("HINT_STRING")
            Else
                ' Integer division drops the remainder. For 250, 250 \ 100 = 2 and 2 * 100 = 200 ≠
                ' 250, so getRare builds the hint. For 300 the product equals 300, so the label
                ' stays empty, as it does for 0.
                If (intPetID \ 100) * 100 <> intPetID And intPetID <> 0 Then

                    lblHint.Text = getRare()

                End If
            End If

            reader.Close()

        Catch ex As SQLiteException
            Console.WriteLine(ex.ToString())

        Catch ex As Exception
            Console.WriteLine(ex.ToString())
        End Try

    End Sub


    '-------------------------------------------------------------------------------------
    '　プロシージャ名　：名声のグリッドを作成
    '-------------------------------------------------------------------------------------
    Private Sub CreateCapacity()
        ' Shows level, fame value and fame name for the current pet in grdCapacity, using only
        ' rows whose DELETE_FLAG is 0.
        Dim table As New DataTable
        Dim command1 As New SQLiteCommand()
        Dim sqlText As String
        Dim reader As SQLiteDataReader
        Dim row As DataRow
        Dim dataView As DataView
        Dim i As Integer = 0

        table.Columns.Add(New DataColumn("レベル", GetType(System.String)))
        table.Columns.Add(New DataColumn("名声値", GetType(System.String)))
        table.Columns.Add(New DataColumn("名声", GetType(System.String)))

        Try
            command1 = conn.CreateCommand()

            sqlText = ""
            sqlText &= "SELECT "
            sqlText &= " LV, "
            sqlText &= " CELEBRITY_NUM, "
            sqlText &= " CELEBRITY_NAME  "
            sqlText &= "FROM "
            sqlText &= " PET_CAPACITY "
            sqlText &= "WHERE "
            sqlText &= " DELETE_FLAG = 0 AND "
            sqlText &= " PET_ID = '" & intPetID & "' "

            command1.CommandText = sqlText
            reader = command1.ExecuteReader()
            ' If rather than While: at most one row is shown even when several match. The query
            ' has no ORDER BY, so SQLite decides which row comes first.
            If reader.Read() Then
                row = table.NewRow
                row(0) = reader("LV")
                row(1) = reader("CELEBRITY_NUM")
                row(2) = reader("CELEBRITY_NAME")
                table.Rows.Add(row)
            End If

            reader.Close()

        Catch ex As SQLiteException
            Console.WriteLine(ex.ToString())

        Catch ex As Exception
            Console.WriteLine(ex.ToString())
        End Try

        dataView = New DataView(table)
        grdCapacity.DataSource = dataView
        grdCapacity.Columns(0).Width = 75
        grdCapacity.Columns(1).Width = 100
        grdCapacity.Columns(2).Width = 100

    End Sub

    '-------------------------------------------------------------------------------------
    '　プロシージャ名　：ステータスのグリッドを作成
    '-------------------------------------------------------------------------------------
    Private Sub CreateStatus()
        ' Fills grdStatus with one row per growth value of the current pet, ordered by GROWTH,
        ' with the eight stat values beside it. Every column is typed String, so each value read
        ' from the database is stored as text.
        Dim table As New DataTable
        Dim command1 As New SQLiteCommand()
        Dim sqlText As String
        Dim reader As SQLiteDataReader
        Dim row As DataRow
        Dim dataView As DataView
        Dim i As Integer = 0

        table.Columns.Add(New DataColumn("成長度", GetType(System.String)))
        table.Columns.Add(New DataColumn("攻撃", GetType(System.String)))
        table.Columns.Add(New DataColumn("魔法", GetType(System.String)))
        table.Columns.Add(New DataColumn("防御", GetType(System.String)))
        table.Columns.Add(New DataColumn("命中", GetType(System.String)))
        table.Columns.Add(New DataColumn("回避", GetType(System.String)))
        table.Columns.Add(New DataColumn("クリ", GetType(System.String)))
        table.Columns.Add(New DataColumn("速度", GetType(System.String)))
        table.Columns.Add(New DataColumn("ダメ増", GetType(System.String)))

        Try
            command1 = conn.CreateCommand()

            sqlText = ""
            sqlText &= "SELECT "
            sqlText &= " GROWTH, "
            sqlText &= " ATTACK, "
            sqlText &= " MAGIC, "
            sqlText &= " DEFENSE, "
            sqlText &= " ACCURACY, "
            sqlText &= " AVOIDANCE, "
            sqlText &= " CRITICAL, "
            sqlText &= " SPEED, "
            sqlText &= " DAMAGE "
            sqlText &= "FROM "
            sqlText &= " PET_STATUS "
            sqlText &= "WHERE "
            sqlText &= " DELETE_FLAG = 0 AND "
            sqlText &= " PET_ID = '" & intPetID & "' "

            sqlText &= "ORDER BY "
            sqlText &= " GROWTH "

            sqlText &= " "

            command1.CommandText = sqlText
            reader = command1.ExecuteReader()
            While reader.Read()

                row = table.NewRow
                ' Growth is shown with a leading plus sign, so a GROWTH of 3 becomes "+ 3".
                row(0) = "+ " & reader("GROWTH")
                row(1) = reader("ATTACK")
                row(2) = reader("MAGIC")
                row(3) = reader("DEFENSE")
                row(4) = reader("ACCURACY")
                row(5) = reader("AVOIDANCE")
                row(6) = reader("CRITICAL")
                row(7) = reader("SPEED")
                row(8) = reader("DAMAGE")
                ' The percent sign is added only when DAMAGE has a value, so a null stays an empty
                ' cell instead of becoming a bare " %". A DAMAGE of 15 reads "15 %".
                If IsDBNull(row(8)) = False Then
                    row(8) = row(8) & " %"
                End If

                table.Rows.Add(row)

            End While

            reader.Close()

        Catch ex As SQLiteException
            Console.WriteLine(ex.ToString())

        Catch ex As Exception
            Console.WriteLine(ex.ToString())
        End Try

        dataView = New DataView(table)
        grdStatus.DataSource = dataView

        ' Widths are set after binding because the grid builds its nine columns from the table's
        ' schema.
        grdStatus.Columns(0).Width = 75
        grdStatus.Columns(1).Width = 75
        grdStatus.Columns(2).Width = 75
        grdStatus.Columns(3).Width = 75

        grdStatus.Columns(4).Width = 75
        grdStatus.Columns(5).Width = 75
        grdStatus.Columns(6).Width = 75
        grdStatus.Columns(7).Width = 75
        grdStatus.Columns(8).Width = 75

    End Sub

    '-------------------------------------------------------------------------------------
    '　プロシージャ名　：レア進化を取得する
    '-------------------------------------------------------------------------------------
    Private Function getRare() As String
        ' Builds a two-part hint. It names the pets that evolve into the current one, then the
        ' other pets those same predecessors evolve into.
        Dim command As New SQLiteCommand()
        Dim sqlText As String
        Dim reader As SQLiteDataReader
        Dim i As Integer = 0
        Dim strHint As String = ""
        Dim strFromName As String = ""
        Dim strFromId As String = ""


        Try
            command = conn.CreateCommand()

            ' Same predecessor query as the first one in DrawLoopImage, repeated here to collect
            ' the IDs as well as the names.
            sqlText = ""
            sqlText &= "SELECT "
            sqlText &= " PET.PET_ID, "
            sqlText &= " PET.PET_NAME, "
            sqlText &= " PET.IMAGE_URL "
            sqlText &= "FROM "
            sqlText &= " PET_CHART CHART, "
            sqlText &= " PET_HEAD PET "
            sqlText &= "WHERE "
            sqlText &= " PET.PET_ID = CHART.FROM_PET_ID AND "
            sqlText &= " CHART.PET_ID = '" & intPetID & "'"
            sqlText &= "ORDER BY "
            sqlText &= " PET.PET_NAME "
            command.CommandText = sqlText
            i = 0

            reader = command.ExecuteReader()
            While reader.Read()
                ' Each row appends its ID plus a comma and its name plus ・, and the last separator
                ' is cut off after the loop. Predecessors 110 "A" and 120 "B" give "110,120" for
                ' the IN list and "A・B" for the text.
                strFromId = strFromId & reader.Item("PET_ID") & ","
                strFromName = strFromName & reader.Item("PET_NAME") & "・"
            End While
            reader.Close()
            ' With no predecessor rows the string is empty, so Substring gets length -1 and
            ' throws. The general Catch logs it and the function returns an empty hint.
            strFromName = strFromName.Substring(0, strFromName.Length - 1)
            strFromId = strFromId.Substring(0, strFromId.Length - 1)

            ' The first sentence is stored before the second query runs. If that query returns
            ' nothing and its Substring throws, the returned hint still carries this part.
            strHint = strFromName & "からの通常進化で稀にレア進化します。"


            strFromName = ""
            sqlText = ""
            sqlText &= "SELECT "
            sqlText &= " PET.PET_ID, "
            sqlText &= " PET.PET_NAME, "
            sqlText &= " PET.IMAGE_URL "
            sqlText &= "FROM "
            sqlText &= " PET_CHART CHART, "
            sqlText &= " PET_HEAD PET "
            sqlText &= "WHERE "
            sqlText &= " PET.PET_ID = CHART.PET_ID AND "
            ' Siblings: pets whose chart row comes from any of the predecessors, excluding the
            ' current pet itself, ordered by name. There is no DISTINCT, so a pet reached from two
            ' predecessors is listed once per chart row.
            sqlText &= " CHART.PET_ID != '" & intPetID & "' AND "
            sqlText &= " CHART.FROM_PET_ID IN(" & strFromId & ") "
            sqlText &= "ORDER BY "
            sqlText &= " PET.PET_NAME "
            command.CommandText = sqlText
            i = 0

            reader = command.ExecuteReader()
            While reader.Read()
                strFromName = strFromName + (reader.Item("PET_NAME") & "・")
            End While
            reader.Close()

            strFromName = strFromName.Substring(0, strFromName.Length - 1)

            strHint = strHint & strFromName & "の進化ヒントと、進化例をチェックしてください。"

        Catch ex As SQLiteException
            Console.WriteLine(ex.ToString())

        Catch ex As Exception
            Console.WriteLine(ex.ToString())
        End Try

        Return strHint

    End Function


    '-------------------------------------------------------------------------------------
    '　プロシージャ名　：マウスがフォーム上を動いた時
    '-------------------------------------------------------------------------------------
    Private Sub PetInfo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        Dim p As Point = System.Windows.Forms.Form.MousePosition
        Dim pctlToClient As Point = Me.PointToClient(p)
        Dim x, y As Integer
        Dim bolCursor
        x = pctlToClient.X
        y = pctlToClient.Y
        bolCursor = False


        ' Every branch sets the same flag, so together the five branches cover one rectangle: x
        ' from 12 to 12 + 5·W and y from 85 to 85 + H. These are exactly the ranges the Click
        ' handler accepts, so the hand cursor appears only where a click selects a tab.
        If x >= 12 + (bmpTabImage(0).Width * 0) And y >= 85 And x <= 12 + (bmpTabImage(0).Width * 1) And y <= 85 + bmpTabImage(0).Height Then
            bolCursor = True
        ElseIf x >= 12 + (bmpTabImage(0).Width * 1) And y >= 85 And x <= 12 + (bmpTabImage(0).Width * 2) And y <= 85 + bmpTabImage(0).Height Then
            bolCursor = True
        ElseIf x >= 12 + (bmpTabImage(0).Width * 2) And y >= 85 And x <= 12 + (bmpTabImage(0).Width * 3) And y <= 85 + bmpTabImage(0).Height Then
            bolCursor = True
        ElseIf x >= 12 + (bmpTabImage(0).Width * 3) And y >= 85 And x <= 12 + (bmpTabImage(0).Width * 4) And y <= 85 + bmpTabImage(0).Height Then
            bolCursor = True
        ElseIf x >= 12 + (bmpTabImage(0).Width * 4) And y >= 85 And x <= 12 + (bmpTabImage(0).Width * 5) And y <= 85 + bmpTabImage(0).Height Then
            bolCursor = True
        End If

        If bolCursor Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Arrow
        End If

    End Sub

    '-------------------------------------------------------------------------------------
    '　プロシージャ名　：スクロールスキルタブのHTMLテーブルを作る
    '-------------------------------------------------------------------------------------
    Private Function CreateScrollHTMLTable() As String
        ' Returns a full HTML page for webScroll. It has one table per scroll linked to the
        ' current pet, ordered by required user level, with a horizontal rule between tables.
        Dim strHTML As String = ""
        Dim command1 As New SQLiteCommand()
        Dim sqlText As String
        Dim reader As SQLiteDataReader
        Dim i As Integer = 0

        strHTML &= "<!DOCTYPE HTML PUBLIC '-//W3C//DTD HTML 4.01 Transitional//EN'>" & vbNewLine
        strHTML &= "<html>" & vbNewLine
        strHTML &= "<head>" & vbNewLine
        strHTML &= "<title>SealClock Database</title>" & vbNewLine
        ' The shared style and meta blocks go into the head. The koumoku1 label cells and
        ' sellcolor1 value cells below take their look from strStyle.
        strHTML &= strStyle & strMeta
        strHTML &= "<body topmargin='0' leftmargin='0' bottommargin='0' rightmargin='0'>" & vbNewLine

        Try
            command1 = conn.CreateCommand()

            sqlText = ""
            sqlText &= "SELECT "
            sqlText &= " IBASE.ITEM_NAME, "
            sqlText &= " SBASE.ITEM_ID, "
            sqlText &= " SBASE.USER_LEVEL, "
            sqlText &= " SBASE.POWER, "
            sqlText &= " SBASE.FEELING, "
            sqlText &= " SBASE.CELEBRITY, "
            sqlText &= " SBASE.SKILL_LEVEL, "
            sqlText &= " SBASE.SUCCESS_RATE, "
            sqlText &= " SBASE.AID_NUM, "
            sqlText &= " SBASE.COST "
            sqlText &= "FROM "
            sqlText &= " SCROLL_PET_LINK SLINK, "
            sqlText &= " SCROLL_BASE SBASE, "
            sqlText &= " I_ITEM_BASE IBASE "
            sqlText &= "WHERE "
            ' Lists only scrolls whose link, scroll and item rows all have DELETE_FLAG 0.
            sqlText &= " SLINK.PET_ID = '" & intPetID & "' AND "
            sqlText &= " SBASE.ITEM_ID = SLINK.ITEM_ID AND "
            sqlText &= " SBASE.ITEM_ID = IBASE.ITEM_ID AND "
            sqlText &= " SLINK.DELETE_FLAG = 0 AND "
            sqlText &= " SBASE.DELETE_FLAG = 0 AND "
            sqlText &= " IBASE.DELETE_FLAG = 0 "
            sqlText &= "ORDER BY "
            sqlText &= " SBASE.USER_LEVEL "

            command1.CommandText = sqlText

            reader = command1.ExecuteReader()
            While reader.Read()

                ' i counts the tables already written, so a rule goes between tables and never
                ' before the first one.
                If i <> 0 Then
                    strHTML &= "<hr />" & vbNewLine
                End If
                strHTML &= "<table width='100%'>" & vbNewLine
                strHTML &= "  <tr>" & vbNewLine
                strHTML &= "    <td class='koumoku1' nowrap>アイテム名</td>" & vbNewLine
                strHTML &= "    <td class='sellcolor1' colspan='3' nowrap>" & reader.Item("ITEM_NAME") & "</td>" & vbNewLine
                strHTML &= "    <td class='koumoku1' nowrap>必要ステータス値</td>" & vbNewLine
                strHTML &= "    <td class='sellcolor1' colspan='3'>"
                strHTML &= "      レベル" & reader.Item("USER_LEVEL") & "　"
                strHTML &= "      筋力" & reader.Item("POWER") & "　"
                strHTML &= "      感覚" & reader.Item("FEELING") & "　"
                strHTML &= "      名声" & reader.Item("CELEBRITY") & "　"
                strHTML &= "      スキルレベル" & reader.Item("SKILL_LEVEL") & ""
                strHTML &= "    </td>" & vbNewLine
                strHTML &= "  </tr>" & vbNewLine

                strHTML &= "  <tr>" & vbNewLine
                strHTML &= "    <td class='koumoku1' nowrap>補助数</td>" & vbNewLine
                strHTML &= "    <td class='sellcolor1' nowrap>" & reader.Item("AID_NUM") & "</td>" & vbNewLine
                strHTML &= "    <td class='koumoku1' nowrap>成功率</td>" & vbNewLine
                strHTML &= "    <td class='sellcolor1' nowrap>" & reader.Item("SUCCESS_RATE") & "%</td>" & vbNewLine
                strHTML &= "    <td class='koumoku1' nowrap>Cost</td>" & vbNewLine
                strHTML &= "    <td class='sellcolor1' nowrap>" & reader.Item("COST") & "</td>" & vbNewLine
                strHTML &= "    <td class='koumoku1' nowrap>Drop</td>" & vbNewLine
                ' The Drop and material cells come from helper queries keyed by this row's ITEM_ID
                ' and USER_LEVEL. Each helper runs its own command on the shared connection while
                ' this reader is still open.
                strHTML &= "    <td class='sellcolor1' nowrap>" & CreateScrollHTMLTableMonsterList(reader.Item("ITEM_ID"), reader.Item("USER_LEVEL")) & "</td>" & vbNewLine
                strHTML &= "  </tr>" & vbNewLine
                strHTML &= "  <tr>" & vbNewLine
                strHTML &= "    <td class='koumoku1' nowrap>材料</td>" & vbNewLine
                strHTML &= "    <td class='sellcolor1' colspan='7'>" & CreateScrollHTMLTableItemList(reader.Item("ITEM_ID"), reader.Item("USER_LEVEL")) & "</td>" & vbNewLine
                strHTML &= "  </tr>" & vbNewLine
                strHTML &= "</table>" & vbNewLine
                i = i + 1
            End While
            reader.Close()

        Catch ex As SQLiteException
            Console.WriteLine(ex.ToString())

        Catch ex As Exception
            Console.WriteLine(ex.ToString())
        End Try

        ' The closing tags are added after the Try, so if a query fails part way the page is still
        ' a complete document showing the tables built so far.
        strHTML &= "</body>" & vbNewLine
        strHTML &= "</html>"

        Return strHTML

    End Function

    '-------------------------------------------------------------------------------------
    '　プロシージャ名　：スクロールスキルタブの材料のHTMLテーブルを作る
    '-------------------------------------------------------------------------------------
    Private Function CreateScrollHTMLTableItemList(ByVal strItemID As String, ByVal strUserLevel As String) As String
        ' Lists the materials for one scroll and level as "name volume" pairs joined by " / ", in
        ' order of volume. Rows Wood 2 and Ore 5 give "Wood 2 / Ore 5".
        Dim strHTML As String = ""
        Dim command1 As New SQLiteCommand()
        Dim sqlText As String
        Dim reader As SQLiteDataReader
        Dim i As Integer = 0

        Try
            command1 = conn.CreateCommand()

            sqlText = ""
            sqlText &= "SELECT "
            sqlText &= " ITEM.ITEM_NAME, "
            sqlText &= " MATERIAL.VOLUME "
            sqlText &= "FROM "
            sqlText &= " SCROLL_MATERIAL MATERIAL, "
            sqlText &= " I_ITEM_BASE ITEM "
            sqlText &= "WHERE "
            sqlText &= " MATERIAL.ITEM_ID = '" & strItemID & "' AND "
            sqlText &= " MATERIAL.USER_LEVEL = '" & strUserLevel & "' AND "
            sqlText &= " MATERIAL.MATERIAL_ITEM_ID = ITEM.ITEM_ID "
            sqlText &= "ORDER BY "
            sqlText &= " MATERIAL.VOLUME "

            command1.CommandText = sqlText
            i = 0
            reader = command1.ExecuteReader()
            While reader.Read()

                strHTML = strHTML & reader.Item("ITEM_NAME") & " " & reader.Item("VOLUME") & " / "

            End While
            ' Cuts off the trailing three-character separator. With no rows the string stays empty
            ' and is returned as is.
            If strHTML.Length > 3 Then
                strHTML = strHTML.Substring(0, strHTML.Length - 3)
            End If
            reader.Close()
        Catch ex As SQLiteException
            Console.WriteLine(ex.ToString())

        Catch ex As Exception
            Console.WriteLine(ex.ToString())
        End Try
        Return strHTML

    End Function

    '-------------------------------------------------------------------------------------
    '　プロシージャ名　：スクロールスキルタブのドロップモンスターのHTMLテーブルを作る
    '-------------------------------------------------------------------------------------
    Private Function CreateScrollHTMLTableMonsterList(ByVal strItemID As String, ByVal strUserLevel As String) As String
        ' Returns the raw MONSTER_ID values for one scroll and level, joined by " / " as in "12 /
        ' 40". Names are not looked up and the query sets no order.
        Dim strHTML As String = ""
        Dim command1 As New SQLiteCommand()
        Dim sqlText As String
        Dim reader As SQLiteDataReader
        Dim i As Integer = 0

        Try
            command1 = conn.CreateCommand()

            sqlText = ""
            sqlText &= "SELECT "
            sqlText &= " SMONSTER.MONSTER_ID "
            sqlText &= "FROM "
            sqlText &= " SCROLL_MONSTER SMONSTER "
            sqlText &= "WHERE "
            sqlText &= " SMONSTER.ITEM_ID = '" & strItemID & "' AND "
            sqlText &= " SMONSTER.USER_LEVEL = '" & strUserLevel & "' AND "
            sqlText &= " SMONSTER.DELETE_FLAG = 0 "

            command1.CommandText = sqlText
            i = 0
            reader = command1.ExecuteReader()
            While reader.Read()
                strHTML = strHTML & reader.Item("MONSTER_ID") & " / "
            End While
            ' Same trailing-separator trim as the material list, and an empty result likewise
            ' stays empty.
            If strHTML.Length > 3 Then
                strHTML = strHTML.Substring(0, strHTML.Length - 3)
            End If
            reader.Close()
        Catch ex As SQLiteException
            Console.WriteLine(ex.ToString())

        Catch ex As Exception
            Console.WriteLine(ex.ToString())
        End Try
        Return strHTML

    End Function

    '-------------------------------------------------------------------------------------
    '　プロシージャ名　：サクセススキルタブのHTMLテーブルを作る
    '-------------------------------------------------------------------------------------
    Private Function CreateSuccessHTMLTable() As String
        ' Returns the HTML page for webSuccess. For each success entry of the current pet, ordered
        ' by SUCCESS_SEQ, it writes a table whose first row shows the RIRO_MAE and RIRO_ATO values
        ' and whose following rows list that entry's items.
        Dim strHTML As String = ""
        Dim command1 As New SQLiteCommand()
        Dim sqlText As String
        Dim reader As SQLiteDataReader
        Dim i As Integer = 0

        strHTML &= "<!DOCTYPE HTML PUBLIC '-//W3C//DTD HTML 4.01 Transitional//EN'>" & vbNewLine
        strHTML &= "<html>" & vbNewLine
        strHTML &= "<head>" & vbNewLine
        strHTML &= "<title>SealClock Database</title>" & vbNewLine
        strHTML &= strStyle & strMeta
        strHTML &= "<body topmargin='0' leftmargin='0' bottommargin='0' rightmargin='0'>" & vbNewLine

        Try
            command1 = conn.CreateCommand()

            sqlText = ""
            sqlText &= "SELECT "
            sqlText &= " SUCCESS_SEQ, "
            sqlText &= " RIRO_MAE, "
            sqlText &= " RIRO_ATO, "
            sqlText &= " NOTE "
            sqlText &= "FROM "
            sqlText &= " PET_SUCCESS_HEAD "
            sqlText &= "WHERE "
            sqlText &= " DELETE_FLAG = 0 AND "
            sqlText &= " PET_ID = '" & intPetID & "' "
            sqlText &= "ORDER BY "
            sqlText &= " SUCCESS_SEQ "

            command1.CommandText = sqlText

            reader = command1.ExecuteReader()
            While reader.Read()

                If i <> 0 Then
                    strHTML &= "<hr />" & vbNewLine
                End If
                strHTML &= "<table width='100%'>" & vbNewLine
                strHTML &= "  <tr>" & vbNewLine
                ' The heading row spans five columns to match the five item cells per row that
                ' CreateSuccessHTMLTableItemList writes.
                strHTML &= "    <td colspan='5'>" & vbNewLine
                strHTML &= "      <table width='100%'>" & vbNewLine
                strHTML &= "        <tr>" & vbNewLine
                strHTML &= "          <td width='25%' class='koumoku1' nowrap>リロード前</td>" & vbNewLine
                strHTML &= "          <td width='25%' class='sellcolor1' nowrap>" & reader.Item("RIRO_MAE") & "</td>" & vbNewLine
                strHTML &= "          <td width='25%' class='koumoku1' nowrap>リロード後</td>" & vbNewLine
                strHTML &= "          <td width='25%' class='sellcolor1' nowrap>" & reader.Item("RIRO_ATO") & "</td>" & vbNewLine
                strHTML &= "        </tr>" & vbNewLine
                strHTML &= "      </table>" & vbNewLine
                strHTML &= "    </td>" & vbNewLine
                strHTML &= "  </tr>" & vbNewLine
                ' Item rows are generated for each SUCCESS_SEQ while this reader is still open.
                ' The helper also filters by intPetID, so a sequence number shared by two pets
                ' still returns only this pet's items.
                strHTML &= CreateSuccessHTMLTableItemList(reader.Item("SUCCESS_SEQ"))
                strHTML &= "</table>" & vbNewLine
                i = i + 1
            End While
            reader.Close()

        Catch ex As SQLiteException
            Console.WriteLine(ex.ToString())

        Catch ex As Exception
            Console.WriteLine(ex.ToString())
        End Try

        strHTML &= "</body>" & vbNewLine
        strHTML &= "</html>"

        Return strHTML

    End Function

    '-------------------------------------------------------------------------------------
    '　プロシージャ名　：サクセススキルタブのアイテムのHTMLテーブルを作る
    '-------------------------------------------------------------------------------------
    Private Function CreateSuccessHTMLTableItemList(ByVal strSuccessSeq As String) As String
        ' Returns table rows rather than a whole table: the item names for one success entry of
        ' the current pet, ordered by ITEM_SEQ, five cells per row.
        Dim strHTML As String = ""
        Dim command1 As New SQLiteCommand()
        Dim sqlText As String
        Dim reader As SQLiteDataReader
        Dim i As Integer = 0


        Try
            command1 = conn.CreateCommand()

            sqlText = ""
            sqlText &= "SELECT "
            sqlText &= " ITEM.ITEM_NAME "
            sqlText &= "FROM "
            sqlText &= " PET_SUCCESS_DETAIL PET, "
            sqlText &= " I_ITEM_BASE ITEM "
            sqlText &= "WHERE "
            sqlText &= " ITEM.DELETE_FLAG = 0 AND "
            sqlText &= " PET.DELETE_FLAG = 0 AND "
            sqlText &= " PET.ITEM_ID = ITEM.ITEM_ID AND "
            sqlText &= " PET.PET_ID = '" & intPetID & "' AND "
            sqlText &= " PET.SUCCESS_SEQ = '" & strSuccessSeq & "' "
            sqlText &= "ORDER BY "
            sqlText &= " PET.ITEM_SEQ "

            command1.CommandText = sqlText
            i = 0
            reader = command1.ExecuteReader()
            strHTML &= "  <tr>" & vbNewLine
            While reader.Read()


                ' A new row starts before every fifth item after the first, so 12 items give rows
                ' of 5, 5 and 2. The i <> 0 check keeps an empty row from being emitted before the
                ' first item.
                If i Mod 5 = 0 And i <> 0 Then
                    strHTML &= "  </tr>" & vbNewLine
                    strHTML &= "  <tr>" & vbNewLine
                End If

                strHTML &= "    <td width='20%' class='sellcolor1' nowrap>" & reader.Item("ITEM_NAME") & "</td>" & vbNewLine



                i = i + 1

            End While
            ' The last row is always closed, so an entry with no items yields an empty row. If
            ' ExecuteReader fails, the function returns an empty string because the opening tag is
            ' added only after it.
            strHTML &= "  </tr>" & vbNewLine
            reader.Close()
        Catch ex As SQLiteException
            Console.WriteLine(ex.ToString())

        Catch ex As Exception
            Console.WriteLine(ex.ToString())
        End Try
        Return strHTML

    End Function

    '-------------------------------------------------------------------------------------
    '　プロシージャ名　：リセットボタンが押された
    '-------------------------------------------------------------------------------------
    Private Sub btnReset_Click(sender As System.Object, e As System.EventArgs) Handles btnReset.Click
        ' Returns to the start state and rebuilds everything, leaving the selected tab as it is.
        intPetID = 0
        DrawLoopImage()

    End Sub
End Class
