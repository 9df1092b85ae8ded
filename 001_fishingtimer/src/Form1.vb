''' <summary>
''' Runs a countdown for a number of baits, 90 seconds each, entered as three digits on a keypad
''' drawn on the form and worked by mouse or keyboard; with the fishhook on, the total time is
''' halved. Key presses go through ButtonOn, which checks the digit rules and fills intInput through
''' InputNum; Enter turns the digits into intFishing and enables Start. Start sets
''' tmrFishing.Interval to the whole duration and starts it together with swcFishing; tmrDisp then
''' calls PutDisp and DrawLoopImage from the stopwatch's elapsed time, and it blinks the current
''' digit when idle. tmrFishing's first tick ends the run, and Stop turns the time left back into a
''' bait count. swcFishing.IsRunning is the shared state that switches input, display and drawing
''' between idle and running.
''' </summary>
Public Class Form1
#Region " フィールドメンバ"
    '*****************************************
    '*　フィールドメンバ
    '*****************************************
    Private Sub Fishing_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' WaitToComplete blocks until the closing sound has finished, so the disposal does not go
        ' on while it plays.
        My.Computer.Audio.Play(My.Resources.SoundWindowClose, AudioPlayMode.WaitToComplete)
    End Sub
    '-----------------------------------------------
    '　表示設定　等
    '-----------------------------------------------
    Private FishflgMove As Boolean              'Moveフラグ
    Private FishintPointX As Integer
    Private FishintPointY As Integer
    ''' <summary>
    ''' Background image; its size sets the size of every frame that DrawLoopImage builds.
    ''' </summary>
    Private FishBmpBase As Bitmap
    Private FishBmpPallet As Bitmap
    Private FishBmpPad As Bitmap
    Private FishintDisplayHeight = Screen.PrimaryScreen.Bounds.Height
    Private FishintDisplayWidth = Screen.PrimaryScreen.Bounds.Width

    ''' <summary>
    ''' Digits of the count by place: index 3 is hundreds, 2 tens and 1 ones; only indexes 1 to 3
    ''' are used.
    ''' </summary>
    Private intInput(4) As Integer              '入力値保持
    ''' <summary>
    ''' Place that the next digit goes to, counting 3 down to 1; InputNum wraps it back to 3 after
    ''' the ones place, and Enter and Clear reset it to 3.
    ''' </summary>
    Private intDigit As Integer = 3             '入力桁
    ''' <summary>
    ''' Flipped on each idle tmrDisp tick to blink the digit at the current place.
    ''' </summary>
    Private flgLoop As Boolean                  '点滅切替
    ''' <summary>
    ''' Seconds per bait; every duration, count and block calculation multiplies or divides by it.
    ''' </summary>
    Private intOnesTime As Integer = 90         '餌1個あたりの秒数
    ''' <summary>
    ''' Indexed by button code: 0 to 9 for digits, 14 for Enter, 16 for Clear; the other slots stay
    ''' empty.
    ''' </summary>
    Private bmpButton(17) As Bitmap             'ボタン用 Bitmap
    Private bmpButtonOn(17) As Bitmap           'ボタン用 Bitmap押下用
    ''' <summary>
    ''' True draws a digit key with its normal image and False with its pressed image, which marks a
    ''' digit that cannot be entered at the current place.
    ''' </summary>
    Private imgButton(17) As Boolean            'ボタン表示状態

    '-----------------------------------------------
    '　釣り処理設定　等
    '-----------------------------------------------
    Public intFishing As Integer                '釣りエサ個数
    ''' <summary>
    ''' Runs only during a countdown; its IsRunning state is what the handlers check to tell running
    ''' from idle, and tmrFishing.Interval minus its elapsed time gives the time left.
    ''' </summary>
    Public swcFishing As New Stopwatch          'Stopwatchクラスをインスタンス化
    ''' <summary>
    ''' When set, a run takes half the time of the bait count, with an odd count rounded up first.
    ''' </summary>
    Public flgFishhook As Boolean               '釣り針使用中フラグ
    ''' <summary>
    ''' Index 1 is the hook button's off image and 2 its on image; index 0 is not used.
    ''' </summary>
    Private bmpFishhook(2) As Bitmap            '釣り針ボタン用 Bitmap
    ''' <summary>
    ''' Index 1 is the empty meter and 2 the full meter, which DrawLoopImage crops by progress.
    ''' </summary>
    Private bmpBaitBar(2) As Bitmap             'エサメーター用 Bitmap

#End Region

#Region " InputNum"
    '*****************************************
    '*　Input
    '*****************************************
    Private Sub InputNum(ByVal intIn As Decimal)
        ' Stores the digit at the current place, then moves to the next lower place.
        intInput(intDigit) = Convert.ToInt32(intIn)
        intDigit -= 1
        If intDigit <> 3 Then
            ' After a hundreds digit of 3 only 0 may follow, so keys 1 to 9 are drawn pressed;
            ' ButtonOn enforces the same rule.
            If intDigit = 2 And intInput(3) = 3 Then
                imgButton(1) = False
                imgButton(2) = False
                imgButton(3) = False
                imgButton(4) = False
                imgButton(5) = False
                imgButton(6) = False
                imgButton(7) = False
                imgButton(8) = False
                imgButton(9) = False
            ElseIf intDigit = 2 Then
                imgButton(1) = True
                imgButton(2) = True
                imgButton(3) = True
                imgButton(4) = True
                imgButton(5) = True
                imgButton(6) = True
                imgButton(7) = True
                imgButton(8) = True
                imgButton(9) = True
            ElseIf intDigit = 0 Then
                imgButton(1) = True
                imgButton(2) = True
                imgButton(3) = True
                imgButton(4) = False
                imgButton(5) = False
                imgButton(6) = False
                imgButton(7) = False
                imgButton(8) = False
                imgButton(9) = False
            End If
        End If
        If intDigit <= 0 Then intDigit = 3
        ' The label shows all three digits at once, so 1, 2 and 5 show as 125個.
        Dim txt As String = ""
        txt += intInput(3).ToString
        txt += intInput(2).ToString
        txt += intInput(1).ToString
        txt += "個"
        lblResult.Text = txt
        DrawLoopImage()
    End Sub
#End Region

#Region " SealFish_KeyUp_KeyDown"
    '*****************************************
    '*　キー制御
    '*****************************************
    Private Sub SealFish_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Numeric keypad keys (NumPad0 to NumPad9, codes 96 to 105) and the digit row (D0 to D9,
        ' codes 48 to 57) both map to button codes 0 to 9.
        If CInt(e.KeyCode) >= 96 And CInt(e.KeyCode) <= 105 Then
            'テンキー
            ButtonOn(CInt(e.KeyCode) - 96)
        End If
        If CInt(e.KeyCode) >= 48 And CInt(e.KeyCode) <= 57 Then
            '数字キー
            ButtonOn(CInt(e.KeyCode) - 48)
        End If
        ' Enter and Delete map to the Enter (14) and Clear (16) codes, the same as the on-screen
        ' keys.
        Select Case e.KeyCode
            Case Keys.Enter
                ButtonOn(14)
            Case Keys.Delete
                ButtonOn(16)
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub
    ''' <summary>
    ''' Mirrors KeyDown, sending the same button codes to ButtonOff.
    ''' </summary>
    Private Sub SealFish_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If CInt(e.KeyCode) >= 96 And CInt(e.KeyCode) <= 105 Then
            'テンキー
            If intDigit = 3 And (CInt(e.KeyCode) - 96) >= 4 And (CInt(e.KeyCode) - 96) <= 9 Then Exit Sub
            ButtonOff(CInt(e.KeyCode) - 96)
        End If
        If CInt(e.KeyCode) >= 48 And CInt(e.KeyCode) <= 57 Then
            '数字キー
            '（1桁目は4〜9入力不可）
            If intDigit = 3 And (CInt(e.KeyCode) - 48) >= 4 And (CInt(e.KeyCode) - 48) <= 9 Then Exit Sub
            ButtonOff(CInt(e.KeyCode) - 48)
        End If
        Select Case e.KeyCode
            Case Keys.Enter
                ButtonOff(14)
            Case Keys.Delete
                ButtonOff(16)
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub
#End Region

