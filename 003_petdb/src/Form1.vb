' Browses a pet evolution chart stored in a local SQLite database and shows details for one
' selected pet at a time. The current pet ID is the shared state. DrawLoopImage reads it to fill
' the parent list, the current name and the child list, then calls each panel builder, which
' queries by the same ID and fills grids, a label or HTML strings for the web browser controls.
' Picking an entry in either list sets the ID from a name-to-ID table and rebuilds everything.
' Five owner-drawn tabs, hit-tested by mouse position, choose which of five panels is visible; the
' connection is opened on load and closed when the form is disposed.
Imports Finisar.SQLite

Public Class Form1 

    ''' <summary>
    ''' Opened in the Load handler and closed in the Disposed handler; every query method reuses it.
    ''' The database path is relative, and New=False in the string means an existing file is opened
    ''' rather than created.
    ''' </summary>
    Private conn As SQLiteConnection = New SQLiteConnection("Version=3;Data Source=resource/master.db;New=False;Compress=True;")
    ''' <summary>
    ''' ID of the pet being shown; 0 is the root state, whose children are the fixed IDs 100, 200,
    ''' 300 and 400. Every query in the class filters on this value.
    ''' </summary>
    Private intPetID As Integer
    ''' <summary>
    ''' Maps each name in the parent list to its pet ID so a selection can be turned back into an
    ''' ID; rebuilt together with the list on every DrawLoopImage call.
    ''' </summary>
    Private hasFromId As New System.Collections.Hashtable 
    ''' <summary>
    ''' Same name-to-ID mapping for the child list, rebuilt on every DrawLoopImage call.
    ''' </summary>
    Private hasToId As New System.Collections.Hashtable 
    ''' <summary>
    ''' Index 0 to 4 of the selected tab; it chooses both the visible panel in SelectTab and which
    ''' highlighted image TabDraw overlays.
    ''' </summary>
    Private intTabID As Integer
    ''' <summary>
    ''' Style block shared by both generated HTML pages; filled once in Load.
    ''' </summary>
    Private strStyle As String = ""
    ''' <summary>
    ''' Meta tags placed after the style block in both generated HTML pages; filled once in Load.
    ''' </summary>
    Private strMeta As String = "" 
    ''' <summary>
    ''' Plain tab images; the array has six slots but only indexes 0 to 4 are filled and used. The
    ''' size of index 0 defines the hit-test grid for every tab.
    ''' </summary>
    Private bmpTabImage(5) As System.Drawing.Bitmap
    ''' <summary>
    ''' Highlighted tab images, drawn only for the tab at intTabID.
    ''' </summary>
    Private bmpTabImageOn(5) As System.Drawing.Bitmap

    ''' <summary>
    ''' Tabs sit side by side from client x 12 and y 85, each as wide and high as bmpTabImage(0);
    ''' the cursor is read from MousePosition in screen coordinates and converted with
    ''' PointToClient. For example, with 80-pixel tabs, tab 2 covers x 172 to 252; a click exactly
    ''' at 172 also lies in tab 1's range and goes to tab 1 because the first matching ElseIf wins.
    ''' Clicks outside the strip change nothing.
    ''' </summary>
    Private Sub PetInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Dim p As Point = MousePosition
        Dim p2 As Point = MyBase.PointToClient(p)

        If p2.X >= 12 + bmpTabImage(0).Width * 0 And p2.Y >= 85 And p2.X <= 12 + bmpTabImage(0).Width * 1 And p2.Y <= 85 + bmpTabImage(0).Height Then
            SelectTab(0)
        ElseIf p2.X >= 12 + bmpTabImage(0).Width * 1 And p2.Y >= 85 And p2.X <= 12 + bmpTabImage(0).Width * 2 And p2.Y <= 85 + bmpTabImage(0).Height Then
            SelectTab(1)
        ElseIf p2.X >= 12 + bmpTabImage(0).Width * 2 And p2.Y >= 85 And p2.X <= 12 + bmpTabImage(0).Width * 3 And p2.Y <= 85 + bmpTabImage(0).Height Then
            SelectTab(2)
        ElseIf p2.X >= 12 + bmpTabImage(0).Width * 3 And p2.Y >= 85 And p2.X <= 12 + bmpTabImage(0).Width * 4 And p2.Y <= 85 + bmpTabImage(0).Height Then
            SelectTab(3)
        ElseIf p2.X >= 12 + bmpTabImage(0).Width * 4 And p2.Y >= 85 And p2.X <= 12 + bmpTabImage(0).Width * 5 And p2.Y <= 85 + bmpTabImage(0).Height Then
            SelectTab(4)
        End If

    End Sub
    ''' <summary>
    ''' Closes the shared connection once the form is disposed, whatever closed it.
    ''' </summary>
    Private Sub PetInfo_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        conn.Close()
    End Sub

    ''' <summary>
    ''' Order matters here: the meta and style strings must exist before DrawLoopImage builds the
    ''' HTML pages, the connection must be open before any query, and both image arrays must be
    ''' filled before DrawLoopImage ends in TabDraw, which dereferences them.
    ''' </summary>
    Private Sub PetInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        strMeta += "<meta http-equiv='content-type' content='text/html;charset=UTF-8'>" & vbCrLf
        strMeta += "<meta http-equiv='content-style-type' content='text/css'>" & vbCrLf
        strMeta += "<meta http-equiv='content-script-type' content='text/javascript'>" & vbCrLf
        strMeta += "<meta http-equiv='Pragma' content='no-cache' />" & vbCrLf
        strMeta += "<meta http-equiv='Cache-Control' content='no-cache,no-store' />" & vbCrLf
        strMeta += "<meta http-equiv='Expires' content='0' />" & vbCrLf

        strStyle += "<style>" & vbCrLf
        strStyle += ".sellcolor1 {  background-color: #FFCCFF; font-size: 12px; font-family: 'ＭＳ Pゴシック';  color: #000000}" & vbCrLf
        strStyle += ".sellcolor2 {  background-color: #FFFFFF; font-size: 12px; font-family: 'ＭＳ Pゴシック'; font-weight: normal; color: #000000; border: 0px none;}" & vbCrLf
        strStyle += ".koumoku1   {  background-color: #FFEDC1; font-size: 12px; font-family: 'ＭＳ Pゴシック'; font-weight: normal; color: #333333; border: 1px dashed #E73718;}" & vbCrLf
        strStyle += ".koumoku2   {  background-color: #FFFFC1; font-size: 12px; font-family: 'ＭＳ Pゴシック'; font-weight: normal; color: #333333; border: 1px dashed #E73718;}" & vbCrLf
        strStyle += "table       {  border: 0px none; }" & vbCrLf
        strStyle += ".item       {   font-family: 'ＭＳ Pゴシック'; font-size: 12px; font-weight: bold; color: #E73718; background-color: #FFD860; border: 1px solid #E73718;}" & vbCrLf
        strStyle += ".explain    {   font-family: 'ＭＳ Pゴシック'; font-size: 12px; color: #333333; background-color: #FFF3CE; border: 1px dashed #E73718;}" & vbCrLf
        strStyle += "</style>" & vbCrLf

        ' Stays open for the life of the form and is used by every Create method.
        conn.Open()

        ' Starts at the root pet and the first tab, which matches pnlHint being the visible panel
        ' below.
        intPetID = 0
        intTabID = 0

        bmpTabImage(0) = My.Resources.petdb_tab1b
        bmpTabImage(1) = My.Resources.petdb_tab2b
        bmpTabImage(2) = My.Resources.petdb_tab3b
        bmpTabImage(3) = My.Resources.petdb_tab4b
        bmpTabImage(4) = My.Resources.petdb_tab5b

        bmpTabImageOn(0) = My.Resources.petdb_tab1a
        bmpTabImageOn(1) = My.Resources.petdb_tab2a
        bmpTabImageOn(2) = My.Resources.petdb_tab3a
        bmpTabImageOn(3) = My.Resources.petdb_tab4a
        bmpTabImageOn(4) = My.Resources.petdb_tab5a

        pnlHint.Visible = True

        ' Loads the root view and draws the tab strip for the first time.
        DrawLoopImage()
    End Sub

    ''' <summary>
    ''' Repaints the tab strip on every Paint event; TabDraw draws through its own Graphics rather
    ''' than the one in the event arguments.
    ''' </summary>
    Private Sub PetInfo_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        TabDraw()
    End Sub

    ''' <summary>
    ''' Composes all five tabs into an off-screen bitmap the size of the form, then copies it to the
    ''' form in one draw, so the plain and highlighted images reach the screen together. The
    ''' highlighted image for intTabID is drawn last at the same position as its plain version,
    ''' covering it. Both Graphics objects and the bitmap are disposed on each call because a new
    ''' set is made on every paint.
    ''' </summary>
    Private Sub TabDraw()

        Dim mainBuffer As Bitmap = New Bitmap(Me.Width, Me.Height)

        Dim buffer As Graphics = Graphics.FromImage(mainBuffer)

        For L = 0 To 4
            ' Tab L is placed at x = 12 + width * L, for example 12, 92, 172, 252 and 332 for
            ' 80-pixel images; the click and mouse-move hit tests use the same formula and must
            ' change along with it.
            buffer.DrawImage(bmpTabImage(L), 12 + bmpTabImage(L).Width * L, 85)
        Next
        buffer.DrawImage(bmpTabImageOn(intTabID), 12 + bmpTabImageOn(intTabID).Width * intTabID, 85)

        Dim g As Graphics = Me.CreateGraphics()
        g.DrawImage(mainBuffer, 0, 0)
        g.Dispose()

        buffer.Dispose()
        mainBuffer.Dispose()
    End Sub

    ''' <summary>
    ''' Hides all five panels and shows only the one for intSelect, then redraws the tabs so the
    ''' highlight follows. Its only caller passes 0 to 4, the indexes that have both a panel and tab
    ''' images.
    ''' </summary>
    Private Sub SelectTab(ByVal intSelect As Integer)
        intTabID = intSelect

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

        TabDraw()
    End Sub

    ''' <summary>
    ''' Rebuilds the whole view for intPetID: the parent list, the current name, the child list,
    ''' then every panel through the Create methods, and finally the tab strip. The lists and their
    ''' name tables are cleared first so no entry from the previous pet remains. One command object
    ''' is reused for all three queries, and each reader is closed before the next ExecuteReader. An
    ''' exception stops the remaining steps inside the Try, so later panels keep their previous
    ''' content, but TabDraw still runs.
    ''' </summary>
    Private Sub DrawLoopImage()
        Dim cmd As New SQLiteCommand
        Dim intRowCount As Integer = 0

        hasFromId.Clear()
        hasToId.Clear()

        lstPetFrom.Items.Clear()
        lstPetTo.Items.Clear()

        lblPetNow.Text = ""

        Try
            '' ********* 前のペットをSELECT *********
            ' コネクションからコマンド作成
            cmd = conn.CreateCommand()

            ' SQLの作成
            Dim strSQL As String = ""
            ' Parents: chart rows whose PET_ID is the current pet, joined back to PET_HEAD through
            ' FROM_PET_ID and sorted by name.
            strSQL += "SELECT "
            strSQL += " PET.PET_ID, "
            strSQL += " PET.PET_NAME, "
            strSQL += " PET.IMAGE_URL "
            strSQL += "FROM "
            strSQL += " PET_CHART CHART, "
            strSQL += " PET_HEAD PET "
            strSQL += "WHERE "
            strSQL += " PET.PET_ID = CHART.FROM_PET_ID AND "
            strSQL += " CHART.PET_ID = " & intPetID & " "
            strSQL += "ORDER BY "
            strSQL += " PET.PET_NAME "
            cmd.CommandText = strSQL

            '' SQL実行
            intRowCount = 0
            Dim reader As SQLiteDataReader = cmd.ExecuteReader()

            ' データの格納
            While reader.Read()
                lstPetFrom.Items.Add(reader.Item("PET_NAME"))
                ' The name is both the list text and the table key, so names within one list must
                ' be unique; Hashtable.Add throws on a repeated key, which ends the load in the
                ' Catch below.
                hasFromId.Add(reader.Item("PET_NAME"), reader.Item("PET_ID"))
                intRowCount = intRowCount + 1
            End While

            ' When no parent rows come back, one placeholder entry mapped to ID 0 is added, so
            ' selecting it returns to the root view.
            If intRowCount = 0 Then
                lstPetFrom.Items.Add("クリア")
                hasFromId.Add("クリア", 0)
            End If

            reader.Close()

            '' ********* 現在のペットをSELECT *********
            ' SQLの作成
            strSQL = ""
            ' Current pet: if several rows match, the label ends with the last one read, and if
            ' none match it stays empty.
            strSQL += "SELECT "
            strSQL += " PET.PET_ID, "
            strSQL += " PET.PET_NAME, "
            strSQL += " PET.IMAGE_URL "
            strSQL += "FROM "
            strSQL += " PET_HEAD PET "
            strSQL += "WHERE "
            strSQL += " PET.PET_ID = " & intPetID & " "
            strSQL += "ORDER BY "
            strSQL += " PET.PET_NAME "
            cmd.CommandText = strSQL

            '' SQL実行
            intRowCount = 0
            reader = cmd.ExecuteReader()

            ' データの格納
            While reader.Read()
                lblPetNow.Text = reader.Item("PET_NAME")
                intRowCount = intRowCount + 1
            End While
            reader.Close()
            
            '' ********* 後のペットをSELECT *********
            If intPetID = 0 Then
                strSQL = ""
                strSQL += "SELECT "
                strSQL += " PET.PET_ID, "
                strSQL += " PET.PET_NAME, "
                strSQL += " PET.IMAGE_URL "
                strSQL += "FROM "
                strSQL += " PET_HEAD PET "
                strSQL += "WHERE "
                strSQL += " PET.PET_ID IN (100,200,300,400) "
                strSQL += "ORDER BY "
                strSQL += " PET.PET_ID "
            Else
                strSQL = ""
                strSQL += "SELECT "
                strSQL += " PET.PET_ID, "
                strSQL += " PET.PET_NAME, "
                strSQL += " PET.IMAGE_URL "
                strSQL += "FROM "
                strSQL += " PET_CHART CHART, "
                strSQL += " PET_HEAD PET "
                strSQL += "WHERE "
                strSQL += " PET.PET_ID = CHART.PET_ID AND "
                strSQL += " CHART.FROM_PET_ID = " & intPetID & " "
                strSQL += "ORDER BY "
                strSQL += " PET.PET_NAME "
            End If
            cmd.CommandText = strSQL

            '' SQL実行
            intRowCount = 0
            reader = cmd.ExecuteReader()

            ' データの格納
            While reader.Read()
                lstPetTo.Items.Add(reader.Item("PET_NAME"))
                ' Same uniqueness rule as the parent table; there is no placeholder here, so a pet
                ' without children leaves the child list empty.
                hasToId.Add(reader.Item("PET_NAME"), reader.Item("PET_ID"))
                intRowCount = intRowCount + 1
            End While
            reader.Close()

            ' Each builder queries by intPetID itself and catches its own query errors, so a
            ' failed query in one does not stop the next.
            CreateDemandList()
            CreateHint()
            CreateCapacity()
            CreateStatus()

            ' Both HTML builders return complete documents, which replace the page shown in the
            ' browser control on their tab.
            webSuccess.DocumentText = CreateSuccessHTMLTable()
            webScroll.DocumentText = CreateScrollHTMLTable()

        Catch ex As SQLiteException
            ' Errors are only written to the console; the user sees whatever had been filled
            ' before the failure.
            Console.WriteLine(ex.ToString())
        Catch ex As Exception
            Console.WriteLine(ex.ToString())
        End Try

        TabDraw()
    End Sub

    ''' <summary>
    ''' Turns the selected child name back into an ID and reloads the view for it. A key missing
    ''' from the table gives Nothing, which converts to 0 and shows the root; a Nothing SelectedItem
    ''' makes the Hashtable throw, and the empty Catch leaves the current pet unchanged.
    ''' </summary>
    Private Sub lstPetTo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPetTo.SelectedIndexChanged
        Try
            intPetID = hasToId.Item(lstPetTo.SelectedItem)
            DrawLoopImage()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same as the child list, including the placeholder entry, which maps to 0 and returns to the
    ''' root.
    ''' </summary>
    Private Sub lstPetFrom_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPetFrom.SelectedIndexChanged
        Try
            intPetID = hasFromId.Item(lstPetFrom.SelectedItem)
            DrawLoopImage()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fills the demand grid with one column of item names joined from PET_DEMAND_ITEM to
    ''' I_ITEM_BASE, sorted by name. The DataTable and its column are made before the Try, so the
    ''' grid is rebound and sized even when the query fails, showing an empty table.
    ''' </summary>
    Private Sub CreateDemandList()
        Dim dt As New DataTable()
        Dim dr As DataRow
        Dim cmd As New SQLiteCommand
        Dim intRowCount As Integer = 0
        Dim dataView As System.Data.DataView

        ' The grid takes its header text from this DataTable column name.
        dt.Columns.Add(New DataColumn("アイテム名", GetType(System.String)))

        Try
            cmd = conn.CreateCommand()

            ' SQLの作成
            Dim strSQL As String = ""
            strSQL += "SELECT "
            strSQL += " ITEM.ITEM_NAME "
            strSQL += "FROM "
            strSQL += " I_ITEM_BASE ITEM, "
            strSQL += " PET_DEMAND_ITEM DEMAND "
            strSQL += "WHERE "
            strSQL += " DEMAND.PET_ID = '" & intPetID & "' AND "
            strSQL += " ITEM.ITEM_ID = DEMAND.ITEM_ID "
            strSQL += "ORDER BY "
            strSQL += " ITEM.ITEM_NAME "
            cmd.CommandText = strSQL

            '' SQL実行
            Dim reader As SQLiteDataReader = cmd.ExecuteReader()

            ' データの格納
            While reader.Read()
                ' One grid row per demand row; repeated items in the data show as repeated rows.
                dr = dt.NewRow()
                dr.Item(0) = reader.Item("ITEM_NAME")
                dt.Rows.Add(dr)
            End While
            reader.Close()

        Catch ex As SQLiteException
            Console.WriteLine(ex.ToString())
        Catch ex As Exception
            Console.WriteLine(ex.ToString())
        End Try

        ' Binding a new DataView replaces whatever the grid showed for the previous pet;
        ' Columns(0) exists even with no rows because the column was added above.
        dataView = New DataView(dt)
        grdDemandItem.DataSource = dataView
        grdDemandItem.Columns(0).Width = 150
    End Sub

    ''' <summary>
    ''' Shows the stored hint for the current pet or, when none exists, a generated hint from
    ''' getRare for IDs that pass the check below. The label is cleared first so an old hint never
    ''' remains.
    ''' </summary>
    Private Sub CreateHint()
        Dim cmd As New SQLiteCommand
        Dim intRowCount As Integer = 0

        lblHint.Text = ""

        Try
            cmd = conn.CreateCommand()

            ' SQLの作成
            Dim strSQL As String = ""
            strSQL += "SELECT "
            strSQL += " HINT_STRING "
            strSQL += "FROM "
            strSQL += " PET_HINT "
            strSQL += "WHERE "
            strSQL += " PET_ID = '" & intPetID & "' "
            cmd.CommandText = strSQL

            '' SQL実行
            Dim reader As SQLiteDataReader = cmd.ExecuteReader()

            ' データの格納
            If reader.Read() Then
                ' Only the first matching hint row is read; further rows are ignored.
                lblHint.Text = reader.Item("HINT_STRING")
            Else
                '' ヒントがない場合、レア進化ヒントをつくる

                '' レア進化先を言ってる状態の時、場合分けを行わない

                If (intPetID \ 100) * 100 <> intPetID And intPetID <> 0 Then
                    ' Only for IDs that are neither 0 nor a multiple of 100. Integer division
                    ' gives (250 \ 100) * 100 = 200, which differs from 250, so 250 gets the
                    ' generated hint, while 300 does not.
                    lblHint.Text = getRare()
                End If
            End If

            ' The hint reader stays open while getRare runs its own queries on the same
            ' connection, and is closed only afterwards.
            reader.Close()

        Catch ex As SQLiteException
            Console.WriteLine(ex.ToString())
        Catch ex As Exception
            Console.WriteLine(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Fills the capacity grid with LV, CELEBRITY_NUM and CELEBRITY_NAME from PET_CAPACITY,
    ''' skipping rows flagged deleted. Only the first returned row is read, so the grid holds at
    ''' most one row; with no row it shows three empty headers.
    ''' </summary>
    Private Sub CreateCapacity()
        Dim dt As New DataTable()
        Dim dr As DataRow
        Dim cmd As New SQLiteCommand
        Dim intRowCount As Integer = 0
        Dim dataView As System.Data.DataView

        dt.Columns.Add(New DataColumn("レベル", GetType(System.String)))
        dt.Columns.Add(New DataColumn("名声値", GetType(System.String)))
        dt.Columns.Add(New DataColumn("名声", GetType(System.String)))

        Try
            cmd = conn.CreateCommand()

            ' SQLの作成
            Dim strSQL As String = ""
            strSQL += "SELECT "
            strSQL += " LV, "
            strSQL += " CELEBRITY_NUM, "
            strSQL += " CELEBRITY_NAME  "
            strSQL += "FROM "
            strSQL += " PET_CAPACITY "
            strSQL += "WHERE "
            strSQL += " DELETE_FLAG = 0 AND "
            strSQL += " PET_ID = '" & intPetID & "' "
            cmd.CommandText = strSQL

            '' SQL実行
            Dim reader As SQLiteDataReader = cmd.ExecuteReader()

            ' データの格納
            If reader.Read() Then
                dr = dt.NewRow()
                dr.Item(0) = reader.Item("LV")
                dr.Item(1) = reader.Item("CELEBRITY_NUM")
                dr.Item(2) = reader.Item("CELEBRITY_NAME")
                dt.Rows.Add(dr)
            End If
            reader.Close()

        Catch ex As SQLiteException
            Console.WriteLine(ex.ToString())
        Catch ex As Exception
            Console.WriteLine(ex.ToString())
        End Try

        dataView = New DataView(dt)
        grdCapacity.DataSource = dataView
        ' Widths are set by index after binding, so their order follows the three columns added
        ' above.
        grdCapacity.Columns(0).Width = 75
        grdCapacity.Columns(1).Width = 100
        grdCapacity.Columns(2).Width = 100
    End Sub

    ''' <summary>
    ''' Fills the status grid with one row per growth step, ordered by GROWTH, with nine string
    ''' columns in the order of the SELECT list. Rows flagged deleted are skipped.
    ''' </summary>
    Private Sub CreateStatus()
        Dim dt As New DataTable()
        Dim dr As DataRow
        Dim cmd As New SQLiteCommand
        Dim intRowCount As Integer = 0
        Dim dataView As System.Data.DataView

        dt.Columns.Add(New DataColumn("成長度", GetType(System.String)))
        dt.Columns.Add(New DataColumn("攻撃", GetType(System.String)))
        dt.Columns.Add(New DataColumn("魔法", GetType(System.String)))
        dt.Columns.Add(New DataColumn("防御", GetType(System.String)))
        dt.Columns.Add(New DataColumn("命中", GetType(System.String)))
        dt.Columns.Add(New DataColumn("回避", GetType(System.String)))
        dt.Columns.Add(New DataColumn("クリ", GetType(System.String)))
        dt.Columns.Add(New DataColumn("速度", GetType(System.String)))
        dt.Columns.Add(New DataColumn("ダメ増", GetType(System.String)))

        Try
            cmd = conn.CreateCommand()

            ' SQLの作成
            Dim strSQL As String = ""
            strSQL += "SELECT "
            strSQL += " GROWTH, "
            strSQL += " ATTACK, "
            strSQL += " MAGIC, "
            strSQL += " DEFENSE, "
            strSQL += " ACCURACY, "
            strSQL += " AVOIDANCE, "
            strSQL += " CRITICAL, "
            strSQL += " SPEED, "
            strSQL += " DAMAGE "
            strSQL += "FROM "
            strSQL += " PET_STATUS "
            strSQL += "WHERE "
            strSQL += " DELETE_FLAG = 0 AND "
            strSQL += " PET_ID = '" & intPetID & "' "
            strSQL += "ORDER BY "
            strSQL += " GROWTH "
            strSQL += " " 
            cmd.CommandText = strSQL

            '' SQL実行
            Dim reader As SQLiteDataReader = cmd.ExecuteReader()

            ' データの格納
            While reader.Read()
                dr = dt.NewRow()
                ' The growth value is shown with a leading plus sign; for example 3 becomes "+ 3".
                dr.Item(0) = "+ " & reader.Item("GROWTH")
                dr.Item(1) = reader.Item("ATTACK")
                dr.Item(2) = reader.Item("MAGIC")
                dr.Item(3) = reader.Item("DEFENSE")
                dr.Item(4) = reader.Item("ACCURACY")
                dr.Item(5) = reader.Item("AVOIDANCE")
                dr.Item(6) = reader.Item("CRITICAL")
                dr.Item(7) = reader.Item("SPEED")
                dr.Item(8) = reader.Item("DAMAGE")

                ' Damage gets a percent suffix only when a value is present, for example 15
                ' becomes "15 %"; a null value is left as it is.
                If IsDBNull(dr.Item(8)) = False Then
                    dr.Item(8) &= " %"
                End If

                dt.Rows.Add(dr)
            End While
            reader.Close()

        Catch ex As SQLiteException
            Console.WriteLine(ex.ToString())
        Catch ex As Exception
            Console.WriteLine(ex.ToString())
        End Try

        ' All nine columns get 75 pixels; the indexes match the nine columns added above.
        dataView = New DataView(dt)
        grdStatus.DataSource = dataView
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

    ''' <summary>
    ''' Builds the generated hint text. The first query collects the current pet's parents, both as
    ''' names for the text and as a comma list of IDs. The second query uses that ID list to find
    ''' the other pets those parents lead to, excluding the current one. Names are joined with "・"
    ''' and the last separator is cut off. For example, parents 110 and 120 give the ID list
    ''' "110,120" for the IN clause.
    ''' </summary>
    Private Function getRare() As String
        Dim strRet As String = ""
        Dim strRareName As String = ""
        Dim strComNameList As String = ""
        Dim cmd As New SQLiteCommand
        Dim intRowCount As Integer = 0

        Try
            ' コネクションからコマンド作成
            cmd = conn.CreateCommand()

            ' SQLの作成
            Dim strSQL As String = ""
            strSQL += "SELECT "
            strSQL += " PET.PET_ID, "
            strSQL += " PET.PET_NAME, "
            strSQL += " PET.IMAGE_URL "
            strSQL += "FROM "
            strSQL += " PET_CHART CHART, "
            strSQL += " PET_HEAD PET "
            strSQL += "WHERE "
            strSQL += " PET.PET_ID = CHART.FROM_PET_ID AND "
            strSQL += " CHART.PET_ID = " & intPetID & " "
            strSQL += "ORDER BY "
            strSQL += " PET.PET_NAME "
            cmd.CommandText = strSQL

            '' SQL実行
            intRowCount = 0
            Dim reader As SQLiteDataReader = cmd.ExecuteReader()

            ' データの格納
            While reader.Read()
                strComNameList = strComNameList & reader.Item("PET_ID") & ","
                strRareName = strRareName & reader.Item("PET_NAME") & "・"
            End While
            reader.Close()

            ' With no parent rows the names string is empty, so Substring gets length -1 and
            ' throws; the Catch logs it, and the function returns an empty string, leaving the
            ' label blank.
            strRareName = strRareName.Substring(0, strRareName.Length - 1)
            strComNameList = strComNameList.Substring(0, strComNameList.Length - 1)
            ' The first sentence is stored before the second query runs, so if that query finds no
            ' other children, the Substring at the end throws and only this sentence is returned.
            strRet = strRareName & "からの通常進化で稀にレア進化します。"
            strRareName = ""

            ' SQLの作成
            strSQL = ""
            strSQL += "SELECT "
            strSQL += " PET.PET_ID, "
            strSQL += " PET.PET_NAME, "
            strSQL += " PET.IMAGE_URL "
            strSQL += "FROM "
            strSQL += " PET_CHART CHART, "
            strSQL += " PET_HEAD PET "
            strSQL += "WHERE "
            strSQL += " PET.PET_ID = CHART.PET_ID AND "
            ' Siblings are the children of any listed parent other than the current pet; a pet
            ' linked from two listed parents comes back once per matching chart row.
            strSQL += " CHART.PET_ID != " & intPetID & " AND "
            strSQL += " CHART.FROM_PET_ID IN(" & strComNameList & ") "
            strSQL += "ORDER BY "
            strSQL += " PET.PET_NAME "
            cmd.CommandText = strSQL

            '' SQL実行
            intRowCount = 0
            reader = cmd.ExecuteReader()

            ' データの格納
            While reader.Read()
                strRareName = strRareName + (reader.Item("PET_NAME") & "・")
            End While
            reader.Close()

            strRareName = strRareName.Substring(0, strRareName.Length - 1)
            strRet = strRet + strRareName + "の進化ヒントと、進化例をチェックしてください。"

        Catch ex As SQLiteException
            Console.WriteLine(ex.ToString())
        Catch ex As Exception
            Console.WriteLine(ex.ToString())
        End Try

        Return strRet
    End Function

    ''' <summary>
    ''' Uses the same tab rectangles as the click handler to show a hand cursor over the strip and
    ''' an arrow elsewhere; a change to the tab layout must be made here, in the click handler and
    ''' in TabDraw together.
    ''' </summary>
    Private Sub PetInfo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

        Dim p As Point = MousePosition
        Dim p2 As Point = MyBase.PointToClient(p)

        Dim blnHand As Boolean = False

        If p2.X >= 12 + bmpTabImage(0).Width * 0 And p2.Y >= 85 And p2.X <= 12 + bmpTabImage(0).Width * 1 And p2.Y <= 85 + bmpTabImage(0).Height Then
            blnHand = True
        ElseIf p2.X >= 12 + bmpTabImage(0).Width * 1 And p2.Y >= 85 And p2.X <= 12 + bmpTabImage(0).Width * 2 And p2.Y <= 85 + bmpTabImage(0).Height Then
            blnHand = True
        ElseIf p2.X >= 12 + bmpTabImage(0).Width * 2 And p2.Y >= 85 And p2.X <= 12 + bmpTabImage(0).Width * 3 And p2.Y <= 85 + bmpTabImage(0).Height Then
            blnHand = True
        ElseIf p2.X >= 12 + bmpTabImage(0).Width * 3 And p2.Y >= 85 And p2.X <= 12 + bmpTabImage(0).Width * 4 And p2.Y <= 85 + bmpTabImage(0).Height Then
            blnHand = True
        ElseIf p2.X >= 12 + bmpTabImage(0).Width * 4 And p2.Y >= 85 And p2.X <= 12 + bmpTabImage(0).Width * 5 And p2.Y <= 85 + bmpTabImage(0).Height Then
            blnHand = True
        End If

        ' The cursor is set on every mouse move, not only when the pointer crosses a tab edge.
        If blnHand Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    ''' <summary>
    ''' Builds the HTML page for the scroll tab: one table per scroll linked to the current pet,
    ''' ordered by USER_LEVEL, skipping rows flagged deleted in any of the three tables. Each table
    ''' shows the item name, required status values, AID_NUM, SUCCESS_RATE, COST, the drop list and
    ''' the material list; the last two come from helper functions called for the same ITEM_ID and
    ''' USER_LEVEL. On a query error the page still ends with body and html tags and holds the
    ''' tables added so far.
    ''' </summary>
    Private Function CreateScrollHTMLTable() As String
        Dim strRet As String = ""
        Dim cmd As New SQLiteCommand
        Dim intRowCount As Integer = 0
        strRet += "<!DOCTYPE HTML PUBLIC '-//W3C//DTD HTML 4.01 Transitional//EN'>" & vbCrLf
        strRet += "<html>" & vbCrLf
        strRet += "<head>" & vbCrLf
        strRet += "<title>VallaTra Database</title>" & vbCrLf
        strRet += strStyle & strMeta
        strRet += "<body topmargin='0' leftmargin='0' bottommargin='0' rightmargin='0'>" & vbCrLf

        Try
            ' コネクションからコマンド作成
            cmd = conn.CreateCommand()

            ' SQLの作成
            Dim strSQL As String = ""
            strSQL += "SELECT "
            strSQL += " IBASE.ITEM_NAME, "
            strSQL += " SBASE.ITEM_ID, "
            strSQL += " SBASE.USER_LEVEL, "
            strSQL += " SBASE.POWER, "
            strSQL += " SBASE.FEELING, "
            strSQL += " SBASE.CELEBRITY, "
            strSQL += " SBASE.SKILL_LEVEL, "
            strSQL += " SBASE.SUCCESS_RATE, "
            strSQL += " SBASE.AID_NUM, "
            strSQL += " SBASE.COST "
            strSQL += "FROM "
            strSQL += " SCROLL_PET_LINK SLINK, "
            strSQL += " SCROLL_BASE SBASE, "
            strSQL += " I_ITEM_BASE IBASE "
            strSQL += "WHERE "
            strSQL += " SLINK.PET_ID = '" & intPetID & "' AND "
            strSQL += " SBASE.ITEM_ID = SLINK.ITEM_ID AND "
            strSQL += " SBASE.ITEM_ID = IBASE.ITEM_ID AND "
            strSQL += " SLINK.DELETE_FLAG = 0 AND "
            strSQL += " SBASE.DELETE_FLAG = 0 AND "
            strSQL += " IBASE.DELETE_FLAG = 0 "
            strSQL += "ORDER BY "
            strSQL += " SBASE.USER_LEVEL "
            cmd.CommandText = strSQL

            '' SQL実行
            Dim reader As SQLiteDataReader = cmd.ExecuteReader()

            ' データの格納
            While reader.Read()
                ' A horizontal rule separates consecutive scroll tables; intRowCount is 0 only for
                ' the first, so no rule comes before it.
                If intRowCount <> 0 Then
                    strRet += "<hr />" & vbCrLf
                End If
                strRet += "<table width='100%'>" & vbCrLf
                strRet += "  <tr>" & vbCrLf

                strRet += "    <td class='koumoku1' nowrap>アイテム名</td>" & vbCrLf
                strRet += "    <td class='sellcolor1' colspan='3' nowrap>" & reader.Item("ITEM_NAME") & "</td>" & vbCrLf

                strRet += "    <td class='koumoku1' nowrap>必要ステータス値</td>" & vbCrLf
                strRet += "    <td class='sellcolor1' colspan='3'>"
                strRet += "      レベル" & reader.Item("USER_LEVEL") & "　"
                strRet += "      筋力" & reader.Item("POWER") & "　"
                strRet += "      感覚" & reader.Item("FEELING") & "　"
                strRet += "      名声" & reader.Item("CELEBRITY") & "　"
                strRet += "      スキルレベル" & reader.Item("SKILL_LEVEL")
                strRet += "    </td>" & vbCrLf

                strRet += "  </tr>" & vbCrLf
                strRet += "  <tr>" & vbCrLf

                strRet += "    <td class='koumoku1' nowrap>補助数</td>" & vbCrLf
                strRet += "    <td class='sellcolor1' nowrap>" & reader.Item("AID_NUM") & "</td>" & vbCrLf

                strRet += "    <td class='koumoku1' nowrap>成功率</td>" & vbCrLf
                strRet += "    <td class='sellcolor1' nowrap>" & reader.Item("SUCCESS_RATE") & "%</td>" & vbCrLf

                strRet += "    <td class='koumoku1' nowrap>Cost</td>" & vbCrLf
                strRet += "    <td class='sellcolor1' nowrap>" & reader.Item("COST") & "</td>" & vbCrLf

                strRet += "    <td class='koumoku1' nowrap>Drop</td>" & vbCrLf
                ' The helper queries run while this reader is still open, once per scroll row;
                ' both are keyed on ITEM_ID and USER_LEVEL, so drops and materials are listed per
                ' scroll and level.
                strRet += "    <td class='sellcolor1' nowrap>" & CreateScrollHTMLTableMonsterList(reader.Item("ITEM_ID"), reader.Item("USER_LEVEL")) & "</td>" & vbCrLf

                strRet += "  </tr>" & vbCrLf

                strRet += "  <tr>" & vbCrLf

                strRet += "    <td class='koumoku1' nowrap>材料</td>" & vbCrLf
                strRet += "    <td class='sellcolor1' colspan='7'>" & CreateScrollHTMLTableItemList(reader.Item("ITEM_ID"), reader.Item("USER_LEVEL")) & "</td>" & vbCrLf
                strRet += "  </tr>" & vbCrLf

                strRet += "</table>" & vbCrLf
                intRowCount = intRowCount + 1
            End While
            reader.Close()

        Catch ex As SQLiteException
            Console.WriteLine(ex.ToString())
        Catch ex As Exception
            Console.WriteLine(ex.ToString())
        End Try
        strRet += "</body>" & vbCrLf
        strRet += "</html>"
        Return strRet
    End Function

    ''' <summary>
    ''' Returns the materials for one scroll and level as "name volume" pairs separated by " / ",
    ''' ordered by VOLUME. Doubling any quote keeps the value inside the SQL string literal. When no
    ''' rows match or the query fails, it returns an empty string.
    ''' </summary>
    Private Function CreateScrollHTMLTableItemList(ByVal strItemID As String, ByVal strUserLevel As String) As String
        Dim strRet As String = ""
        Dim cmd As New SQLiteCommand
        Dim intRowCount As Integer = 0
        Try
            ' コネクションからコマンド作成
            cmd = conn.CreateCommand()

            ' SQLの作成
            Dim strSQL As String = ""
            strSQL += "SELECT "
            strSQL += " ITEM.ITEM_NAME, "
            strSQL += " MATERIAL.VOLUME "
            strSQL += "FROM "
            strSQL += " SCROLL_MATERIAL MATERIAL, "
            strSQL += " I_ITEM_BASE ITEM "
            strSQL += "WHERE "
            strSQL += " MATERIAL.ITEM_ID = '" & Replace(strItemID, "'", "''") & "' AND "
            strSQL += " MATERIAL.USER_LEVEL = '" & Replace(strUserLevel, "'", "''") & "' AND "
            strSQL += " MATERIAL.MATERIAL_ITEM_ID = ITEM.ITEM_ID "
            strSQL += "ORDER BY "
            strSQL += " MATERIAL.VOLUME "
            cmd.CommandText = strSQL

            '' SQL実行
            intRowCount = 0
            Dim reader As SQLiteDataReader = cmd.ExecuteReader()

            ' データの格納
            While reader.Read()
                strRet += reader.Item("ITEM_NAME") & " " & reader.Item("VOLUME") & " / "
            End While
            ' Cuts the trailing " / " left by the loop, so "Ore 2 / Gem 1 / " becomes "Ore 2 / Gem
            ' 1"; the length check keeps an empty result from reaching Substring with a negative
            ' length.
            If strRet.Length > 3 Then
                strRet = strRet.Substring(0, strRet.Length - 3)
            End If
            reader.Close()

        Catch ex As SQLiteException
            Console.WriteLine(ex.ToString())
        Catch ex As Exception
            Console.WriteLine(ex.ToString())
        End Try
        Return strRet
    End Function

    ''' <summary>
    ''' Returns the IDs of the monsters for this scroll and level, separated by " / ", skipping rows
    ''' flagged deleted; the result is empty when no rows match or the query fails.
    ''' </summary>
    Private Function CreateScrollHTMLTableMonsterList(ByVal strItemID As String, ByVal strUserLevel As String) As String
        Dim strRet As String = ""
        Dim cmd As New SQLiteCommand
        Dim intRowCount As Integer = 0
        Try
            ' コネクションからコマンド作成
            cmd = conn.CreateCommand()

            ' SQLの作成
            Dim strSQL As String = ""
            strSQL += "SELECT "
            strSQL += " SMONSTER.MONSTER_ID "
            strSQL += "FROM "
            strSQL += " SCROLL_MONSTER SMONSTER "
            strSQL += "WHERE "
            strSQL += " SMONSTER.ITEM_ID = '" & Replace(strItemID, "'", "''") & "' AND "
            strSQL += " SMONSTER.USER_LEVEL = '" & Replace(strUserLevel, "'", "''") & "' AND "
            strSQL += " SMONSTER.DELETE_FLAG = 0 "
            cmd.CommandText = strSQL

            '' SQL実行
            intRowCount = 0
            Dim reader As SQLiteDataReader = cmd.ExecuteReader()

            ' データの格納
            While reader.Read()
                strRet += reader.Item("MONSTER_ID") & " / "
            End While
            ' Same trailing-separator trim as the material list, so "12 / 40 / " becomes "12 /
            ' 40".
            If strRet.Length > 3 Then
                strRet = strRet.Substring(0, strRet.Length - 3)
            End If
            reader.Close()

        Catch ex As SQLiteException
            Console.WriteLine(ex.ToString())
        Catch ex As Exception
            Console.WriteLine(ex.ToString())
        End Try
        Return strRet
    End Function


    ''' <summary>
    ''' Builds the HTML page for the success tab: one table per non-deleted PET_SUCCESS_HEAD row of
    ''' the current pet, ordered by SUCCESS_SEQ. Each table starts with a nested row showing
    ''' RIRO_MAE and RIRO_ATO, followed by the item rows for the same sequence.
    ''' </summary>
    Private Function CreateSuccessHTMLTable() As String
        Dim strRet As String = ""
        Dim cmd As New SQLiteCommand
        Dim intRowCount As Integer = 0
        strRet += "<!DOCTYPE HTML PUBLIC '-//W3C//DTD HTML 4.01 Transitional//EN'>" & vbCrLf
        strRet += "<html>" & vbCrLf
        strRet += "<head>" & vbCrLf
        strRet += "<title>VallaTra Database</title>" & vbCrLf
        strRet += strStyle & strMeta
        strRet += "<body topmargin='0' leftmargin='0' bottommargin='0' rightmargin='0'>" & vbCrLf

        Try
            ' コネクションからコマンド作成
            cmd = conn.CreateCommand()

            ' SQLの作成
            Dim strSQL As String = ""
            strSQL += "SELECT "
            strSQL += " SUCCESS_SEQ, "
            strSQL += " RIRO_MAE, "
            strSQL += " RIRO_ATO, "
            strSQL += " NOTE "
            strSQL += "FROM "
            strSQL += " PET_SUCCESS_HEAD "
            strSQL += "WHERE "
            strSQL += " DELETE_FLAG = 0 AND "
            strSQL += " PET_ID = '" & intPetID & "' "
            strSQL += "ORDER BY "
            strSQL += " SUCCESS_SEQ "
            cmd.CommandText = strSQL

            '' SQL実行
            Dim reader As SQLiteDataReader = cmd.ExecuteReader()

            ' データの格納
            While reader.Read()
                ' Same separator rule as the scroll page: a rule comes before every table except
                ' the first.
                If intRowCount <> 0 Then
                    strRet += "<hr />" & vbCrLf
                End If
                strRet += "<table width='100%'>" & vbCrLf
                strRet += "  <tr>" & vbCrLf
                ' Spans five columns to match the five 20% item cells per row that the helper
                ' emits below.
                strRet += "    <td colspan='5'>" & vbCrLf
                strRet += "      <table width='100%'>" & vbCrLf
                strRet += "        <tr>" & vbCrLf
                strRet += "          <td width='25%' class='koumoku1' nowrap>リロード前</td>" & vbCrLf
                strRet += "          <td width='25%' class='sellcolor1' nowrap>" & reader.Item("RIRO_MAE") & "</td>" & vbCrLf
                strRet += "          <td width='25%' class='koumoku1' nowrap>リロード後</td>" & vbCrLf
                strRet += "          <td width='25%' class='sellcolor1' nowrap>" & reader.Item("RIRO_ATO") & "</td>" & vbCrLf
                strRet += "        </tr>" & vbCrLf
                strRet += "      </table>" & vbCrLf
                strRet += "    </td>" & vbCrLf
                strRet += "  </tr>" & vbCrLf
                ' The helper returns complete tr elements, so its output goes directly inside this
                ' table.
                strRet += CreateSuccessHTMLTableItemList(reader.Item("SUCCESS_SEQ"))
                strRet += "</table>" & vbCrLf
                intRowCount = intRowCount + 1
            End While
            reader.Close()

        Catch ex As SQLiteException
            Console.WriteLine(ex.ToString())
        Catch ex As Exception
            Console.WriteLine(ex.ToString())
        End Try
        strRet += "</body>" & vbCrLf
        strRet += "</html>"
        Return strRet
    End Function

    ''' <summary>
    ''' Returns table rows of item names for one success sequence of the current pet, ordered by
    ''' ITEM_SEQ with five cells per row, skipping detail or item rows flagged deleted. The opening
    ''' tr is written before the loop and the closing one after it, so no matching items gives a
    ''' single empty row.
    ''' </summary>
    Private Function CreateSuccessHTMLTableItemList(ByVal strSuccessSeq As String) As String
        Dim strRet As String = ""
        Dim cmd As New SQLiteCommand
        Dim intRowCount As Integer = 0
        Try
            ' コネクションからコマンド作成
            cmd = conn.CreateCommand()

            ' SQLの作成
            Dim strSQL As String = ""
            strSQL += "SELECT "
            strSQL += " ITEM.ITEM_NAME "
            strSQL += "FROM "
            strSQL += " PET_SUCCESS_DETAIL PET, "
            strSQL += " I_ITEM_BASE ITEM "
            strSQL += "WHERE "
            strSQL += " ITEM.DELETE_FLAG = 0 AND "
            strSQL += " PET.DELETE_FLAG = 0 AND "
            strSQL += " PET.ITEM_ID = ITEM.ITEM_ID AND "
            strSQL += " PET.PET_ID = '" & intPetID & "' AND "
            strSQL += " PET.SUCCESS_SEQ = '" & Replace(strSuccessSeq, "'", "''") & "' "
            strSQL += "ORDER BY "
            strSQL += " PET.ITEM_SEQ "
            cmd.CommandText = strSQL

            '' SQL実行
            intRowCount = 0
            Dim reader As SQLiteDataReader = cmd.ExecuteReader()

            ' データの格納
            strRet += "  <tr>" & vbCrLf
            While reader.Read()
                ' A new row starts before every fifth item after the first: with 7 items, items 0
                ' to 4 fill the first row, and the break before item 5 puts items 5 and 6 in a
                ' second row.
                If intRowCount Mod 5 = 0 And intRowCount <> 0 Then
                    strRet += "  </tr>" & vbCrLf
                    strRet += "  <tr>" & vbCrLf
                End If
                strRet += "    <td width='20%' class='sellcolor1' nowrap>" & reader.Item("ITEM_NAME") & "</td>" & vbCrLf
                intRowCount = intRowCount + 1
            End While
            strRet += "  </tr>" & vbCrLf
            reader.Close()

        Catch ex As SQLiteException
            Console.WriteLine(ex.ToString())
        Catch ex As Exception
            Console.WriteLine(ex.ToString())
        End Try
        Return strRet
    End Function
#Region "メニュー"
    ''' <summary>
    ''' Shows the About form through its default instance.
    ''' </summary>
    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        About.Show()
    End Sub

    ''' <summary>
    ''' Toggles always-on-top and keeps the menu check mark in step with the form's actual state.
    ''' </summary>
    Private Sub mnuOvertop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOvertop.Click
        Me.TopMost = Not TopMost
        mnuOvertop.Checked = TopMost
    End Sub

    ''' <summary>
    ''' Closing the form disposes it, and the Disposed handler then closes the database connection.
    ''' </summary>
    Private Sub mnuClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClose.Click
        Close()
    End Sub
#End Region

End Class
