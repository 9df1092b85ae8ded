Imports System.Reflection
Imports Xunit

''' <summary>
''' Drives a shown form the way a user does: clicks, keys and menu items go through the
''' controls' own On... methods, so the form's Handles clauses take them.
''' </summary>
Module Driver
    Private Const BindAll As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance

    Public Function Member(ByVal obj As Object, ByVal strName As String) As Object
        Dim prop As PropertyInfo = obj.GetType().GetProperty(strName, BindAll)
        If prop IsNot Nothing Then Return prop.GetValue(obj, Nothing)
        Return obj.GetType().GetField(strName, BindAll).GetValue(obj)
    End Function

    Public Function CallPrivate(ByVal obj As Object, ByVal strName As String, ByVal ParamArray args() As Object) As Object
        Try
            Return obj.GetType().GetMethod(strName, BindAll).Invoke(obj, args)
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    Public Sub Raise(ByVal target As Object, ByVal strEvent As String, ByVal e As EventArgs)
        CallPrivate(target, "On" & strEvent, e)
    End Sub

    ''' <summary>
    ''' Creates a form of the given type and shows it, as the program's start does.
    ''' </summary>
    Public Function Shown(Of T As {Form, New})() As T
        Dim frmNew As New T()
        frmNew.Show()
        frmNew.Activate()
        Return frmNew
    End Function

    Public Function Find(ByVal frm As Form, ByVal strControl As String) As Control
        Return frm.Controls.Find(strControl, True)(0)
    End Function

    Public Function Text(ByVal frm As Form, ByVal strControl As String) As String
        Return Find(frm, strControl).Text
    End Function

    Public Sub Click(ByVal frm As Form, ByVal strControl As String)
        Raise(Find(frm, strControl), "Click", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' A press and release of the left button at a point of the client area; the form reads
    ''' the point from the cursor, so the cursor goes there first.
    ''' </summary>
    Public Sub MouseDownAt(ByVal frm As Form, ByVal intX As Integer, ByVal intY As Integer)
        Cursor.Position = frm.PointToScreen(New Point(intX, intY))
        Raise(frm, "MouseDown", New MouseEventArgs(MouseButtons.Left, 1, intX, intY, 0))
        Raise(frm, "MouseUp", New MouseEventArgs(MouseButtons.Left, 1, intX, intY, 0))
    End Sub

    Public Sub ClickAt(ByVal frm As Form, ByVal intX As Integer, ByVal intY As Integer)
        Cursor.Position = frm.PointToScreen(New Point(intX, intY))
        Raise(frm, "Click", EventArgs.Empty)
    End Sub

    Public Sub PressKeys(ByVal frm As Form, ByVal ParamArray keyPresses() As Keys)
        For Each key As Keys In keyPresses
            Raise(frm, "KeyDown", New KeyEventArgs(key))
            Raise(frm, "KeyUp", New KeyEventArgs(key))
        Next
    End Sub

    Public Sub ClickMenu(ByVal frm As Form, ByVal strText As String)
        For Each item As ToolStripItem In frm.ContextMenuStrip.Items
            If item.Text = strText Then item.PerformClick()
        Next
    End Sub

    ''' <summary>
    ''' Lets the form's timers run until the condition holds or the time is up.
    ''' </summary>
    Public Function PumpUntil(ByVal condition As Func(Of Boolean), ByVal intMilliseconds As Integer) As Boolean
        Dim swcWait As Stopwatch = Stopwatch.StartNew()
        While swcWait.ElapsedMilliseconds < intMilliseconds
            Application.DoEvents()
            If condition() Then Return True
            Threading.Thread.Sleep(10)
        End While
        Return False
    End Function

    ''' <summary>
    ''' The colour that the screen shows at a point of the form's client area.
    ''' </summary>
    Public Function Pixel(ByVal frm As Form, ByVal intX As Integer, ByVal intY As Integer) As Color
        Application.DoEvents()
        Using bmp As New Bitmap(1, 1)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.CopyFromScreen(frm.PointToScreen(New Point(intX, intY)), Point.Empty, New Size(1, 1))
            End Using
            Return Color.FromArgb(bmp.GetPixel(0, 0).ToArgb())
        End Using
    End Function

    Public Function OpenForm(ByVal strName As String) As Form
        For Each frmOpen As Form In Application.OpenForms
            If frmOpen.GetType().Name = strName Then Return frmOpen
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Runs an action that opens a modal MsgBox, closes the box once it is up and returns its
    ''' message; Nothing when no box came up.
    ''' </summary>
    Public Function AnswerMsgBox(ByVal action As Action) As String
        Dim strMessage As String = Nothing
        Dim tmrWatch As New Timer() With {.Interval = 100}
        AddHandler tmrWatch.Tick, Sub()
                                      Dim frmBox As Form = OpenForm("MessageBoxForm")
                                      If frmBox Is Nothing Then Exit Sub
                                      tmrWatch.Stop()
                                      strMessage = CStr(Member(frmBox, "msgbox_text"))
                                      frmBox.Close()
                                  End Sub
        tmrWatch.Start()
        Try
            action()
        Finally
            tmrWatch.Dispose()
        End Try
        Return strMessage
    End Function

    ''' <summary>
    ''' Checks the About box that a menu click opened, then closes it with its OK button.
    ''' </summary>
    Public Sub CheckAbout(ByVal strTitle As String)
        Dim frmAbout As Form = OpenForm("About")
        Assert.NotNull(frmAbout)
        Assert.Equal(strTitle & "について", frmAbout.Text)
        Assert.Equal(strTitle, Text(frmAbout, "lblTitle"))
        Assert.Equal("バージョン 1.0.0.0", Text(frmAbout, "lblVersion"))
        CType(Find(frmAbout, "btnOK"), Button).PerformClick()
        Assert.True(frmAbout.IsDisposed)
    End Sub

    ''' <summary>
    ''' 常に最前面に！ turns TopMost and its check mark on, and a second click turns both off.
    ''' </summary>
    Public Sub CheckTopMost(ByVal frm As Form)
        Dim mnuTop As ToolStripMenuItem = CType(frm.ContextMenuStrip.Items(2), ToolStripMenuItem)
        Assert.Equal("常に最前面に！", mnuTop.Text)
        mnuTop.PerformClick()
        Assert.True(frm.TopMost)
        Assert.True(mnuTop.Checked)
        mnuTop.PerformClick()
        Assert.False(frm.TopMost)
        Assert.False(mnuTop.Checked)
    End Sub
End Module
