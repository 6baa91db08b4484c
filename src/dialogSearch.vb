' Searches one column of the main form's grid for a typed string, either as a prefix or anywhere
' in the text, moving down or up from a chosen start row. The button and the Enter key both work
' out the start row from the radio buttons and then call SearcText. SearcText scans the rows and
' hands the first hit to SelectResultCell. SelectResultCell selects and scrolls to that row and
' stores it in frmMain.intSearchRow, which the third radio option reads to resume next to it. The
' column list is filled when the dialog is shown, so its index matches the grid's column index.
Imports System.Text.RegularExpressions

Public Class dialogSearch
    Public Sub SearcText(ByVal S_intStartNum As Integer, ByVal S_strOrder As String)
        '検索を開始する行番号  S_intStartNum
        '検索する方向         S_strOrder
        Dim i As Integer
        Dim strSearchWord As String
        Dim boolFind As Boolean

        strSearchWord = Me.txtSearchText.Text
        boolFind = False
        ' An empty search word ends the search silently, without showing the not-found message.
        If strSearchWord.Length = 0 Then
            Exit Sub
        End If

        ' Only the exact text "下" scans toward higher row indexes, and any other direction text
        ' scans toward row 0. Likewise, only "前方一致" gives a prefix match, and any other condition
        ' text gives a contains match.
        If S_strOrder = "下" Then
            If Me.cmbSearchCond.Text = "前方一致" Then
                ' A start at or past the row count runs no iterations, so boolFind stays False and
                ' the message appears. For example, a last hit on the final row of 10 rows gives a
                ' start of 10.
                For i = S_intStartNum To frmMain.dgvAccessData.Rows.Count - 1
                    ' Regex.Escape makes characters such as . or * match literally, and the ^
                    ' anchor requires the word to sit at the start of the cell text.
                    If Regex.IsMatch(frmMain.dgvAccessData.Rows(i).Cells(Me.cmbCol.SelectedIndex).Value.ToString, "^" & Regex.Escape(strSearchWord)) Then
                        '選択
                        Me.SelectResultCell(i)
                        boolFind = True
                        Exit For
                    End If
                Next
            Else
                For i = S_intStartNum To frmMain.dgvAccessData.Rows.Count - 1
                    ' InStr returns a 1-based position, or 0 when the word is absent, so > 0 means
                    ' the cell contains it.
                    If InStr(frmMain.dgvAccessData.Rows(i).Cells(Me.cmbCol.SelectedIndex).Value.ToString, txtSearchText.Text) > 0 Then
                        '選択
                        Me.SelectResultCell(i)
                        boolFind = True
                        Exit For
                    End If
                Next
            End If
        Else
            If Me.cmbSearchCond.Text = "前方一致" Then
                ' A start of -1, from resuming upward after a hit on row 0, runs no iterations and
                ' reports not found.
                For i = S_intStartNum To 0 Step -1
                    If Regex.IsMatch(frmMain.dgvAccessData.Rows(i).Cells(Me.cmbCol.SelectedIndex).Value.ToString, "^" & Regex.Escape(strSearchWord)) Then
                        '選択
                        Me.SelectResultCell(i)
                        boolFind = True
                        Exit For
                    End If
                Next
            Else
                For i = S_intStartNum To 0 Step -1
                    If InStr(frmMain.dgvAccessData.Rows(i).Cells(Me.cmbCol.SelectedIndex).Value.ToString, txtSearchText.Text) > 0 Then
                        '選択
                        Me.SelectResultCell(i)
                        boolFind = True
                        Exit For
                    End If
                Next
            End If
        End If

        If boolFind = False Then
            MsgBox("検索文字列が見つかりませんでした。" & vbCrLf & vbCrLf & "文字列や検索方向などを確認して、再度実行してください。", MsgBoxStyle.OkOnly, frmMain.strMsgTitle)
        End If
    End Sub

    Public Sub SelectResultCell(ByVal S_intRow As Integer)
        '結果を選択する
        frmMain.dgvAccessData.ClearSelection()
        ' The search column index is reused here, so the selected cell is the one that matched.
        frmMain.dgvAccessData.Rows(S_intRow).Cells(Me.cmbCol.SelectedIndex).Selected = True
        '結果が見えるようにする
        frmMain.dgvAccessData.FirstDisplayedScrollingRowIndex = S_intRow
        '次の検索開始行を設定する
        frmMain.intSearchRow = S_intRow
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        Dim strOrder As String
        Dim intStartRow As Integer

        strOrder = Me.cmbSearchOrder.Text
        ' The start row is 0 by default or for the first option, and the current row itself for
        ' the second. For the third it is one past the last hit in the search direction: a last
        ' hit of 5 gives 6 for "下" and 4 otherwise.
        intStartRow = 0

        If Me.rbSearchCond01.Checked Then
            'すべての行を検索対象
            intStartRow = 0
        End If
        If Me.rbSearchCond02.Checked Then
            'アクティブ行を検索対象
            If frmMain.dgvAccessData.CurrentRow IsNot Nothing Then intStartRow = frmMain.dgvAccessData.CurrentRow.Index
        End If
        If Me.rbSearchCond03.Checked Then
            '前回検索で選択された次の行
            '検索方向が下の場合
            If strOrder = "下" Then
                '前回の結果　+1
                intStartRow = frmMain.intSearchRow + 1
            Else
                '前回の結果　-1
                intStartRow = frmMain.intSearchRow - 1
            End If
        End If
        Call SearcText(intStartRow, strOrder)
        Exit Sub
    End Sub

    Private Sub txtSearchText_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearchText.KeyDown
        '検索する文字にてキーダウン
        If e.KeyCode = Keys.Enter Then
            '検索実施
            Dim strOrder As String
            Dim intStartRow As Integer

            ' Pressing Enter in the search box repeats the button's start-row logic, and other
            ' keys do nothing.
            strOrder = Me.cmbSearchOrder.Text
            intStartRow = 0

            If Me.rbSearchCond01.Checked Then
                'すべての行を検索対象
                intStartRow = 0
            End If
            If Me.rbSearchCond02.Checked Then
                'アクティブ行を検索対象
                If frmMain.dgvAccessData.CurrentRow IsNot Nothing Then intStartRow = frmMain.dgvAccessData.CurrentRow.Index
            End If
            If Me.rbSearchCond03.Checked Then
                '前回検索で選択された次の行
                '検索方向が下の場合
                If strOrder = "下" Then
                    '前回の結果　+1
                    intStartRow = frmMain.intSearchRow + 1
                Else
                    '前回の結果　-1
                    intStartRow = frmMain.intSearchRow - 1
                End If
            End If
            Call SearcText(intStartRow, strOrder)
        End If

    End Sub

    Private Sub dialogSearch_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        Dim i As Integer
        ' The list is cleared first, so showing the dialog again does not duplicate the column
        ' names.
        Me.cmbCol.Items.Clear()
        ' With no columns, the list stays empty and no column is preselected.
        If frmMain.dgvAccessData.Columns.Count > 0 Then
            For i = 0 To frmMain.dgvAccessData.Columns.Count - 1
                Me.cmbCol.Items.Add(frmMain.dgvAccessData.Columns(i).Name.ToString)
            Next
            'とりあえず１列目を選択に設定
            Me.cmbCol.Text = frmMain.dgvAccessData.Columns(0).Name.ToString
        End If

    End Sub
End Class
