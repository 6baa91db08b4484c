<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialogSearch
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
        Me.cmbCol = New System.Windows.Forms.ComboBox
        Me.labCol = New System.Windows.Forms.Label
        Me.labSearchText = New System.Windows.Forms.Label
        Me.txtSearchText = New System.Windows.Forms.TextBox
        Me.btnSearch = New System.Windows.Forms.Button
        Me.gbSearchCond = New System.Windows.Forms.GroupBox
        Me.rbSearchCond03 = New System.Windows.Forms.RadioButton
        Me.rbSearchCond02 = New System.Windows.Forms.RadioButton
        Me.rbSearchCond01 = New System.Windows.Forms.RadioButton
        Me.labSearchOrder = New System.Windows.Forms.Label
        Me.cmbSearchOrder = New System.Windows.Forms.ComboBox
        Me.labSearchCond = New System.Windows.Forms.Label
        Me.cmbSearchCond = New System.Windows.Forms.ComboBox
        Me.gbSearchCond.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbCol
        '
        Me.cmbCol.FormattingEnabled = True
        Me.cmbCol.Location = New System.Drawing.Point(86, 12)
        Me.cmbCol.Name = "cmbCol"
        Me.cmbCol.Size = New System.Drawing.Size(153, 20)
        Me.cmbCol.TabIndex = 0
        '
        'labCol
        '
        Me.labCol.AutoSize = True
        Me.labCol.Location = New System.Drawing.Point(12, 15)
        Me.labCol.Name = "labCol"
        Me.labCol.Size = New System.Drawing.Size(60, 12)
        Me.labCol.TabIndex = 1
        Me.labCol.Text = "検索する列"
        '
        'labSearchText
        '
        Me.labSearchText.AutoSize = True
        Me.labSearchText.Location = New System.Drawing.Point(12, 43)
        Me.labSearchText.Name = "labSearchText"
        Me.labSearchText.Size = New System.Drawing.Size(72, 12)
        Me.labSearchText.TabIndex = 2
        Me.labSearchText.Text = "検索する文字"
        '
        'txtSearchText
        '
        Me.txtSearchText.Location = New System.Drawing.Point(86, 40)
        Me.txtSearchText.Name = "txtSearchText"
        Me.txtSearchText.Size = New System.Drawing.Size(153, 19)
        Me.txtSearchText.TabIndex = 3
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(176, 159)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(70, 23)
        Me.btnSearch.TabIndex = 4
        Me.btnSearch.Text = "検索"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'gbSearchCond
        '
        Me.gbSearchCond.Controls.Add(Me.rbSearchCond03)
        Me.gbSearchCond.Controls.Add(Me.rbSearchCond02)
        Me.gbSearchCond.Controls.Add(Me.rbSearchCond01)
        Me.gbSearchCond.Location = New System.Drawing.Point(7, 65)
        Me.gbSearchCond.Name = "gbSearchCond"
        Me.gbSearchCond.Size = New System.Drawing.Size(241, 76)
        Me.gbSearchCond.TabIndex = 5
        Me.gbSearchCond.TabStop = False
        Me.gbSearchCond.Text = "検索開始位置"
        '
        'rbSearchCond03
        '
        Me.rbSearchCond03.AutoSize = True
        Me.rbSearchCond03.Location = New System.Drawing.Point(6, 54)
        Me.rbSearchCond03.Name = "rbSearchCond03"
        Me.rbSearchCond03.Size = New System.Drawing.Size(233, 16)
        Me.rbSearchCond03.TabIndex = 2
        Me.rbSearchCond03.Text = "前回の検索結果で表示した次の行から検索"
        Me.rbSearchCond03.UseVisualStyleBackColor = True
        '
        'rbSearchCond02
        '
        Me.rbSearchCond02.AutoSize = True
        Me.rbSearchCond02.Location = New System.Drawing.Point(6, 36)
        Me.rbSearchCond02.Name = "rbSearchCond02"
        Me.rbSearchCond02.Size = New System.Drawing.Size(162, 16)
        Me.rbSearchCond02.TabIndex = 1
        Me.rbSearchCond02.TabStop = True
        Me.rbSearchCond02.Text = "現在選択している行から検索"
        Me.rbSearchCond02.UseVisualStyleBackColor = True
        '
        'rbSearchCond01
        '
        Me.rbSearchCond01.AutoSize = True
        Me.rbSearchCond01.Checked = True
        Me.rbSearchCond01.Location = New System.Drawing.Point(6, 18)
        Me.rbSearchCond01.Name = "rbSearchCond01"
        Me.rbSearchCond01.Size = New System.Drawing.Size(89, 16)
        Me.rbSearchCond01.TabIndex = 0
        Me.rbSearchCond01.TabStop = True
        Me.rbSearchCond01.Text = "先頭から検索"
        Me.rbSearchCond01.UseVisualStyleBackColor = True
        '
        'labSearchOrder
        '
        Me.labSearchOrder.AutoSize = True
        Me.labSearchOrder.Location = New System.Drawing.Point(12, 152)
        Me.labSearchOrder.Name = "labSearchOrder"
        Me.labSearchOrder.Size = New System.Drawing.Size(72, 12)
        Me.labSearchOrder.TabIndex = 6
        Me.labSearchOrder.Text = "検索する方向"
        '
        'cmbSearchOrder
        '
        Me.cmbSearchOrder.FormattingEnabled = True
        Me.cmbSearchOrder.Items.AddRange(New Object() {"上", "下"})
        Me.cmbSearchOrder.Location = New System.Drawing.Point(86, 149)
        Me.cmbSearchOrder.Name = "cmbSearchOrder"
        Me.cmbSearchOrder.Size = New System.Drawing.Size(56, 20)
        Me.cmbSearchOrder.TabIndex = 7
        Me.cmbSearchOrder.Text = "下"
        '
        'labSearchCond
        '
        Me.labSearchCond.AutoSize = True
        Me.labSearchCond.Location = New System.Drawing.Point(12, 177)
        Me.labSearchCond.Name = "labSearchCond"
        Me.labSearchCond.Size = New System.Drawing.Size(53, 12)
        Me.labSearchCond.TabIndex = 8
        Me.labSearchCond.Text = "検索条件"
        '
        'cmbSearchCond
        '
        Me.cmbSearchCond.FormattingEnabled = True
        Me.cmbSearchCond.Items.AddRange(New Object() {"部分一致", "前方一致"})
        Me.cmbSearchCond.Location = New System.Drawing.Point(86, 174)
        Me.cmbSearchCond.Name = "cmbSearchCond"
        Me.cmbSearchCond.Size = New System.Drawing.Size(77, 20)
        Me.cmbSearchCond.TabIndex = 9
        Me.cmbSearchCond.Text = "部分一致"
        '
        'dialogSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(255, 201)
        Me.Controls.Add(Me.cmbSearchCond)
        Me.Controls.Add(Me.labSearchCond)
        Me.Controls.Add(Me.cmbSearchOrder)
        Me.Controls.Add(Me.labSearchOrder)
        Me.Controls.Add(Me.gbSearchCond)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.txtSearchText)
        Me.Controls.Add(Me.labSearchText)
        Me.Controls.Add(Me.labCol)
        Me.Controls.Add(Me.cmbCol)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dialogSearch"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "検索"
        Me.gbSearchCond.ResumeLayout(False)
        Me.gbSearchCond.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbCol As System.Windows.Forms.ComboBox
    Friend WithEvents labCol As System.Windows.Forms.Label
    Friend WithEvents labSearchText As System.Windows.Forms.Label
    Friend WithEvents txtSearchText As System.Windows.Forms.TextBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents gbSearchCond As System.Windows.Forms.GroupBox
    Friend WithEvents rbSearchCond02 As System.Windows.Forms.RadioButton
    Friend WithEvents rbSearchCond01 As System.Windows.Forms.RadioButton
    Friend WithEvents rbSearchCond03 As System.Windows.Forms.RadioButton
    Friend WithEvents labSearchOrder As System.Windows.Forms.Label
    Friend WithEvents cmbSearchOrder As System.Windows.Forms.ComboBox
    Friend WithEvents labSearchCond As System.Windows.Forms.Label
    Friend WithEvents cmbSearchCond As System.Windows.Forms.ComboBox
End Class
