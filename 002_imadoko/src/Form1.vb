''' <summary>
''' Main window that builds a map URL from typed map number and coordinates for the embedded
''' browser, opens a search page in the default browser, toggles always-on-top and plays a closing
''' sound on disposal.
''' </summary>
Public Class Form1

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim searchVals As String = txtSearch.Text
        ' Splitting on single spaces means a double space yields an empty part, so "5 12  7" puts
        ' an empty value in y.
        Dim vals() As String = searchVals.Split(" "c)
        If vals.Length < 3 Then
            Dim len As Integer = vals.Length
            ' Upper bound 3 gives four slots; for "5 12", len is 2 and slots 2 and 3 become "0",
            ' so y=0, while empty text leaves mapno blank with x and y "0".
            ReDim Preserve vals(3)
            For ncnt As Integer = len To 3
                vals(ncnt) = "0"
            Next
        End If
        ' Parts beyond the third are ignored, and values go into the query unencoded.
        brwMap.Url = New Uri("http://maps.example/sealclockserch/index.php?mapno=" & vals(0) & "&x=" & vals(1) & "&y=" & vals(2))
    End Sub

    Private Sub llblImadoko_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblImadoko.LinkClicked
        llblImadoko.LinkVisited = True
        System.Diagnostics.Process.Start("http://maps.example/seagle/search/?Page=map")
    End Sub

    Private Sub Imadoko_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' The program ends once the form is disposed, so disposal waits for the sound to finish.
        My.Computer.Audio.Play(My.Resources.close, AudioPlayMode.WaitToComplete)
    End Sub

    Private Sub mnuTopmost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTopmost.Click
        ' 常に最前面にする/しないの設定を切り替えます。
        Me.TopMost = Not Me.TopMost
        'メニューの状態を更新します。
        mnuTopmost.Checked = Me.TopMost
    End Sub

    Private Sub mnuClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClose.Click
        ' アプリケーションを終了するようにフォームに指示します。
        Me.Close()
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        ' アプリケーションの「アバウト」ダイアログボックスを表示します。
        My.Forms.About.Show()
    End Sub

End Class
