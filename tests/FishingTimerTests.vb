Imports Xunit

''' <summary>
''' Each test gets a new instance, and so a freshly shown form that is disposed afterwards. Input
''' goes in as simulated mouse, key and menu events, and results are read from label text, screen
''' pixels, message boxes and a few fields.
''' </summary>
Public Class FishingTimerTests
    Implements IDisposable

    ' Client points inside the drawn keys, from the hit boxes of Fish_MouseDown.
    Private Shared ReadOnly ptKey() As Point = {New Point(290, 254), New Point(255, 222), New Point(292, 222), New Point(327, 222),
                                                 New Point(255, 190), New Point(292, 190), New Point(327, 190),
                                                 New Point(255, 158), New Point(292, 158), New Point(327, 158)}
    ''' <summary>
    ''' ptKey(n) is the drawn key for digit n: 0 is on the bottom row, then 1–3, 4–6 and 7–9 going
    ''' up. Clear and the key that commits the count sit at x 400.
    ''' </summary>
    Private Shared ReadOnly ptClear As New Point(400, 222)
    Private Shared ReadOnly ptKettei As New Point(400, 254)
    ''' <summary>
    ''' White means the key takes input in the current place; grey (170) means it is refused.
    ''' </summary>
    Private Shared ReadOnly colKey As Color = Color.FromArgb(255, 255, 255)
    Private Shared ReadOnly colKeyPushed As Color = Color.FromArgb(170, 170, 170)

    Private frm As fishingtimer.Form1 = Shown(Of fishingtimer.Form1)()

    Public Sub Dispose() Implements IDisposable.Dispose
        frm.Dispose()
    End Sub

    Private Sub ClickKey(ByVal pt As Point)
        MouseDownAt(frm, pt.X, pt.Y)
    End Sub

    ''' <summary>
    ''' Digits only fill the display; the Enter after them is what commits the count.
    ''' </summary>
    Private Sub EnterCount(ByVal ParamArray keyDigits() As Keys)
        PressKeys(frm, keyDigits)
        PressKeys(frm, Keys.Enter)
    End Sub

    ''' <summary>
    ''' Each bait is 90 seconds: 125 × 90 = 11250 s = 3 h 7 min 30 s, shown as 03:07:30 with a last
    ''' 00 field.
    ''' </summary>
    Private Sub AssertEntered125()
        Assert.Equal("125個", Text(frm, "lblResult"))
        Assert.Equal("釣りエサ個数：125", Text(frm, "lblInputBait"))
        Assert.Equal("終了残り時間：  03:07:30:00", Text(frm, "lblTime"))
    End Sub

    Private Function Start() As String
        Return AnswerMsgBox(Sub() Click(frm, "btnStart"))
    End Function

    <Fact>
    Public Sub Start_ShowsAnEmptyCountTheKeypadAndABlinkingDigit()
        Assert.Equal("000個", Text(frm, "lblResult"))
        Assert.Equal("釣りエサ個数：0", Text(frm, "lblInputBait"))
        Assert.Equal("終了残り時間：  00:00:00:00", Text(frm, "lblTime"))
        Assert.Equal(colKey, Pixel(frm, ptKey(1).X, ptKey(1).Y))
        ' The hundreds place blinks while empty, so the label alternates with _.00個; the wait
        ' allows up to 2 s for that phase.
        Assert.True(PumpUntil(Function() Text(frm, "lblResult") = "_.00個", 2000))
    End Sub

    <Fact>
    Public Sub EnterCount_ByClickingTheDrawnKeys()
        ClickKey(ptKey(1))
        ClickKey(ptKey(2))
        ClickKey(ptKey(5))
        ClickKey(ptKettei)
        AssertEntered125()
    End Sub

    <Fact>
    Public Sub EnterCount_ByTopRowAndNumpadKeys()
        EnterCount(Keys.NumPad1, Keys.D2, Keys.NumPad5)
        AssertEntered125()
    End Sub

    <Fact>
    Public Sub HundredsPlace_TakesOnly0To3_AndDrawsTheOthersPressed()
        ' At the start 4 to 9 are drawn pressed, since the hundreds place takes only 0 to 3.
        Assert.Equal(colKeyPushed, Pixel(frm, ptKey(4).X, ptKey(4).Y))
        Assert.Equal(colKeyPushed, Pixel(frm, ptKey(7).X, ptKey(7).Y))
        ClickKey(ptKey(4))
        PressKeys(frm, Keys.D9)
        Assert.Equal("000個", Text(frm, "lblResult"))
        PressKeys(frm, Keys.D2)
        Assert.Equal("200個", Text(frm, "lblResult"))
        ' With the hundreds digit in, the tens place takes any digit, so 7 is white again.
        Assert.Equal(colKey, Pixel(frm, ptKey(7).X, ptKey(7).Y))
    End Sub

    <Fact>
    Public Sub AfterAThree_OnlyZeroGoesIn_AndEnterWaitsForBothDigits()
        ' After a 3 the 5 is dropped, and this Enter leaves the count at 0. Entering 300 later
        ' gives 300 × 90 s = 7 h 30 min.
        PressKeys(frm, Keys.D3, Keys.D5, Keys.Enter)
        Assert.Equal("300個", Text(frm, "lblResult"))
        Assert.Equal("釣りエサ個数：0", Text(frm, "lblInputBait"))
        Assert.Equal(colKeyPushed, Pixel(frm, ptKey(1).X, ptKey(1).Y))
        EnterCount(Keys.D0, Keys.D0)
        Assert.Equal("釣りエサ個数：300", Text(frm, "lblInputBait"))
        Assert.Equal("終了残り時間：  07:30:00:00", Text(frm, "lblTime"))
    End Sub

    <Fact>
    Public Sub ClearAndDelete_ResetTheDigitsTo000()
        PressKeys(frm, Keys.D1, Keys.D2)
        ' Clear and Delete both wipe all digits, and the next digit (3) lands in the hundreds
        ' place again.
        ClickKey(ptClear)
        Assert.Equal("000個", Text(frm, "lblResult"))
        PressKeys(frm, Keys.D2, Keys.D1, Keys.Delete)
        Assert.Equal("000個", Text(frm, "lblResult"))
        PressKeys(frm, Keys.D3)
        Assert.Equal("300個", Text(frm, "lblResult"))
    End Sub

    <Fact>
    Public Sub Fishhook_TogglesAndHalvesTheTime_RoundingAnOddCountUp()
        EnterCount(Keys.D1, Keys.D2, Keys.D5)
        Click(frm, "btnFishhook")
        Dim lblTsuribari As Control = Find(frm, "lblTsuribari")
        Assert.True(lblTsuribari.Visible)
        Assert.Equal(lblTsuribari.BackColor, Pixel(frm, lblTsuribari.Left + 1, lblTsuribari.Top + 1))
        Assert.Equal("黄金の釣り針使用中", lblTsuribari.Text)
        ' An odd count rounds up when halved: 125 gives 63 baits, and 63 × 90 s = 5670 s = 1 h 34
        ' min 30 s. Toggling the fishhook off restores 03:07:30.
        Assert.Equal("終了残り時間：  01:34:30:00", Text(frm, "lblTime"))
        Click(frm, "btnFishhook")
        Assert.False(lblTsuribari.Visible)
        Assert.Equal("終了残り時間：  03:07:30:00", Text(frm, "lblTime"))
    End Sub

    <Fact>
    Public Sub Fishhook_IsRefusedDuringARun()
        EnterCount(Keys.D1)
        Start()
        Assert.Equal("釣り中ですよん", AnswerMsgBox(Sub() Click(frm, "btnFishhook")))
        Assert.False(frm.flgFishhook)
        Assert.False(Find(frm, "lblTsuribari").Visible)
    End Sub

    <Fact>
    Public Sub Start_IsRefusedUntilACountIsEntered()
        PressKeys(frm, Keys.D1)
        Assert.Equal("餌がセットされていませんよー", Start())
        Assert.False(frm.swcFishing.IsRunning)
    End Sub

    <Fact>
    Public Sub Start_CountsDown_AndTheGaugeFollows()
        EnterCount(Keys.D0, Keys.D0, Keys.D1)
        Assert.Null(Start())
        Assert.True(frm.swcFishing.IsRunning)
        Assert.False(Find(frm, "btnStart").Enabled)
        Assert.True(Find(frm, "btnStop").Enabled)
        ' A count of 1 is a 90-second run, so the time soon reads 00:01:2x.
        Assert.True(PumpUntil(Function() Text(frm, "lblTime").StartsWith("終了残り時間：  00:01:2"), 2000))
        Assert.Equal("釣りエサ個数：1", Text(frm, "lblInputBait"))
        ' A 90-second run fills one pixel of the 200-pixel gauge every 450 ms.
        PumpUntil(Function() frm.swcFishing.ElapsedMilliseconds > 1000, 2000)
        Assert.Equal(Color.FromArgb(255, 160, 0), Pixel(frm, 20, 3))
        Assert.Equal(Color.FromArgb(255, 255, 255), Pixel(frm, 20, 103))
    End Sub

    <Fact>
    Public Sub Stop_CountsTheBaitsLeft()
        EnterCount(Keys.D0, Keys.D0, Keys.D3)
        Start()
        PumpUntil(Function() False, 700)
        Click(frm, "btnStop")
        ' At 0.7 s into the first 90-second block no bait has been used, so all 3 are left.
        Assert.Equal(3, frm.intFishing)
        Assert.False(frm.swcFishing.IsRunning)
        Assert.Equal(0, frm.swcFishing.ElapsedMilliseconds)
        Assert.True(Find(frm, "btnStart").Enabled)
        Assert.False(Find(frm, "btnStop").Enabled)
    End Sub

    <Fact>
    Public Sub Stop_WithTheFishhook_CountsTwoBaitsABlock()
        EnterCount(Keys.D0, Keys.D0, Keys.D3)
        Click(frm, "btnFishhook")
        Start()
        PumpUntil(Function() False, 700)
        Click(frm, "btnStop")
        ' With the fishhook, 3 baits make 2 blocks (half of 3, rounded up). Stopping in the first
        ' block leaves both, at 2 baits each, so 4 come back, one more than was entered.
        Assert.Equal(4, frm.intFishing)
        Assert.False(frm.swcFishing.IsRunning)
    End Sub

    <Fact>
    Public Sub EndOfRun_StopsAndResets_AndTheCountGoesBackTo0()
        EnterCount(Keys.D0, Keys.D0, Keys.D1)
        Start()
        Dim tmrFishing As Timer = CType(Member(frm, "tmrFishing"), Timer)
        ' Raising Tick directly stands for the end of the run without waiting 90 s. The count then
        ' drops to 0, so the next Start is refused.
        Raise(tmrFishing, "Tick", EventArgs.Empty)
        Assert.False(tmrFishing.Enabled)
        Assert.False(frm.swcFishing.IsRunning)
        Assert.Equal(0, frm.swcFishing.ElapsedMilliseconds)
        Assert.Equal(0, frm.intFishing)
        Assert.Equal("餌がセットされていませんよー", Start())
    End Sub

    <Fact>
    Public Sub ContextMenu_OpensAboutAndTogglesTopMost()
        ClickMenu(frm, "釣りキチタイマーについて")
        CheckAbout("釣りキチ タイマー")
        CheckTopMost(frm)
    End Sub

    <Fact>
    Public Sub ContextMenuCloseAndEscape_CloseTheWindow()
        ClickMenu(frm, "終了")
        Assert.True(frm.IsDisposed)
        ' The first form is already disposed, so a new one goes into frm for Dispose to clean up.
        frm = Shown(Of fishingtimer.Form1)()
        PressKeys(frm, Keys.Escape)
        Assert.True(frm.IsDisposed)
    End Sub
End Class