#Region " SealFish_Load"
    '*****************************************
    '*　FormLoad
    '*****************************************
    Private Sub SealFish_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '非表示(Load時）
        Me.Visible = False

        'ボタン画像読込
        bmpButton(0) = My.Resources.fish_0
        bmpButton(1) = My.Resources.fish_1
        bmpButton(2) = My.Resources.fish_2
        bmpButton(3) = My.Resources.fish_3
        bmpButton(4) = My.Resources.fish_4
        bmpButton(5) = My.Resources.fish_5
        bmpButton(6) = My.Resources.fish_6
        bmpButton(7) = My.Resources.fish_7
        bmpButton(8) = My.Resources.fish_8
        bmpButton(9) = My.Resources.fish_9
        bmpButton(14) = My.Resources.fish_kettei
        bmpButton(16) = My.Resources.fish_clear
        bmpButtonOn(0) = My.Resources.fish_0_push
        bmpButtonOn(1) = My.Resources.fish_1_push
        bmpButtonOn(2) = My.Resources.fish_2_push
        bmpButtonOn(3) = My.Resources.fish_3_push
        bmpButtonOn(4) = My.Resources.fish_4_push
        bmpButtonOn(5) = My.Resources.fish_5_push
        bmpButtonOn(6) = My.Resources.fish_6_push
        bmpButtonOn(7) = My.Resources.fish_7_push
        bmpButtonOn(8) = My.Resources.fish_8_push
        bmpButtonOn(9) = My.Resources.fish_9_push
        bmpButtonOn(14) = My.Resources.fish_kettei_push
        bmpButtonOn(16) = My.Resources.fish_clear_push
        bmpFishhook(1) = My.Resources.fish_turibari
        bmpFishhook(2) = My.Resources.fish_turibari_push
        bmpBaitBar(1) = My.Resources.fish_Meter01
        bmpBaitBar(2) = My.Resources.fish_Meter02

        '背景画像読込
        FishBmpBase = My.Resources.fish_background
        FishBmpPallet = My.Resources.fish_disp
        FishBmpPad = My.Resources.fish_input_table

        '入力領域初期化
        ' Splits the count into three digits, for example 125 into 1, 2 and 5.
        intInput(3) = intFishing \ 100
        ' The hundreds are taken away before dividing for the tens: 125 - 100 = 25, and 25 \ 10 =
        ' 2.
        intInput(2) = (intFishing - intInput(3) * 100) \ 10
        intInput(1) = intFishing Mod 10
        lblResult.Text = intInput(3).ToString + intInput(2).ToString + intInput(1).ToString + "個"
        'ボタン画像（start-stop）
        btnStart.Image = My.Resources.fish_start
        btnStop.Image = My.Resources.fish_stop
        'タイマー値設定
        If swcFishing.IsRunning = True Then       '計測中の場合
            btnStart.Enabled = False                '開始ボタン停止
            btnStop.Enabled = True                  '停止ボタン有効
            tmrDisp.Interval = 100                  '表示更新間隔
            tmrDisp.Start()                         '表示タイマー実行
            ' Time left in hundredths of a second, so 250000 ms left gives 25000.
            Dim intRemaining As Integer = CInt((tmrFishing.Interval - swcFishing.ElapsedMilliseconds) \ 10)
            ' 25000 / 100 = 250 s, 250 \ 90 = 2, plus one gives 3, and the hook doubles that to 6.
            If flgFishhook = True Then
                '釣り針使用中の場合
                intFishing = CInt(((intRemaining / 100) \ intOnesTime + 1) * 2)
            Else
                intFishing = CInt((intRemaining / 100) \ intOnesTime + 1)
            End If
            ' Shows the full time for the rebuilt count until the next tmrDisp tick shows the real
            ' time left.
            PutDisp(intFishing * 1000 * intOnesTime)
        Else
            btnStop.Enabled = False                  '停止ボタン停止
            PutDisp(intFishing * 1000 * intOnesTime)
        End If
        '釣り針表示設定
        If flgFishhook = True Then
            btnFishhook.Image = bmpFishhook(2)
            lblTsuribari.Visible = True
        Else
            btnFishhook.Image = bmpFishhook(1)
            lblTsuribari.Visible = False
        End If
        '1桁目は 0〜3 のみ入力可
        imgButton(0) = True
        imgButton(1) = True
        imgButton(2) = True
        imgButton(3) = True
        imgButton(4) = False
        imgButton(5) = False
        imgButton(6) = False
        imgButton(7) = False
        imgButton(8) = False
        imgButton(9) = False
        '表示
        Me.Visible = True
        Me.ShowInTaskbar = False
        DrawLoopImage()
        ' tmrDisp drives the blinking when idle and the countdown when running; its interval is
        ' set to 100 ms only where a run starts or is found running.
        tmrDisp.Start()  '起動
    End Sub
