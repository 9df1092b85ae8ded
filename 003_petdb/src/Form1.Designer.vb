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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Label1 = New System.Windows.Forms.Label
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuOvertop = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem
        Me.lstPetFrom = New System.Windows.Forms.ListBox
        Me.lstPetTo = New System.Windows.Forms.ListBox
        Me.lblPetNow = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.pnlSuccess = New System.Windows.Forms.Panel
        Me.webSuccess = New System.Windows.Forms.WebBrowser
        Me.pnlScroll = New System.Windows.Forms.Panel
        Me.webScroll = New System.Windows.Forms.WebBrowser
        Me.pnlStatus = New System.Windows.Forms.Panel
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.grdCapacity = New System.Windows.Forms.DataGridView
        Me.grdStatus = New System.Windows.Forms.DataGridView
        Me.pnlDemandItem = New System.Windows.Forms.Panel
        Me.grdDemandItem = New System.Windows.Forms.DataGridView
        Me.pnlHint = New System.Windows.Forms.Panel
        Me.lblHint = New System.Windows.Forms.Label
        Me.ContextMenuStrip1.SuspendLayout()
        Me.pnlSuccess.SuspendLayout()
        Me.pnlScroll.SuspendLayout()
        Me.pnlStatus.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.grdCapacity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDemandItem.SuspendLayout()
        CType(Me.grdDemandItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlHint.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Label1.ForeColor = System.Drawing.Color.BlueViolet
        Me.Label1.Location = New System.Drawing.Point(10, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(358, 12)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "このウィンドウは、見やすいように、自由に引き伸ばしたり出来ますよ！"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAbout, Me.ToolStripSeparator1, Me.mnuOvertop, Me.mnuClose})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(195, 76)
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(194, 22)
        Me.mnuAbout.Text = "ペットデータベースについて"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(191, 6)
        '
        'mnuOvertop
        '
        Me.mnuOvertop.Name = "mnuOvertop"
        Me.mnuOvertop.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.mnuOvertop.Size = New System.Drawing.Size(194, 22)
        Me.mnuOvertop.Text = "常に最前面に！"
        '
        'mnuClose
        '
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mnuClose.Size = New System.Drawing.Size(194, 22)
        Me.mnuClose.Text = "終了"
        '
        'lstPetFrom
        '
        Me.lstPetFrom.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lstPetFrom.FormattingEnabled = True
        Me.lstPetFrom.ItemHeight = 12
        Me.lstPetFrom.Location = New System.Drawing.Point(12, 27)
        Me.lstPetFrom.Name = "lstPetFrom"
        Me.lstPetFrom.Size = New System.Drawing.Size(119, 52)
        Me.lstPetFrom.TabIndex = 30
        '
        'lstPetTo
        '
        Me.lstPetTo.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lstPetTo.FormattingEnabled = True
        Me.lstPetTo.ItemHeight = 12
        Me.lstPetTo.Location = New System.Drawing.Point(397, 27)
        Me.lstPetTo.Name = "lstPetTo"
        Me.lstPetTo.Size = New System.Drawing.Size(119, 52)
        Me.lstPetTo.TabIndex = 31
        '
        'lblPetNow
        '
        Me.lblPetNow.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPetNow.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lblPetNow.Location = New System.Drawing.Point(209, 50)
        Me.lblPetNow.Name = "lblPetNow"
        Me.lblPetNow.Size = New System.Drawing.Size(100, 15)
        Me.lblPetNow.TabIndex = 32
        Me.lblPetNow.Text = "Label2"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Label4.Location = New System.Drawing.Point(134, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(263, 12)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "Before                   Now                         After"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Label2.Location = New System.Drawing.Point(156, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 12)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "→"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Label3.Location = New System.Drawing.Point(338, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "→"
        '
        'pnlSuccess
        '
        Me.pnlSuccess.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSuccess.Controls.Add(Me.webSuccess)
        Me.pnlSuccess.Location = New System.Drawing.Point(13, 106)
        Me.pnlSuccess.Name = "pnlSuccess"
        Me.pnlSuccess.Size = New System.Drawing.Size(504, 294)
        Me.pnlSuccess.TabIndex = 40
        Me.pnlSuccess.Visible = False
        '
        'webSuccess
        '
        Me.webSuccess.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webSuccess.Location = New System.Drawing.Point(0, 0)
        Me.webSuccess.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webSuccess.Name = "webSuccess"
        Me.webSuccess.Size = New System.Drawing.Size(504, 294)
        Me.webSuccess.TabIndex = 0
        '
        'pnlScroll
        '
        Me.pnlScroll.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlScroll.Controls.Add(Me.webScroll)
        Me.pnlScroll.Location = New System.Drawing.Point(13, 106)
        Me.pnlScroll.Name = "pnlScroll"
        Me.pnlScroll.Size = New System.Drawing.Size(504, 294)
        Me.pnlScroll.TabIndex = 39
        Me.pnlScroll.Visible = False
        '
        'webScroll
        '
        Me.webScroll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webScroll.Location = New System.Drawing.Point(0, 0)
        Me.webScroll.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webScroll.Name = "webScroll"
        Me.webScroll.Size = New System.Drawing.Size(504, 294)
        Me.webScroll.TabIndex = 0
        '
        'pnlStatus
        '
        Me.pnlStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlStatus.Controls.Add(Me.SplitContainer1)
        Me.pnlStatus.Location = New System.Drawing.Point(13, 106)
        Me.pnlStatus.Name = "pnlStatus"
        Me.pnlStatus.Size = New System.Drawing.Size(504, 294)
        Me.pnlStatus.TabIndex = 38
        Me.pnlStatus.Visible = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.grdCapacity)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.grdStatus)
        Me.SplitContainer1.Size = New System.Drawing.Size(504, 294)
        Me.SplitContainer1.SplitterDistance = 83
        Me.SplitContainer1.TabIndex = 24
        '
        'grdCapacity
        '
        Me.grdCapacity.AllowUserToAddRows = False
        Me.grdCapacity.AllowUserToDeleteRows = False
        Me.grdCapacity.AllowUserToResizeRows = False
        Me.grdCapacity.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.grdCapacity.BackgroundColor = System.Drawing.Color.LavenderBlush
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.PeachPuff
        DataGridViewCellStyle3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdCapacity.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grdCapacity.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdCapacity.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdCapacity.EnableHeadersVisualStyles = False
        Me.grdCapacity.GridColor = System.Drawing.Color.MediumOrchid
        Me.grdCapacity.Location = New System.Drawing.Point(0, 0)
        Me.grdCapacity.Margin = New System.Windows.Forms.Padding(0)
        Me.grdCapacity.Name = "grdCapacity"
        Me.grdCapacity.ReadOnly = True
        Me.grdCapacity.RowHeadersVisible = False
        Me.grdCapacity.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdCapacity.RowTemplate.Height = 21
        Me.grdCapacity.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grdCapacity.ShowCellErrors = False
        Me.grdCapacity.ShowEditingIcon = False
        Me.grdCapacity.ShowRowErrors = False
        Me.grdCapacity.Size = New System.Drawing.Size(504, 83)
        Me.grdCapacity.TabIndex = 1
        '
        'grdStatus
        '
        Me.grdStatus.AllowUserToAddRows = False
        Me.grdStatus.AllowUserToDeleteRows = False
        Me.grdStatus.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.grdStatus.BackgroundColor = System.Drawing.Color.LavenderBlush
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.PeachPuff
        DataGridViewCellStyle4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdStatus.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdStatus.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdStatus.EnableHeadersVisualStyles = False
        Me.grdStatus.GridColor = System.Drawing.Color.MediumOrchid
        Me.grdStatus.Location = New System.Drawing.Point(0, 0)
        Me.grdStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.grdStatus.Name = "grdStatus"
        Me.grdStatus.ReadOnly = True
        Me.grdStatus.RowHeadersVisible = False
        Me.grdStatus.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdStatus.RowTemplate.Height = 21
        Me.grdStatus.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grdStatus.ShowCellErrors = False
        Me.grdStatus.ShowRowErrors = False
        Me.grdStatus.Size = New System.Drawing.Size(504, 207)
        Me.grdStatus.TabIndex = 0
        '
        'pnlDemandItem
        '
        Me.pnlDemandItem.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlDemandItem.Controls.Add(Me.grdDemandItem)
        Me.pnlDemandItem.Location = New System.Drawing.Point(13, 106)
        Me.pnlDemandItem.Name = "pnlDemandItem"
        Me.pnlDemandItem.Size = New System.Drawing.Size(504, 294)
        Me.pnlDemandItem.TabIndex = 37
        Me.pnlDemandItem.Visible = False
        '
        'grdDemandItem
        '
        Me.grdDemandItem.AllowUserToAddRows = False
        Me.grdDemandItem.AllowUserToDeleteRows = False
        Me.grdDemandItem.AllowUserToResizeColumns = False
        Me.grdDemandItem.AllowUserToResizeRows = False
        Me.grdDemandItem.BackgroundColor = System.Drawing.Color.LavenderBlush
        Me.grdDemandItem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDemandItem.ColumnHeadersVisible = False
        Me.grdDemandItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdDemandItem.EnableHeadersVisualStyles = False
        Me.grdDemandItem.GridColor = System.Drawing.Color.MediumOrchid
        Me.grdDemandItem.Location = New System.Drawing.Point(0, 0)
        Me.grdDemandItem.Margin = New System.Windows.Forms.Padding(0)
        Me.grdDemandItem.Name = "grdDemandItem"
        Me.grdDemandItem.ReadOnly = True
        Me.grdDemandItem.RowHeadersVisible = False
        Me.grdDemandItem.RowTemplate.Height = 21
        Me.grdDemandItem.ShowCellErrors = False
        Me.grdDemandItem.ShowEditingIcon = False
        Me.grdDemandItem.ShowRowErrors = False
        Me.grdDemandItem.Size = New System.Drawing.Size(504, 294)
        Me.grdDemandItem.TabIndex = 23
        '
        'pnlHint
        '
        Me.pnlHint.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlHint.Controls.Add(Me.lblHint)
        Me.pnlHint.Location = New System.Drawing.Point(13, 106)
        Me.pnlHint.Name = "pnlHint"
        Me.pnlHint.Size = New System.Drawing.Size(504, 294)
        Me.pnlHint.TabIndex = 36
        Me.pnlHint.Visible = False
        '
        'lblHint
        '
        Me.lblHint.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHint.BackColor = System.Drawing.Color.LavenderBlush
        Me.lblHint.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHint.Location = New System.Drawing.Point(0, 0)
        Me.lblHint.Name = "lblHint"
        Me.lblHint.Size = New System.Drawing.Size(504, 294)
        Me.lblHint.TabIndex = 21
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Pink
        Me.ClientSize = New System.Drawing.Size(530, 417)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.pnlSuccess)
        Me.Controls.Add(Me.pnlScroll)
        Me.Controls.Add(Me.pnlStatus)
        Me.Controls.Add(Me.pnlDemandItem)
        Me.Controls.Add(Me.pnlHint)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblPetNow)
        Me.Controls.Add(Me.lstPetTo)
        Me.Controls.Add(Me.lstPetFrom)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ペットデータベース"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.pnlSuccess.ResumeLayout(False)
        Me.pnlScroll.ResumeLayout(False)
        Me.pnlStatus.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.grdCapacity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDemandItem.ResumeLayout(False)
        CType(Me.grdDemandItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlHint.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstPetFrom As System.Windows.Forms.ListBox
    Friend WithEvents lstPetTo As System.Windows.Forms.ListBox
    Friend WithEvents lblPetNow As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuOvertop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlSuccess As System.Windows.Forms.Panel
    Friend WithEvents webSuccess As System.Windows.Forms.WebBrowser
    Friend WithEvents pnlScroll As System.Windows.Forms.Panel
    Friend WithEvents webScroll As System.Windows.Forms.WebBrowser
    Friend WithEvents pnlStatus As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents grdCapacity As System.Windows.Forms.DataGridView
    Friend WithEvents grdStatus As System.Windows.Forms.DataGridView
    Friend WithEvents pnlDemandItem As System.Windows.Forms.Panel
    Friend WithEvents grdDemandItem As System.Windows.Forms.DataGridView
    Friend WithEvents pnlHint As System.Windows.Forms.Panel
    Friend WithEvents lblHint As System.Windows.Forms.Label
End Class
