Imports Xunit

Public Class ImadokoTests
    Implements IDisposable

    Private frm As imadoko.Form1 = Shown(Of imadoko.Form1)()

    Public Sub Dispose() Implements IDisposable.Dispose
        frm.Dispose()
    End Sub

    <Fact>
    Public Sub Start_ShowsTheMapTheLogoTheInstructionAndTheSearchBox()
        Assert.IsType(Of WebBrowser)(Find(frm, "brwMap"))
        Assert.Equal(New Size(179, 56), CType(Find(frm, "PictureBox1"), PictureBox).Image.Size)
        Assert.Contains("こちら", Text(frm, "lblImadoko1"))
        Assert.Equal("こちら", Text(frm, "llblImadoko"))
        Assert.IsType(Of TextBox)(Find(frm, "txtSearch"))
        Assert.Equal("探しちゃうぞ！", Text(frm, "btnSearch"))
    End Sub

    ''' <summary>
    ''' Mono's WebBrowser keeps no address here, so what shows is that every entry, full or short,
    ''' makes its address without an error.
    ''' </summary>
    <Theory>
    <InlineData("12 34 56")>
    <InlineData("12 34")>
    Public Sub Search_TakesFullAndShortEntries(ByVal strEntry As String)
        Find(frm, "txtSearch").Text = strEntry
        CType(Find(frm, "btnSearch"), Button).PerformClick()
        Assert.False(frm.IsDisposed)
    End Sub

    ''' <summary>
    ''' The desktop's browser cannot be started here, so only the visited mark is checked.
    ''' </summary>
    <Fact>
    Public Sub Link_MarksItselfVisited()
        Dim llbl As LinkLabel = CType(Find(frm, "llblImadoko"), LinkLabel)
        Record.Exception(Sub() Raise(llbl, "LinkClicked", New LinkLabelLinkClickedEventArgs(llbl.Links(0))))
        Assert.True(llbl.LinkVisited)
    End Sub

    <Fact>
    Public Sub ContextMenu_OpensAboutTogglesTopMostAndCloses()
        ClickMenu(frm, "いまどこ？ブラウザについて")
        CheckAbout("いまどこ？ブラウザ")
        CheckTopMost(frm)
        ClickMenu(frm, "終了")
        Assert.True(frm.IsDisposed)
    End Sub
End Class