#End Region

#Region " MoveEvent_MouseEvent"
    '*****************************************
    '*　MouseEvent
    '*****************************************
    Private Sub Fish_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        ' Bounds are inclusive, so each digit key takes clicks over 27 by 27 pixels.
        Const intWbutton As Integer = 26                                'ボタン幅
        Const intHbutton As Integer = 26                                'ボタン高さ
        ' Uses the cursor's current screen position, converted to client coordinates, instead of
        ' e.Location.
        Dim now_pos As Point = System.Windows.Forms.Control.MousePosition
        Dim sett_pos As Point = Me.PointToClient(now_pos)
        Dim now_x As Integer = sett_pos.X
        Dim now_y As Integer = sett_pos.Y
        ' 999 means the point is over no key.
        Dim btn_result As Integer = 999
        ' The 0 key is three keys wide, x 242 to 340; these rectangles match where DrawLoopImage
        ' draws each key, so the layout must change in all three mouse handlers and in
        ' DrawLoopImage together.
        If now_x >= 242 And now_y >= 241 And now_x <= 340 And now_y <= 241 + intHbutton Then        '0ボタン
            btn_result = 0
        ElseIf now_x >= 242 And now_y >= 209 And now_x <= 242 + intWbutton And now_y <= 209 + intHbutton Then    '1ボタン
            btn_result = 1
        ElseIf now_x >= 279 And now_y >= 209 And now_x <= 279 + intWbutton And now_y <= 209 + intHbutton Then    '2ボタン
            btn_result = 2
        ElseIf now_x >= 314 And now_y >= 209 And now_x <= 314 + intWbutton And now_y <= 209 + intHbutton Then    '3ボタン
            btn_result = 3
        ElseIf now_x >= 242 And now_y >= 177 And now_x <= 242 + intWbutton And now_y <= 177 + intHbutton Then    '4ボタン
            btn_result = 4
        ElseIf now_x >= 279 And now_y >= 177 And now_x <= 279 + intWbutton And now_y <= 177 + intHbutton Then    '5ボタン
            btn_result = 5
        ElseIf now_x >= 314 And now_y >= 177 And now_x <= 314 + intWbutton And now_y <= 177 + intHbutton Then    '6ボタン
            btn_result = 6
        ElseIf now_x >= 242 And now_y >= 145 And now_x <= 242 + intWbutton And now_y <= 145 + intHbutton Then    '7ボタン
            btn_result = 7
        ElseIf now_x >= 279 And now_y >= 145 And now_x <= 279 + intWbutton And now_y <= 145 + intHbutton Then    '8ボタン
            btn_result = 8
        ElseIf now_x >= 314 And now_y >= 145 And now_x <= 314 + intWbutton And now_y <= 145 + intHbutton Then    '9ボタン
            btn_result = 9
        ElseIf now_x >= 358 And now_y >= 209 And now_x <= 445 And now_y <= 209 + intHbutton Then                    'クリア
            btn_result = 16
        ElseIf now_x >= 358 And now_y >= 241 And now_x <= 445 And now_y <= 241 + intHbutton Then                    '決定
            btn_result = 14
        End If
        If btn_result <> 999 Then
            ' The press acts on mouse down; the release goes to ButtonOff from SealFish_MouseUp.
            ButtonOn(btn_result)
        End If
    End Sub

    ''' <summary>
    ''' Same hit test as Fish_MouseDown, used only to show a hand cursor over any key, including
    ''' keys drawn pressed.
    ''' </summary>
    Private Sub SealFish_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        Const intWbutton As Integer = 26                                'ボタン幅
        Const intHbutton As Integer = 26                                'ボタン高さ
        Dim now_pos As Point = System.Windows.Forms.Control.MousePosition
        Dim sett_pos As Point = Me.PointToClient(now_pos)
        Dim now_x As Integer = sett_pos.X
        Dim now_y As Integer = sett_pos.Y
        Dim btn_result As Integer = 999
        If now_x >= 242 And now_y >= 241 And now_x <= 340 And now_y <= 241 + intHbutton Then        '0ボタン
            btn_result = 0
        ElseIf now_x >= 242 And now_y >= 209 And now_x <= 242 + intWbutton And now_y <= 209 + intHbutton Then    '1ボタン
            btn_result = 1
        ElseIf now_x >= 279 And now_y >= 209 And now_x <= 279 + intWbutton And now_y <= 209 + intHbutton Then    '2ボタン
            btn_result = 2
        ElseIf now_x >= 314 And now_y >= 209 And now_x <= 314 + intWbutton And now_y <= 209 + intHbutton Then    '3ボタン
            btn_result = 3
        ElseIf now_x >= 242 And now_y >= 177 And now_x <= 242 + intWbutton And now_y <= 177 + intHbutton Then    '4ボタン
            btn_result = 4
        ElseIf now_x >= 279 And now_y >= 177 And now_x <= 279 + intWbutton And now_y <= 177 + intHbutton Then    '5ボタン
            btn_result = 5
        ElseIf now_x >= 314 And now_y >= 177 And now_x <= 314 + intWbutton And now_y <= 177 + intHbutton Then    '6ボタン
            btn_result = 6
        ElseIf now_x >= 242 And now_y >= 145 And now_x <= 242 + intWbutton And now_y <= 145 + intHbutton Then    '7ボタン
            btn_result = 7
        ElseIf now_x >= 279 And now_y >= 145 And now_x <= 279 + intWbutton And now_y <= 145 + intHbutton Then    '8ボタン
            btn_result = 8
        ElseIf now_x >= 314 And now_y >= 145 And now_x <= 314 + intWbutton And now_y <= 145 + intHbutton Then    '9ボタン
            btn_result = 9
        ElseIf now_x >= 358 And now_y >= 209 And now_x <= 445 And now_y <= 209 + intHbutton Then                    'クリア
            btn_result = 16
        ElseIf now_x >= 358 And now_y >= 241 And now_x <= 445 And now_y <= 241 + intHbutton Then                    '決定
            btn_result = 14
        End If
        If btn_result <> 999 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    ''' <summary>
    ''' Same hit test as Fish_MouseDown, passing the released key to ButtonOff.
    ''' </summary>
    Private Sub SealFish_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        Const intWbutton As Integer = 26                                'ボタン幅
        Const intHbutton As Integer = 26                                'ボタン高さ
        Dim now_pos As Point = System.Windows.Forms.Control.MousePosition
        Dim sett_pos As Point = Me.PointToClient(now_pos)
        Dim now_x As Integer = sett_pos.X
        Dim now_y As Integer = sett_pos.Y
        Dim btn_result As Integer = 999
        If now_x >= 242 And now_y >= 241 And now_x <= 340 And now_y <= 241 + intHbutton Then        '0ボタン
            btn_result = 0
        ElseIf now_x >= 242 And now_y >= 209 And now_x <= 242 + intWbutton And now_y <= 209 + intHbutton Then    '1ボタン
            btn_result = 1
        ElseIf now_x >= 279 And now_y >= 209 And now_x <= 279 + intWbutton And now_y <= 209 + intHbutton Then    '2ボタン
            btn_result = 2
        ElseIf now_x >= 314 And now_y >= 209 And now_x <= 314 + intWbutton And now_y <= 209 + intHbutton Then    '3ボタン
            btn_result = 3
        ElseIf now_x >= 242 And now_y >= 177 And now_x <= 242 + intWbutton And now_y <= 177 + intHbutton Then    '4ボタン
            btn_result = 4
        ElseIf now_x >= 279 And now_y >= 177 And now_x <= 279 + intWbutton And now_y <= 177 + intHbutton Then    '5ボタン
            btn_result = 5
        ElseIf now_x >= 314 And now_y >= 177 And now_x <= 314 + intWbutton And now_y <= 177 + intHbutton Then    '6ボタン
            btn_result = 6
        ElseIf now_x >= 242 And now_y >= 145 And now_x <= 242 + intWbutton And now_y <= 145 + intHbutton Then    '7ボタン
            btn_result = 7
        ElseIf now_x >= 279 And now_y >= 145 And now_x <= 279 + intWbutton And now_y <= 145 + intHbutton Then    '8ボタン
            btn_result = 8
        ElseIf now_x >= 314 And now_y >= 145 And now_x <= 314 + intWbutton And now_y <= 145 + intHbutton Then    '9ボタン
            btn_result = 9
        ElseIf now_x >= 358 And now_y >= 209 And now_x <= 445 And now_y <= 209 + intHbutton Then                    'クリア
            btn_result = 16
        ElseIf now_x >= 358 And now_y >= 241 And now_x <= 445 And now_y <= 241 + intHbutton Then                    '決定
            btn_result = 14
        End If
        If btn_result <> 999 Then
            ButtonOff(btn_result)
        End If
    End Sub
#End Region

#Region " DrawLoopImage"
    '*****************************************
    '*　画面描画
    '*****************************************
    Private Sub DrawLoopImage()
        '画面生成
        Dim bmpBuffer As New Bitmap(FishBmpBase.Width, FishBmpBase.Height)
        ' All drawing goes into an off-screen bitmap the size of the base image, which reaches the
        ' form in one DrawImage call, so partly drawn frames are not shown.
        Dim g As Graphics = Graphics.FromImage(bmpBuffer)
        Dim g_def As Graphics
        'エサメーター
        Dim rsPic As Rectangle
        rsPic.X = 0
        rsPic.Y = 0
        rsPic.Width = bmpBaitBar(2).Width
        ' The gauge grows with the elapsed share of the run: 135000 of 270000 ms on a meter 200
        ' pixels high gives 100 pixels; when idle after a reset, elapsed time is 0 and so is the
        ' height.
        rsPic.Height = CInt((swcFishing.ElapsedMilliseconds / tmrFishing.Interval) * bmpBaitBar(2).Height)
        ' The gauge is drawn before the base image, which goes over it, so the gauge shows only
        ' where the base image lets it through.
        g.DrawImage(bmpBaitBar(1), 10, 3)
        ' A height of 0 skips the fill, and so does a height above the meter's, which the
        ' stopwatch can reach by running past the interval; Clone needs a rectangle inside the
        ' source bitmap.
        If rsPic.Height > 0 And bmpBaitBar(2).Height >= rsPic.Height Then
            ' Takes the top rsPic.Height rows of the full meter image.
            Dim bmpGauge As Bitmap = bmpBaitBar(2).Clone(rsPic, Imaging.PixelFormat.DontCare)
            g.DrawImage(bmpGauge, 10, 3)
            bmpGauge.Dispose()
        End If
        g.DrawImage(FishBmpBase, 0, 0)
        g.DrawImage(FishBmpPad, 233, 135)
        ' Digit keys use the pressed image when imgButton is False, marking digits not allowed at
        ' the current place; Clear and Enter always use the normal image.
        g.DrawImage(IIf(imgButton(0), bmpButton(0), bmpButtonOn(0)), 242, 241)
        g.DrawImage(IIf(imgButton(1), bmpButton(1), bmpButtonOn(1)), 242, 209)
        g.DrawImage(IIf(imgButton(2), bmpButton(2), bmpButtonOn(2)), 279, 209)
        g.DrawImage(IIf(imgButton(3), bmpButton(3), bmpButtonOn(3)), 314, 209)
        g.DrawImage(IIf(imgButton(4), bmpButton(4), bmpButtonOn(4)), 242, 177)
        g.DrawImage(IIf(imgButton(5), bmpButton(5), bmpButtonOn(5)), 279, 177)
        g.DrawImage(IIf(imgButton(6), bmpButton(6), bmpButtonOn(6)), 314, 177)
        g.DrawImage(IIf(imgButton(7), bmpButton(7), bmpButtonOn(7)), 242, 145)
        g.DrawImage(IIf(imgButton(8), bmpButton(8), bmpButtonOn(8)), 279, 145)
        g.DrawImage(IIf(imgButton(9), bmpButton(9), bmpButtonOn(9)), 314, 145)
        g.DrawImage(bmpButton(16), 358, 209)
        g.DrawImage(bmpButton(14), 358, 241)
        ' The display panel is drawn last at (175, 10), so it lies over everything before it.
        g.DrawImage(FishBmpPallet, 175, 10)

        '上書　実行
        g_def = CreateGraphics()
        g_def.DrawImage(bmpBuffer, 0, 0)
        g_def.Dispose()
        g.Dispose()
        bmpBuffer.Dispose()
    End Sub
#End Region

#Region " Button"
    '*****************************************
    '*　各ボタン押下
    '*****************************************
    Private Sub ButtonOn(ByVal intNum As Integer)
        ' All input is ignored during a run, so the count cannot change while it counts down.
        If swcFishing.IsRunning = True Then Exit Sub
        ' With the check below, the largest count that can be entered is 300.
        If intDigit = 3 And intNum >= 4 And intNum <= 9 Then
            '1桁目には数字04-09は入れれない（00-03のみいける)
            Exit Sub
        End If
        If intInput(3) = 3 And intDigit <> 3 And intNum <> 0 Then
            '1桁目に数字03を入れちゃった場合（2桁目、3桁目は0しか入れない）
            Exit Sub
        End If
        ' Codes 0 to 9 are digits, 14 is Enter and 16 is Clear, the same as the bmpButton indexes.
        If intNum < 10 Then
            '数値入力
            InputNum(intNum)
        ElseIf intNum = 14 Then
            ' Digits to count: 1, 2 and 5 give 125, and with intOnesTime at 90 PutDisp gets
            ' 11250000 ms.
            intFishing = intInput(3) * 100 + intInput(2) * 10 + intInput(1)
            My.Computer.Audio.Play(My.Resources.SoundInputSubmit, AudioPlayMode.Background)
            PutDisp(intFishing * 1000 * intOnesTime)
            ' Enter also sends entry back to the hundreds place, so the next digit starts a new
            ' number.
            intDigit = 3
            ' Start is enabled even for a count of 0; btnStart_Click refuses a zero count.
            btnStart.Enabled = True
        ElseIf intNum = 16 Then
            ' Clear zeroes only the entered digits; intFishing keeps the last value that Enter
            ' set.
            intInput(3) = 0
            intInput(2) = 0
            intInput(1) = 0
            intDigit = 3
            lblResult.Text = intInput(3).ToString + intInput(2).ToString + intInput(1).ToString + "個"
        End If
        If intNum >= 14 Then
            ' Enter and Clear send the next digit back to the hundreds place, so 4 to 9 are drawn
            ' pressed again.
            For intKey As Integer = 4 To 9
                imgButton(intKey) = False
            Next
            DrawLoopImage()
        End If
        ' Enter has played its own sound, which another Play would cut off.
        If intNum <> 14 Then My.Computer.Audio.Play(My.Resources.SoundInput, AudioPlayMode.Background)
    End Sub
    ''' <summary>
    ''' Applies the same early exits as ButtonOn to key releases.
    ''' </summary>
    Private Sub ButtonOff(ByVal intNum As Integer)
        If swcFishing.IsRunning = True Then Exit Sub
        If intDigit = 3 And intNum >= 4 And intNum <= 9 Then
            '1桁目には数字04-09は入れれない（00-03のみいける)
            Exit Sub
        End If
        If intInput(3) = 3 And intDigit <> 3 And intNum <> 0 Then
            '1桁目に数字03を入れちゃった場合（2桁目、3桁目は0しか入れない）
            Exit Sub
        End If
    End Sub
