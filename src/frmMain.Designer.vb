<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ToolStripContainer = New System.Windows.Forms.ToolStripContainer
        Me.statusMain = New System.Windows.Forms.StatusStrip
        Me.panelMain = New System.Windows.Forms.Panel
        Me.splitMain = New System.Windows.Forms.SplitContainer
        Me.splitListBox = New System.Windows.Forms.SplitContainer
        Me.labTable = New System.Windows.Forms.Label
        Me.listbTable = New System.Windows.Forms.ListBox
        Me.labQuery = New System.Windows.Forms.Label
        Me.listbQuery = New System.Windows.Forms.ListBox
        Me.dgvAccessData = New System.Windows.Forms.DataGridView
        Me.btnConnectDB = New System.Windows.Forms.Button
        Me.txtConnectDB = New System.Windows.Forms.TextBox
        Me.labConnectDB = New System.Windows.Forms.Label
        Me.menuMain = New System.Windows.Forms.MenuStrip
        Me.menuMainFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mainMenuTool = New System.Windows.Forms.ToolStripMenuItem
        Me.mainMenuGetModule = New System.Windows.Forms.ToolStripMenuItem
        Me.toolMain = New System.Windows.Forms.ToolStrip
        Me.ofdAccessFile = New System.Windows.Forms.OpenFileDialog
        Me.menuMainFileExit = New System.Windows.Forms.ToolStripMenuItem
        Me.toolSetAccessFile = New System.Windows.Forms.ToolStripButton
        Me.toolMainConnectAccess = New System.Windows.Forms.ToolStripButton
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.menuMainEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.menuMainEditSearch = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripContainer.BottomToolStripPanel.SuspendLayout()
        Me.ToolStripContainer.ContentPanel.SuspendLayout()
        Me.ToolStripContainer.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer.SuspendLayout()
        Me.panelMain.SuspendLayout()
        Me.splitMain.Panel1.SuspendLayout()
        Me.splitMain.Panel2.SuspendLayout()
        Me.splitMain.SuspendLayout()
        Me.splitListBox.Panel1.SuspendLayout()
        Me.splitListBox.Panel2.SuspendLayout()
        Me.splitListBox.SuspendLayout()
        CType(Me.dgvAccessData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.menuMain.SuspendLayout()
        Me.toolMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripContainer
        '
        '
        'ToolStripContainer.BottomToolStripPanel
        '
        Me.ToolStripContainer.BottomToolStripPanel.Controls.Add(Me.statusMain)
        '
        'ToolStripContainer.ContentPanel
        '
        Me.ToolStripContainer.ContentPanel.Controls.Add(Me.panelMain)
        Me.ToolStripContainer.ContentPanel.Controls.Add(Me.btnConnectDB)
        Me.ToolStripContainer.ContentPanel.Controls.Add(Me.txtConnectDB)
        Me.ToolStripContainer.ContentPanel.Controls.Add(Me.labConnectDB)
        Me.ToolStripContainer.ContentPanel.Size = New System.Drawing.Size(679, 357)
        Me.ToolStripContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer.Name = "ToolStripContainer"
        Me.ToolStripContainer.Size = New System.Drawing.Size(679, 428)
        Me.ToolStripContainer.TabIndex = 0
        Me.ToolStripContainer.Text = "ToolStripContainer1"
        '
        'ToolStripContainer.TopToolStripPanel
        '
        Me.ToolStripContainer.TopToolStripPanel.Controls.Add(Me.menuMain)
        Me.ToolStripContainer.TopToolStripPanel.Controls.Add(Me.toolMain)
        Me.ToolStripContainer.TopToolStripPanel.AutoSize = False
        '
        'statusMain
        '
        Me.statusMain.Dock = System.Windows.Forms.DockStyle.None
        Me.statusMain.Location = New System.Drawing.Point(0, 0)
        Me.statusMain.Name = "statusMain"
        Me.statusMain.Size = New System.Drawing.Size(679, 22)
        Me.statusMain.TabIndex = 0
        '
        'panelMain
        '
        Me.panelMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelMain.Controls.Add(Me.splitMain)
        Me.panelMain.Location = New System.Drawing.Point(3, 33)
        Me.panelMain.Name = "panelMain"
        Me.panelMain.Size = New System.Drawing.Size(673, 321)
        Me.panelMain.TabIndex = 4
        '
        'splitMain
        '
        Me.splitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitMain.Location = New System.Drawing.Point(0, 0)
        Me.splitMain.Name = "splitMain"
        '
        'splitMain.Panel1
        '
        Me.splitMain.Panel1.Controls.Add(Me.splitListBox)
        '
        'splitMain.Panel2
        '
        Me.splitMain.Panel2.Controls.Add(Me.dgvAccessData)
        Me.splitMain.Size = New System.Drawing.Size(673, 321)
        Me.splitMain.SplitterDistance = 193
        Me.splitMain.TabIndex = 0
        '
        'splitListBox
        '
        Me.splitListBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitListBox.Location = New System.Drawing.Point(0, 0)
        Me.splitListBox.Name = "splitListBox"
        Me.splitListBox.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitListBox.Panel1
        '
        Me.splitListBox.Panel1.Controls.Add(Me.labTable)
        Me.splitListBox.Panel1.Controls.Add(Me.listbTable)
        '
        'splitListBox.Panel2
        '
        Me.splitListBox.Panel2.Controls.Add(Me.labQuery)
        Me.splitListBox.Panel2.Controls.Add(Me.listbQuery)
        Me.splitListBox.Size = New System.Drawing.Size(193, 321)
        Me.splitListBox.SplitterDistance = 160
        Me.splitListBox.TabIndex = 0
        '
        'labTable
        '
        Me.labTable.AutoSize = True
        Me.labTable.Location = New System.Drawing.Point(3, 7)
        Me.labTable.Name = "labTable"
        Me.labTable.Size = New System.Drawing.Size(67, 12)
        Me.labTable.TabIndex = 1
        Me.labTable.Text = "テーブル一覧"
        '
        'listbTable
        '
        Me.listbTable.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.listbTable.FormattingEnabled = True
        Me.listbTable.ItemHeight = 12
        Me.listbTable.Location = New System.Drawing.Point(3, 22)
        Me.listbTable.Name = "listbTable"
        Me.listbTable.Size = New System.Drawing.Size(187, 124)
        Me.listbTable.TabIndex = 0
        '
        'labQuery
        '
        Me.labQuery.AutoSize = True
        Me.labQuery.Location = New System.Drawing.Point(3, 5)
        Me.labQuery.Name = "labQuery"
        Me.labQuery.Size = New System.Drawing.Size(53, 12)
        Me.labQuery.TabIndex = 2
        Me.labQuery.Text = "クエリ一覧"
        '
        'listbQuery
        '
        Me.listbQuery.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.listbQuery.FormattingEnabled = True
        Me.listbQuery.ItemHeight = 12
        Me.listbQuery.Location = New System.Drawing.Point(3, 20)
        Me.listbQuery.Name = "listbQuery"
        Me.listbQuery.Size = New System.Drawing.Size(187, 136)
        Me.listbQuery.TabIndex = 1
        '
        'dgvAccessData
        '
        Me.dgvAccessData.AllowUserToAddRows = False
        Me.dgvAccessData.AllowUserToDeleteRows = False
        Me.dgvAccessData.AllowUserToOrderColumns = True
        Me.dgvAccessData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvAccessData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAccessData.Location = New System.Drawing.Point(3, 3)
        Me.dgvAccessData.Name = "dgvAccessData"
        Me.dgvAccessData.RowTemplate.Height = 21
        Me.dgvAccessData.Size = New System.Drawing.Size(470, 315)
        Me.dgvAccessData.TabIndex = 3
        '
        'btnConnectDB
        '
        Me.btnConnectDB.Location = New System.Drawing.Point(432, 6)
        Me.btnConnectDB.Name = "btnConnectDB"
        Me.btnConnectDB.Size = New System.Drawing.Size(27, 23)
        Me.btnConnectDB.TabIndex = 2
        Me.btnConnectDB.Text = "…"
        Me.btnConnectDB.UseVisualStyleBackColor = True
        '
        'txtConnectDB
        '
        Me.txtConnectDB.Location = New System.Drawing.Point(75, 8)
        Me.txtConnectDB.Name = "txtConnectDB"
        Me.txtConnectDB.ReadOnly = True
        Me.txtConnectDB.Size = New System.Drawing.Size(351, 19)
        Me.txtConnectDB.TabIndex = 1
        '
        'labConnectDB
        '
        Me.labConnectDB.AutoSize = True
        Me.labConnectDB.Location = New System.Drawing.Point(6, 11)
        Me.labConnectDB.Name = "labConnectDB"
        Me.labConnectDB.Size = New System.Drawing.Size(63, 12)
        Me.labConnectDB.TabIndex = 0
        Me.labConnectDB.Text = "参照ファイル"
        '
        'menuMain
        '
        Me.menuMain.Dock = System.Windows.Forms.DockStyle.None
        Me.menuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuMainFile, Me.menuMainEdit, Me.mainMenuTool, Me.ToolStripMenuItem1})
        Me.menuMain.Location = New System.Drawing.Point(0, 0)
        Me.menuMain.Name = "menuMain"
        Me.menuMain.Size = New System.Drawing.Size(679, 24)
        Me.menuMain.TabIndex = 0
        Me.menuMain.Text = "MenuStrip1"
        '
        'menuMainFile
        '
        Me.menuMainFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuMainFileExit})
        Me.menuMainFile.Name = "menuMainFile"
        Me.menuMainFile.Size = New System.Drawing.Size(66, 20)
        Me.menuMainFile.Text = "ファイル(&F)"
        '
        'mainMenuTool
        '
        Me.mainMenuTool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mainMenuGetModule})
        Me.mainMenuTool.Name = "mainMenuTool"
        Me.mainMenuTool.Size = New System.Drawing.Size(61, 20)
        Me.mainMenuTool.Text = "ツール(&T)"
        Me.mainMenuTool.Visible = False
        '
        'mainMenuGetModule
        '
        Me.mainMenuGetModule.Name = "mainMenuGetModule"
        Me.mainMenuGetModule.Size = New System.Drawing.Size(151, 22)
        Me.mainMenuGetModule.Text = "モジュールの取得"
        '
        'toolMain
        '
        Me.toolMain.Dock = System.Windows.Forms.DockStyle.None
        Me.toolMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolSetAccessFile, Me.toolMainConnectAccess})
        Me.toolMain.Location = New System.Drawing.Point(3, 24)
        Me.toolMain.Name = "toolMain"
        Me.toolMain.Size = New System.Drawing.Size(58, 25)
        Me.toolMain.TabIndex = 1
        '
        'ofdAccessFile
        '
        Me.ofdAccessFile.Filter = "Accessファイル（*.mdb、*.accdb）|*.mdb;*.accdb"
        Me.ofdAccessFile.InitialDirectory = "D:\"
        Me.ofdAccessFile.Title = "Accessファイルを選択してください。"
        '
        'menuMainFileExit
        '
        Me.menuMainFileExit.Image = My.Resources.Resources.close
        Me.menuMainFileExit.Name = "menuMainFileExit"
        Me.menuMainFileExit.Size = New System.Drawing.Size(188, 22)
        Me.menuMainFileExit.Text = "アプリケーションの終了(&X)"
        '
        'toolSetAccessFile
        '
        Me.toolSetAccessFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolSetAccessFile.Image = My.Resources.Resources.access2003
        Me.toolSetAccessFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolSetAccessFile.Name = "toolSetAccessFile"
        Me.toolSetAccessFile.Size = New System.Drawing.Size(23, 22)
        Me.toolSetAccessFile.Text = "接続するAccessファイルを設定する"
        '
        'toolMainConnectAccess
        '
        Me.toolMainConnectAccess.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolMainConnectAccess.Image = My.Resources.Resources.reload
        Me.toolMainConnectAccess.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolMainConnectAccess.Name = "toolMainConnectAccess"
        Me.toolMainConnectAccess.Size = New System.Drawing.Size(23, 22)
        Me.toolMainConnectAccess.Text = "Accessファイルに再接続し、テーブル・クエリの一覧を最新の状態に更新する"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(12, 20)
        '
        'menuMainEdit
        '
        Me.menuMainEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuMainEditSearch})
        Me.menuMainEdit.Name = "menuMainEdit"
        Me.menuMainEdit.Size = New System.Drawing.Size(56, 20)
        Me.menuMainEdit.Text = "編集(&E)"
        '
        'menuMainEditSearch
        '
        Me.menuMainEditSearch.Name = "menuMainEditSearch"
        Me.menuMainEditSearch.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.menuMainEditSearch.Size = New System.Drawing.Size(152, 22)
        Me.menuMainEditSearch.Text = "検索(&F)"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(679, 428)
        Me.Controls.Add(Me.ToolStripContainer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.menuMain
        Me.Name = "frmMain"
        Me.Text = "AccessTableViewer"
        Me.ToolStripContainer.BottomToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer.BottomToolStripPanel.PerformLayout()
        Me.ToolStripContainer.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer.ContentPanel.PerformLayout()
        Me.ToolStripContainer.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer.ResumeLayout(False)
        Me.ToolStripContainer.PerformLayout()
        Me.panelMain.ResumeLayout(False)
        Me.splitMain.Panel1.ResumeLayout(False)
        Me.splitMain.Panel2.ResumeLayout(False)
        Me.splitMain.ResumeLayout(False)
        Me.splitListBox.Panel1.ResumeLayout(False)
        Me.splitListBox.Panel1.PerformLayout()
        Me.splitListBox.Panel2.ResumeLayout(False)
        Me.splitListBox.Panel2.PerformLayout()
        Me.splitListBox.ResumeLayout(False)
        CType(Me.dgvAccessData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.menuMain.ResumeLayout(False)
        Me.menuMain.PerformLayout()
        Me.toolMain.ResumeLayout(False)
        Me.toolMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolStripContainer As System.Windows.Forms.ToolStripContainer
    Friend WithEvents menuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents statusMain As System.Windows.Forms.StatusStrip
    Friend WithEvents toolMain As System.Windows.Forms.ToolStrip
    Friend WithEvents labConnectDB As System.Windows.Forms.Label
    Friend WithEvents txtConnectDB As System.Windows.Forms.TextBox
    Friend WithEvents dgvAccessData As System.Windows.Forms.DataGridView
    Friend WithEvents btnConnectDB As System.Windows.Forms.Button
    Friend WithEvents ofdAccessFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents panelMain As System.Windows.Forms.Panel
    Friend WithEvents splitMain As System.Windows.Forms.SplitContainer
    Friend WithEvents splitListBox As System.Windows.Forms.SplitContainer
    Friend WithEvents listbTable As System.Windows.Forms.ListBox
    Friend WithEvents listbQuery As System.Windows.Forms.ListBox
    Friend WithEvents labTable As System.Windows.Forms.Label
    Friend WithEvents labQuery As System.Windows.Forms.Label
    Friend WithEvents toolMainConnectAccess As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuMainFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMainFileExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolSetAccessFile As System.Windows.Forms.ToolStripButton
    Friend WithEvents mainMenuTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainMenuGetModule As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMainEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuMainEditSearch As System.Windows.Forms.ToolStripMenuItem

End Class
