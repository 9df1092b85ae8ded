Imports Mono.Data.Sqlite
Imports Xunit

''' <summary>
''' Each test builds its own master.db in a fresh temp folder, shows the form on it and works its
''' lists, tab strip and grids. Two tests call the form's private HTML builders through reflection
''' and search the markup.
''' </summary>
Public Class PetDbTests
    Implements IDisposable

    Private Shared ReadOnly colTab As Color = Color.FromArgb(255, 240, 245)
    Private Shared ReadOnly colTabActive As Color = Color.FromArgb(205, 190, 195)

    ''' <summary>
    ''' The GUID in N format gives every test instance its own folder, so no two tests share a
    ''' database.
    ''' </summary>
    Private strDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "petdb" & Guid.NewGuid().ToString("N"))
    Private strOldDir As String = Environment.CurrentDirectory
    Private frm As petdb.Form1

    ''' <summary>
    ''' Makes resource/master.db from the shipped schema in a folder of its own, fills it and
    ''' starts the form there, as the start command does.
    ''' </summary>
    Public Sub New()
        IO.Directory.CreateDirectory(IO.Path.Combine(strDir, "resource"))
        Using conn As New SqliteConnection("Data Source=" & IO.Path.Combine(strDir, "resource", "master.db"))
            conn.Open()
            Using cmd As SqliteCommand = conn.CreateCommand()
                ' The tables come from the schema.sql copied beside the test assembly, the schema
                ' the program ships.
                cmd.CommandText = IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "resource", "schema.sql"))
                cmd.ExecuteNonQuery()
            End Using
            ' 110, 120 and 150 get PET_CHART rows with 100, and 200 gets one with 500. The tests
            ' see the first three under ドラゴン, and ヘビ behind ネコ.
            Dim pets(,) As Object = {{100, "ドラゴン"}, {200, "ネコ"}, {300, "イヌ"}, {400, "トリ"}, {500, "ヘビ"},
                                     {110, "ファイアドラゴン"}, {120, "アイスドラゴン"}, {150, "レアドラゴン"}}
            For i As Integer = 0 To pets.GetUpperBound(0)
                Insert(conn, "PET_HEAD", pets(i, 0), pets(i, 1), "")
            Next
            For Each intPet As Integer In {110, 120, 150}
                Insert(conn, "PET_CHART", intPet, 100)
            Next
            Insert(conn, "PET_CHART", 200, 500)
            Insert(conn, "PET_HINT", 100, "レベル10で進化")
            ' I1 to I7 (codes 11 to 17) are the seven items of the first success example, two more
            ' than a row holds.
            Dim items(,) As Object = {{1, "炎の石"}, {2, "竜の牙"}, {3, "氷の石"}, {30, "スクロールA"},
                                      {11, "I1"}, {12, "I2"}, {13, "I3"}, {14, "I4"}, {15, "I5"}, {16, "I6"}, {17, "I7"}}
            For i As Integer = 0 To items.GetUpperBound(0)
                Insert(conn, "I_ITEM_BASE", items(i, 0), items(i, 1), 0)
            Next
            ' These are inserted as 2 then 1, yet the grid shows 炎の石 (1) first.
            Insert(conn, "PET_DEMAND_ITEM", 110, 2)
            Insert(conn, "PET_DEMAND_ITEM", 110, 1)
            Insert(conn, "PET_DEMAND_ITEM", 120, 3)
            Insert(conn, "PET_CAPACITY", 110, 10, 100, "無名", 0)
            Insert(conn, "PET_CAPACITY", 110, 20, 200, "有名", 0)
            ' Status rows go in as steps 2, 1, 3. Only step 3 ends in 1, and the grid leaves it
            ' out. Step 2's null value shows as an empty cell, where step 1's 12 shows as 12 %.
            Insert(conn, "PET_STATUS", 110, 2, 21, 22, 23, 24, 25, 26, 27, DBNull.Value, 0)
            Insert(conn, "PET_STATUS", 110, 1, 11, 12, 13, 14, 15, 16, 17, 12, 0)
            Insert(conn, "PET_STATUS", 110, 3, 31, 32, 33, 34, 35, 36, 37, 5, 1)
            Insert(conn, "PET_SUCCESS_HEAD", 110, 1, "前1", "後1", "", 0)
            Insert(conn, "PET_SUCCESS_HEAD", 110, 2, "前2", "後2", "", 0)
            For intSeq As Integer = 1 To 7
                Insert(conn, "PET_SUCCESS_DETAIL", 110, 1, intSeq, 10 + intSeq, 0)
            Next
            ' Here item 3 (氷の石) ends in 1 and stays out of the HTML, while item 1 (炎の石) shows.
            Insert(conn, "PET_SUCCESS_DETAIL", 110, 2, 1, 1, 0)
            Insert(conn, "PET_SUCCESS_DETAIL", 110, 2, 2, 3, 1)
            Insert(conn, "SCROLL_PET_LINK", 110, 30, 0)
            Insert(conn, "SCROLL_BASE", 30, 5, 10, 11, 12, 13, 50, 2, 1000, 0)
            Insert(conn, "SCROLL_MATERIAL", 30, 5, 2, 5)
            Insert(conn, "SCROLL_MATERIAL", 30, 5, 1, 2)
            Insert(conn, "SCROLL_MONSTER", 30, 5, 9001, 0)
            Insert(conn, "SCROLL_MONSTER", 30, 5, 9002, 0)
            ' 9003 ends in 1 and is left out, so the drops read 9001 / 9002.
            Insert(conn, "SCROLL_MONSTER", 30, 5, 9003, 1)
        End Using
        ' This is set after the setup connection closes and before the form exists, so the form
        ' opens this resource/master.db.
        Environment.CurrentDirectory = strDir
        frm = Shown(Of petdb.Form1)()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        frm.Dispose()
        Environment.CurrentDirectory = strOldDir
        IO.Directory.Delete(strDir, True)
    End Sub

    Private Shared Sub Insert(ByVal conn As SqliteConnection, ByVal strTable As String, ByVal ParamArray values() As Object)
        Using cmd As SqliteCommand = conn.CreateCommand()
            Dim strNames(values.Length - 1) As String
            For i As Integer = 0 To values.Length - 1
                strNames(i) = "@p" & i
                cmd.Parameters.AddWithValue(strNames(i), values(i))
            Next
            cmd.CommandText = "INSERT INTO " & strTable & " VALUES (" & String.Join(", ", strNames) & ")"
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Private Function Items(ByVal strList As String) As String()
        Return CType(Find(frm, strList), ListBox).Items.Cast(Of Object).Select(Function(o) CStr(o)).ToArray()
    End Function

    Private Sub Choose(ByVal strList As String, ByVal strPet As String)
        ' Setting SelectedItem raises the list's selection events, which the form takes as a
        ' user's pick.
        CType(Find(frm, strList), ListBox).SelectedItem = strPet
    End Sub

    ''' <summary>
    ''' Two picks are needed, since ファイアドラゴン is in lstPetTo only once ドラゴン is current.
    ''' </summary>
    Private Sub ChooseFireDragon()
        Choose("lstPetTo", "ドラゴン")
        Choose("lstPetTo", "ファイアドラゴン")
    End Sub

    Private Function Cells(ByVal strGrid As String) As String()()
        ' FormattedValue gives the text as shown, with column formats such as + 1 and 12 %
        ' applied.
        Return CType(Find(frm, strGrid), DataGridView).Rows.Cast(Of DataGridViewRow).Select(
            Function(row) row.Cells.Cast(Of DataGridViewCell).Select(Function(cell) CStr(cell.FormattedValue)).ToArray()).ToArray()
    End Function

    <Fact>
    Public Sub Start_ListsClearBeforeAndTheFourFirstPetsAfter()
        Assert.Equal({"クリア"}, Items("lstPetFrom"))
        Assert.Equal({"ドラゴン", "ネコ", "イヌ", "トリ"}, Items("lstPetTo"))
        Assert.Equal("", Text(frm, "lblPetNow"))
        Assert.True(Find(frm, "pnlHint").Visible)
    End Sub

    <Fact>
    Public Sub Chart_MovesForwardBackAndToTheStart()
        Choose("lstPetTo", "ドラゴン")
        Assert.Equal("ドラゴン", Text(frm, "lblPetNow"))
        Assert.Equal({"クリア"}, Items("lstPetFrom"))
        ' The list is expected in this order, not the code order 110, 120, 150.
        Assert.Equal({"アイスドラゴン", "ファイアドラゴン", "レアドラゴン"}, Items("lstPetTo"))
        Choose("lstPetTo", "ファイアドラゴン")
        Assert.Equal("ファイアドラゴン", Text(frm, "lblPetNow"))
        Assert.Equal({"ドラゴン"}, Items("lstPetFrom"))
        ' Nothing in the seed data is paired with 110, so the forward list is empty.
        Assert.Empty(Items("lstPetTo"))
        Choose("lstPetFrom", "ドラゴン")
        Assert.Equal("ドラゴン", Text(frm, "lblPetNow"))
        Choose("lstPetFrom", "クリア")
        Assert.Equal("", Text(frm, "lblPetNow"))
        Assert.Equal({"ドラゴン", "ネコ", "イヌ", "トリ"}, Items("lstPetTo"))
    End Sub

    <Fact>
    Public Sub Tabs_ShowTheirPanelAndDrawThemselvesActive()
        Dim strPanels() As String = {"pnlHint", "pnlSuccess", "pnlDemandItem", "pnlStatus", "pnlScroll"}
        ' Tab n is clicked at x = 62 + 100n, y = 103. Counting down from 4 makes the first click
        ' leave the hint tab, which is active at start. The inactive check takes the next tab
        ' round, so tab 0 is checked after tab 4.
        For intTab As Integer = 4 To 0 Step -1
            ClickAt(frm, 62 + 100 * intTab, 103)
            For intPanel As Integer = 0 To 4
                Assert.Equal(intPanel = intTab, Find(frm, strPanels(intPanel)).Visible)
            Next
            Assert.Equal(colTabActive, Pixel(frm, 62 + 100 * intTab, 103))
            Assert.Equal(colTab, Pixel(frm, 62 + 100 * ((intTab + 1) Mod 5), 103))
        Next
    End Sub

    <Fact>
    Public Sub Hint_ShowsThePetsHint_ElseTheRareHint_ButNotForMultiplesOf100()
        Choose("lstPetTo", "ドラゴン")
        Assert.Equal("レベル10で進化", Text(frm, "lblHint"))
        ' レアドラゴン (150) has no hint row, so it gets the rare text naming the other two dragons
        ' paired with 100.
        Choose("lstPetTo", "レアドラゴン")
        Assert.Equal("ドラゴンからの通常進化で稀にレア進化します。アイスドラゴン・ファイアドラゴンの進化ヒントと、進化例をチェックしてください。", Text(frm, "lblHint"))
        Choose("lstPetFrom", "ドラゴン")
        Choose("lstPetFrom", "クリア")
        ' ネコ (200) has no hint row either, but as a multiple of 100 it gets an empty hint.
        Choose("lstPetTo", "ネコ")
        Assert.Equal({"ヘビ"}, Items("lstPetFrom"))
        Assert.Equal("", Text(frm, "lblHint"))
    End Sub

    <Fact>
    Public Sub RequiredItems_ListTheItemNames()
        ChooseFireDragon()
        Assert.Equal({New String() {"炎の石"}, New String() {"竜の牙"}}, Cells("grdDemandItem"))
    End Sub

    <Fact>
    Public Sub Status_ShowsTheFirstCapacityAndEachGrowthStep()
        ChooseFireDragon()
        Assert.Equal({New String() {"10", "100", "無名"}}, Cells("grdCapacity"))
        Assert.Equal({New String() {"+ 1", "11", "12", "13", "14", "15", "16", "17", "12 %"},
                      New String() {"+ 2", "21", "22", "23", "24", "25", "26", "27", ""}}, Cells("grdStatus"))
    End Sub

    <Fact>
    Public Sub SuccessExamples_PutFiveItemsToARow()
        ChooseFireDragon()
        Dim strHtml As String = CStr(CallPrivate(frm, "CreateSuccessHTMLTable"))
        Assert.Contains("前1", strHtml)
        Assert.Contains("後2", strHtml)
        ' I1 to I5 fill one row at 20% each and I6 opens the next, so five items go to a row.
        Assert.Contains("I5</td>" & vbCrLf & "  </tr>" & vbCrLf & "  <tr>" & vbCrLf & "    <td width='20%' class='sellcolor1' nowrap>I6</td>", strHtml)
        ' Each example is its own table, with an hr between them.
        Assert.Contains("</table>" & vbCrLf & "<hr />" & vbCrLf & "<table width='100%'>", strHtml)
        Assert.Contains("炎の石", strHtml)
        Assert.DoesNotContain("氷の石", strHtml)
    End Sub

    <Fact>
    Public Sub Scrolls_ShowTheirMaterialsAndDrops()
        ChooseFireDragon()
        Dim strHtml As String = CStr(CallPrivate(frm, "CreateScrollHTMLTable"))
        Assert.Contains(">スクロールA</td>", strHtml)
        Assert.Contains("レベル5", strHtml)
        Assert.Contains(">炎の石 2 / 竜の牙 5</td>", strHtml)
        Assert.Contains(">9001 / 9002</td>", strHtml)
    End Sub

    <Fact>
    Public Sub ContextMenu_OpensAboutTogglesTopMostAndClosesWithTheConnection()
        ClickMenu(frm, "ペットデータベースについて")
        CheckAbout("ペットデータベース")
        CheckTopMost(frm)
        Dim conn As Finisar.SQLite.SQLiteConnection = CType(Member(frm, "conn"), Finisar.SQLite.SQLiteConnection)
        ClickMenu(frm, "終了")
        Assert.True(frm.IsDisposed)
        ' The connection was taken before closing. Mono throws InvalidOperationException on a
        ' closed connection, and the stub wraps only SqliteException, so it comes through as is.
        Assert.Throws(Of InvalidOperationException)(Sub() conn.CreateCommand().ExecuteReader())
    End Sub
End Class