#End Region

#Region " Timer1"
    '*****************************************
    '*　表示タイマー
    '*****************************************
    Private Sub tmrDisp_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrDisp.Tick
        ' While running, PutDisp gets the milliseconds left, Interval minus elapsed, and the gauge
        ' is redrawn.
        If swcFishing.IsRunning = True Then
            '釣り中（カウントダウン)
            PutDisp(CInt(tmrFishing.Interval - (swcFishing.ElapsedMilliseconds)))
            DrawLoopImage()
        Else
            Dim txt As String = ""
            ' When idle, the digit at the current place swaps with "_." on every tick, so at 100
            ' ms it shows for one tick and hides for the next.
            txt += IIf(intDigit = 3 And flgLoop = True, "_.", intInput(3).ToString)
            txt += IIf(intDigit = 2 And flgLoop = True, "_.", intInput(2).ToString)
            txt += IIf(intDigit = 1 And flgLoop = True, "_.", intInput(1).ToString)
            txt += "個"
            lblResult.Text = txt
            flgLoop = Not flgLoop
        End If
    End Sub
    ''' <summary>
    ''' Redraws the whole image on each Paint, using its own Graphics rather than e.Graphics.
    ''' </summary>
    Private Sub Fishing_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        DrawLoopImage()
    End Sub
#End Region

#Region " Click_Fishing"
    '*****************************************
    '*　開始・停止
    '*****************************************
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        ' A zero count, including the one left after a finished run, stops here.
        If intFishing = 0 Then
            MsgBox("餌がセットされていませんよー")
            Exit Sub
        End If
        btnStart.Enabled = False         '開始ボタン停止
        btnStop.Enabled = True          '停止ボタン有効
        tmrDisp.Interval = 100          '表示更新間隔
        tmrDisp.Start()                 '表示タイマー実行
        ' With the hook an odd count is rounded up to even and then halved: 5 baits give 6 * 90 *
        ' 1000 / 2 = 270000 ms, while without it 5 baits give 450000 ms; the largest count, 300,
        ' gives 27000000 ms, which fits in an Integer.
        If flgFishhook = True Then
            tmrFishing.Interval = (intFishing + IIf(intFishing Mod 2 = 1, 1, 0)) * intOnesTime * 1000 / 2  'Timer値設定（釣り回数×基本秒数の1000倍）(釣り針使用)
        Else
            tmrFishing.Interval = intFishing * intOnesTime * 1000  'Timer値設定（釣り回数×基本秒数の1000倍）(通常)
        End If
        ' The stopwatch and tmrFishing start back to back, so Interval minus ElapsedMilliseconds
        ' tracks the time until tmrFishing fires.
        swcFishing.Start()                  'Stopwatch実行
        tmrFishing.Start()                  'Timer実行
        My.Computer.Audio.Play(My.Resources.SoundFishingStart, AudioPlayMode.Background)
    End Sub
    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        ' Remaining time is read before the stopwatch is reset below, because Reset zeroes
        ' ElapsedMilliseconds. intRemaining is in hundredths of a second, so intRemaining / 100
        ' gives seconds.
        Dim intRemaining As Integer = CInt((tmrFishing.Interval - swcFishing.ElapsedMilliseconds) \ 10)
        ' With the hook: whole 90-second blocks left, plus one, doubled, so 250 s left gives (2 +
        ' 1) * 2 = 6.
        If flgFishhook = True Then
            intFishing = CInt(((intRemaining / 100) \ intOnesTime + 1) * 2)
        Else
            ' Without the hook a partly used block counts as a whole bait: 250 s left gives 2 + 1
            ' = 3, while exactly 180 s gives 2.
            If CInt(intRemaining / 100) Mod intOnesTime = 0 Then
                intFishing = CInt((intRemaining / 100) \ intOnesTime)
            Else
                intFishing = CInt((intRemaining / 100) \ intOnesTime + 1)
            End If
        End If
        ' After Stop, Reset zeroes the elapsed time and leaves IsRunning False, which puts every
        ' handler back in idle mode and empties the gauge; the new intFishing is used by the next
        ' Start, and intInput is not updated here.
        swcFishing.Stop()
        tmrFishing.Stop()
        swcFishing.Reset()
        btnStart.Enabled = True         '開始ボタン有効
        btnStop.Enabled = False          '停止ボタン停止
    End Sub
#End Region

#Region " PutDisp"
    '*****************************************
    '*　表示出力
    '*****************************************
    Private Sub PutDisp(ByVal intMillisecond As Integer)
        ' Bait count to show on lblInputBait.
        Dim intRes As Integer
        If swcFishing.IsRunning = True Then
            '釣り中の場合
            intRes = CInt((intMillisecond \ 1000) \ intOnesTime)
            If flgFishhook = True Then
                intRes = intRes * 2
            End If
        Else
            intRes = intFishing
            If flgFishhook = True Then
                ' Every idle caller passes the full no-hook duration, so the hook halves it here,
                ' rounding an odd count up first as btnStart_Click does: 5 baits show 270000 ms.
                intMillisecond = CInt((intMillisecond + IIf(intFishing Mod 2 = 1, 1000 * intOnesTime, 0)) / 2)
            End If
        End If
        Dim intHour, intMinute, intSecond As Integer
        Dim dtmFishing As Date
        ' While running, a partly used 90-second block adds one to the shown count: 250 s left
        ' gives 250 \ 90 = 2 with 70 s over, so 3. With the hook it adds two, as btnStop_Click
        ' counts it. When idle the entered count is shown as it is.
        If (intMillisecond \ 1000) Mod intOnesTime = 0 Or swcFishing.IsRunning = False Then
            lblInputBait.Text = "釣りエサ個数：" & intRes.ToString
        Else
            lblInputBait.Text = "釣りエサ個数：" & (intRes + IIf(flgFishhook = True, 2, 1)).ToString
        End If
        ' The expected end time is now plus the milliseconds left, shown as day of month and
        ' hour:minute.
        dtmFishing = Date.Now.AddMilliseconds(intMillisecond)
        lblEndDate.Text = "終了予定時刻：  " & Format(dtmFishing.Day, "00") & " 日 " & Format(dtmFishing.Hour, "00") & ":" & Format(dtmFishing.Minute, "00")
        ' Splits the time into hours, minutes, seconds and hundredths: 3723450 ms gives 3723 s, 62
        ' min and 1 h, then 45 hundredths, 3 s and 2 min, shown as 01:02:03:45.
        intSecond = intMillisecond \ 1000
        intMinute = intSecond \ 60
        intHour = intMinute \ 60
        ' The hundredths must be taken while intSecond still holds the total seconds, before it is
        ' cut down to the seconds within the minute.
        intMillisecond = (intMillisecond - intSecond * 1000) \ 10
        intSecond = intSecond - intMinute * 60
        intMinute = intMinute - intHour * 60
        lblTime.Text = "終了残り時間：  " & Format(intHour, "00") & ":" & Format(intMinute, "00") & ":" & Format(intSecond, "00") & ":" & Format(intMillisecond, "00")
    End Sub
#End Region

#Region " SettingFishhook"
    '*****************************************
    '*　釣り針
    '*****************************************
    Private Sub btnFishhook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFishhook.Click
        ' The mode is fixed for a run, since tmrFishing.Interval was already set from it.
        If swcFishing.IsRunning = True Then
            MsgBox("釣り中ですよん")
            Exit Sub
        End If
        flgFishhook = Not flgFishhook
        If flgFishhook = True Then
            btnFishhook.Image = bmpFishhook(2)
            lblTsuribari.Visible = True
        Else
            btnFishhook.Image = bmpFishhook(1)
            lblTsuribari.Visible = False
        End If
        ' Redisplays the idle time, which PutDisp halves when the hook is now on.
        PutDisp(intFishing * 1000 * intOnesTime)
        My.Computer.Audio.Play(My.Resources.SoundFishingHook, AudioPlayMode.Background)
    End Sub
#End Region

#Region " Context"

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        ' Show opens the About form without blocking this one.
        About.Show()
    End Sub

    Private Sub mnuOvertop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOvertop.Click
        ' Toggles always-on-top and keeps the menu check mark in step with it.
        Me.TopMost = Not Me.TopMost
        mnuOvertop.Checked = Me.TopMost
    End Sub

    Private Sub mnuClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClose.Click
        Me.Close()
    End Sub

#End Region
    '*****************************************
    '*　釣り終了
    '*****************************************
    Private Sub tmrFishing_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrFishing.Tick
        ' A Windows Forms Timer keeps firing at its interval, so it is stopped on the first tick,
        ' which marks the end of the run.
        tmrFishing.Stop()
        swcFishing.Stop()
        ' Reset leaves IsRunning False, so tmrDisp switches to the idle display and the gauge is
        ' drawn empty.
        swcFishing.Reset()
        ' The count goes to 0, so Start refuses until Enter sets a new count; intInput still holds
        ' the old digits.
        intFishing = 0
        btnStart.Enabled = True         '開始ボタン有効
        btnStop.Enabled = False          '停止ボタン停止
        'アラーム
        My.Computer.Audio.Play(My.Resources.SoundFishingAlarm, AudioPlayMode.Background)
    End Sub
End Class
