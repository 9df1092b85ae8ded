<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.lblImadoko1 = New System.Windows.Forms.Label
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuTopmost = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem
        Me.lblImadoko2 = New System.Windows.Forms.Label
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.llblImadoko = New System.Windows.Forms.LinkLabel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.brwMap = New System.Windows.Forms.WebBrowser
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblImadoko1
        '
        Me.lblImadoko1.AutoSize = True
        Me.lblImadoko1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lblImadoko1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblImadoko1.Location = New System.Drawing.Point(275, 68)
        Me.lblImadoko1.Name = "lblImadoko1"
        Me.lblImadoko1.Size = New System.Drawing.Size(211, 154)
        Me.lblImadoko1.TabIndex = 9
        Me.lblImadoko1.Text = resources.GetString("lblImadoko1.Text")
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAbout, Me.ToolStripSeparator1, Me.mnuTopmost, Me.mnuClose})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(192, 98)
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(191, 22)
        Me.mnuAbout.Text = "いまどこ？ブラウザについて"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(188, 6)
        '
        'mnuTopmost
        '
        Me.mnuTopmost.Name = "mnuTopmost"
        Me.mnuTopmost.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.mnuTopmost.Size = New System.Drawing.Size(191, 22)
        Me.mnuTopmost.Text = "常に最前面に！"
        '
        'mnuClose
        '
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mnuClose.Size = New System.Drawing.Size(191, 22)
        Me.mnuClose.Text = "終了"
        '
        'lblImadoko2
        '
        Me.lblImadoko2.AutoSize = True
        Me.lblImadoko2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lblImadoko2.Location = New System.Drawing.Point(277, 232)
        Me.lblImadoko2.Name = "lblImadoko2"
        Me.lblImadoko2.Size = New System.Drawing.Size(191, 12)
        Me.lblImadoko2.TabIndex = 12
        Me.lblImadoko2.Text = "ここにlocation値を入れてボタン押してね"
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(272, 247)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(100, 19)
        Me.txtSearch.TabIndex = 13
        '
        'btnSearch
        '
        Me.btnSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSearch.Location = New System.Drawing.Point(378, 247)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(100, 20)
        Me.btnSearch.TabIndex = 14
        Me.btnSearch.Text = "探しちゃうぞ！"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'llblImadoko
        '
        Me.llblImadoko.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.llblImadoko.Location = New System.Drawing.Point(313, 211)
        Me.llblImadoko.Name = "llblImadoko"
        Me.llblImadoko.Size = New System.Drawing.Size(33, 11)
        Me.llblImadoko.TabIndex = 16
        Me.llblImadoko.TabStop = True
        Me.llblImadoko.Text = "こちら"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.imadoko.My.Resources.Resources.imadoko_logo
        Me.PictureBox1.Location = New System.Drawing.Point(289, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(179, 56)
        Me.PictureBox1.TabIndex = 15
        Me.PictureBox1.TabStop = False
        '
        'brwMap
        '
        Me.brwMap.ContextMenuStrip = Me.ContextMenuStrip1
        Me.brwMap.Location = New System.Drawing.Point(12, 12)
        Me.brwMap.MinimumSize = New System.Drawing.Size(20, 20)
        Me.brwMap.Name = "brwMap"
        Me.brwMap.ScrollBarsEnabled = False
        Me.brwMap.Size = New System.Drawing.Size(256, 256)
        Me.brwMap.TabIndex = 5
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Bisque
        Me.ClientSize = New System.Drawing.Size(489, 281)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.llblImadoko)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.lblImadoko2)
        Me.Controls.Add(Me.lblImadoko1)
        Me.Controls.Add(Me.brwMap)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "いまどこ？ブラウザ"
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents brwMap As System.Windows.Forms.WebBrowser
    Friend WithEvents lblImadoko1 As System.Windows.Forms.Label
    Friend WithEvents lblImadoko2 As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents llblImadoko As System.Windows.Forms.LinkLabel
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTopmost As System.Windows.Forms.ToolStripMenuItem

End Class
