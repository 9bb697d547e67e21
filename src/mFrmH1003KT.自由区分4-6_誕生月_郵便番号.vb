' Event handlers on the form mFrmH1003KT keep pairs of From (F) and To (T) inputs in step for the
' 自由区分4-6, 誕生月 and 郵便番号 rows, each configured by one gudt項目Data entry (20, 21, 22, 8 and 1). On
' LostFocus, text boxes fill empty input with the entry's initial value and show a name looked up
' by code in a label. The To box also rejects a From value above the To value and shows a message
' through CntFP. Enter on a From box arms gblnFromTo; the next From LostFocus consumes it to copy
' the value into the To box, then clears it. gblnChk_Cancel is passed from one LostFocus handler
' to the next, combo boxes widen while open and write the chosen row into the text box and label,
' and the 売上部門 button opens a department selection dialog.
Option Strict On

Partial Public Class mFrmH1003KT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Arms the From-to-To copy only when entry 20 has mintCopyFlag 1, the key is Enter, and the
    ''' text is non-empty and nonzero under Val. For example "0" or "abc" leave gblnFromTo as it
    ''' was; the From LostFocus handlers below read it and always reset it.
    ''' </summary>
    Private Sub txt自由区分4F_KeyDown(sender As Object, e As KeyEventArgs) Handles txt自由区分4F.KeyDown
        If (gudt項目Data(20).mintCopyFlag = 1) Then
            If (e.KeyCode = Keys.Enter) AndAlso (txt自由区分4F.Text <> vbNullString) Then
                If Val(txt自由区分4F.Text) <> 0 Then
                    gblnFromTo = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A click on the row label calls subタグ処理 only while entry 20's mintToTxtFlag is not 1.
    ''' </summary>
    Private Sub lbl自由区分4_MouseClick(sender As Object, e As MouseEventArgs) Handles lbl自由区分4.MouseClick
        If (gudt項目Data(20).mintToTxtFlag <> 1) Then
            Call subタグ処理()
        End If
    End Sub

    ''' <summary>
    ''' While the list is open the combo is 146 wide from mintPosX + 152, so its right edge is at
    ''' 152 + 146 = 298, next to the collapsed 20-wide button at +277 (277 + 20 = 297); it appears
    ''' to grow leftward.
    ''' </summary>
    Private Sub cbo自由区分4F_DropDown(sender As Object, e As EventArgs) Handles cbo自由区分4F.DropDown
        'クリックした時、コンボボックスの大きさを変える
        cbo自由区分4F.SetBounds(gudt項目Data(20).mintPosX + 152, gudt項目Data(20).mintPosY, 146, 20)
        cbo自由区分4F.MaxDropDownItems = 10
    End Sub

    ''' <summary>
    ''' Restores the collapsed 20x20 bounds, repaints, and moves focus on to the To text box of the
    ''' same row.
    ''' </summary>
    Private Sub cbo自由区分4F_DropDownClosed(sender As Object, e As EventArgs) Handles cbo自由区分4F.DropDownClosed
        'フォーカスが外れた時、コンボボックスの大きさをもとに戻す
        cbo自由区分4F.SetBounds(gudt項目Data(20).mintPosX + 277, gudt項目Data(20).mintPosY, 20, 20)
        cbo自由区分4F.Refresh()
        txt自由区分4T.Focus()
    End Sub

    ''' <summary>
    ''' Same widening for the To combo: 320 + 146 = 466 matches the collapsed button at 445 + 20 =
    ''' 465.
    ''' </summary>
    Private Sub cbo自由区分4T_DropDown(sender As Object, e As EventArgs) Handles cbo自由区分4T.DropDown
        'クリックした時、コンボボックスの大きさを変える
        cbo自由区分4T.SetBounds(gudt項目Data(20).mintPosX + 320, gudt項目Data(20).mintPosY, 146, 20)
        cbo自由区分4T.MaxDropDownItems = 10
    End Sub

    ''' <summary>
    ''' Focus first goes to the To text box, then SelectNextControl moves forward to the next tab
    ''' stop, including nested controls and wrapping at the end.
    ''' </summary>
    Private Sub cbo自由区分4T_DropDownClosed(sender As Object, e As EventArgs) Handles cbo自由区分4T.DropDownClosed
        'フォーカスが外れた時、コンボボックスの大きさをもとに戻す
        cbo自由区分4T.SetBounds(gudt項目Data(20).mintPosX + 445, gudt項目Data(20).mintPosY, 20, 20)
        cbo自由区分4T.Refresh()
        txt自由区分4T.Focus()
        SelectNextControl(ActiveControl, True, True, True, True)
    End Sub

    Private Sub cbo自由区分4F_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cbo自由区分4F.SelectionChangeCommitted
        ' The row is taken by position, so the combo items must be in the same order as the rows
        ' of gdtbFree4.
        Dim datrow As DataRow = gdtbFree4.Rows(cbo自由区分4F.SelectedIndex)
        ' "####0" writes the code with no leading zeros, e.g. 42 gives "42" and 0 gives "0".
        txt自由区分4F.Text = Format(CInt(datrow.Item("CD")), "####0")
        lbl自由区分4F.Text = fncFree4_Nm_Get(CInt(datrow.Item("CD")))
        '選択された値を複写
        If (gudt項目Data(20).mintCopyFlag = 1) Then
            txt自由区分4T.Text = txt自由区分4F.Text
            lbl自由区分4T.Text = lbl自由区分4F.Text
        End If
    End Sub

    ''' <summary>
    ''' A To-side choice writes only the To text and label; the From side is never touched.
    ''' </summary>
    Private Sub cbo自由区分4T_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cbo自由区分4T.SelectionChangeCommitted
        Dim datrow As DataRow = gdtbFree4.Rows(cbo自由区分4T.SelectedIndex)
        txt自由区分4T.Text = Format(CInt(datrow.Item("CD")), "####0")
        lbl自由区分4T.Text = fncFree4_Nm_Get(CInt(datrow.Item("CD")))
    End Sub

    ''' <summary>
    ''' Returns the NM column of the gdtbFree5 row whose primary key equals intCd. It returns
    ''' Nothing when entry 21's mintFlag is not 1 or no row matches; Rows.Find requires the table to
    ''' have a primary key.
    ''' </summary>
    Public Function fncFree5_Nm_Get(intCd As Integer) As String
        Dim key(0) As Object
        Dim datrow As DataRow
        fncFree5_Nm_Get = Nothing
        If gudt項目Data(21).mintFlag = 1 Then
            key(0) = intCd
            datrow = gdtbFree5.Rows.Find(key)
            If datrow Is Nothing Then
                Exit Function
            End If
            fncFree5_Nm_Get = datrow.Item("NM").ToString
        End If
    End Function

    Private Sub txt自由区分5F_DoubleClick(sender As Object, e As EventArgs) Handles txt自由区分5F.DoubleClick
        Call subタグ処理()
    End Sub

    ''' <summary>
    ''' Order matters: gblnERR_On is reset, the current ActiveControl is stored in gconCONTROL, then
    ''' all checks are skipped when gblnChk_Cancel or this box's NnsErrValue is True.
    ''' </summary>
    Private Sub txt自由区分5F_LostFocus(sender As Object, e As EventArgs) Handles txt自由区分5F.LostFocus
        Dim intCd As Integer

        gblnERR_On = False

        gconCONTROL = ActiveControl

        'ﾌｫｰｶｽがあったか判定
        If Not ((gblnChk_Cancel) Or txt自由区分5F.NnsErrValue = True) Then

            ' Empty input is replaced by entry 21's mlngInitFrom and flagged through gblnERR_On,
            ' so the CInt below always has text to convert.
            If txt自由区分5F.Text = vbNullString Then
                txt自由区分5F.Text = CStr(gudt項目Data(21).mlngInitFrom)
                gblnERR_On = True
            End If

            ''コントロールの値をグローバルデータへ格納
            intCd = CInt(txt自由区分5F.Text)
            '値取得
            lbl自由区分5F.Text = fncFree5_Nm_Get(intCd)

            '複写する場合
            If gblnFromTo = True Then
                ' The copy runs only when the Enter handler armed gblnFromTo; both the code and
                ' its looked-up name are carried across.
                txt自由区分5T.Text = txt自由区分5F.Text
                lbl自由区分5T.Text = lbl自由区分5F.Text
            End If
        End If

        ' Cleared even when the checks were skipped, so an armed copy never carries over to a
        ' later From box.
        gblnFromTo = False
        ' Hands this box's NnsErrValue to the next LostFocus handler, which skips its checks when
        ' it is True.
        gblnChk_Cancel = txt自由区分5F.NnsErrValue

    End Sub

    Private Sub txt自由区分5T_DoubleClick(sender As Object, e As EventArgs) Handles txt自由区分5T.DoubleClick
        Call subタグ処理()
    End Sub

    ''' <summary>
    ''' Mirrors the From handler but ends with a range check against the From box.
    ''' </summary>
    Private Sub txt自由区分5T_LostFocus(sender As Object, e As EventArgs) Handles txt自由区分5T.LostFocus
        Dim intCd As Integer

        gblnERR_On = False

        gconCONTROL = ActiveControl

        'ﾌｫｰｶｽがあったか判定
        If Not ((gblnChk_Cancel) Or txt自由区分5T.NnsErrValue = True) Then

            ' An empty To takes mlngInitTo, and focus is pulled back to the To box.
            If txt自由区分5T.Text = vbNullString Then
                txt自由区分5T.Text = CStr(gudt項目Data(21).mlngInitTo)
                txt自由区分5T.Focus()
                gblnERR_On = True
            End If

            ' Compares as integers. From 30 with To 12 fails: message (16,16) is copied into
            ' CntFP.mcntFPstrMsg when FncGET_MSG returns True, shown with cntsubFP_Disp(5), focus
            ' returns to To and gblnERR_On is set. From 12 with To 12 passes.
            If CInt(txt自由区分5F.Text) > CInt(txt自由区分5T.Text) Then
                '入力エラーメッセージセット
                With gobjCommDB
                    If .FncGET_MSG(16, 16) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If

                    CntFP.cntsubFP_Disp(5)

                    txt自由区分5T.Focus()
                    gblnERR_On = True
                End With
            Else
                ''コントロールの値をグローバルデータへ格納
                intCd = CInt(txt自由区分5T.Text)

                '値取得
                lbl自由区分5T.Text = fncFree5_Nm_Get(intCd)

                ' On a valid range the message is cleared and redisplayed so any earlier error
                ' disappears. The To label is refreshed only on this branch, so a rejected To
                ' keeps its former name.
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
                gblnERR_On = False
            End If
        End If

        ' Like the From handler, passes this box's NnsErrValue on to the next LostFocus handler.
        gblnChk_Cancel = txt自由区分5T.NnsErrValue

    End Sub

    ''' <summary>
    ''' Same Enter-key arming as row 4, governed by entry 21's copy flag.
    ''' </summary>
    Private Sub txt自由区分5F_KeyDown(sender As Object, e As KeyEventArgs) Handles txt自由区分5F.KeyDown
        If (gudt項目Data(21).mintCopyFlag = 1) Then
            If (e.KeyCode = Keys.Enter) AndAlso (txt自由区分5F.Text <> vbNullString) Then
                If Val(txt自由区分5F.Text) <> 0 Then
                    gblnFromTo = True
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Calls subタグ処理 only while entry 21's mintToTxtFlag is not 1.
    ''' </summary>
    Private Sub lbl自由区分5_MouseClick(sender As Object, e As MouseEventArgs) Handles lbl自由区分5.MouseClick
        If (gudt項目Data(21).mintToTxtFlag <> 1) Then
            Call subタグ処理()
        End If
    End Sub

    ''' <summary>
    ''' Same widening geometry as row 4, positioned from entry 21.
    ''' </summary>
    Private Sub cbo自由区分5F_DropDown(sender As Object, e As EventArgs) Handles cbo自由区分5F.DropDown
        'クリックした時、コンボボックスの大きさを変える
        cbo自由区分5F.SetBounds(gudt項目Data(21).mintPosX + 152, gudt項目Data(21).mintPosY, 146, 20)
        cbo自由区分5F.MaxDropDownItems = 10
    End Sub

    ''' <summary>
    ''' Collapses to the 20-wide button at +277 and focuses the To text box.
    ''' </summary>
    Private Sub cbo自由区分5F_DropDownClosed(sender As Object, e As EventArgs) Handles cbo自由区分5F.DropDownClosed
        'フォーカスが外れた時、コンボボックスの大きさをもとに戻す
        cbo自由区分5F.SetBounds(gudt項目Data(21).mintPosX + 277, gudt項目Data(21).mintPosY, 20, 20)
        cbo自由区分5F.Refresh()
        txt自由区分5T.Focus()
    End Sub

    Private Sub cbo自由区分5T_DropDown(sender As Object, e As EventArgs) Handles cbo自由区分5T.DropDown
        'クリックした時、コンボボックスの大きさを変える
        cbo自由区分5T.SetBounds(gudt項目Data(21).mintPosX + 320, gudt項目Data(21).mintPosY, 146, 20)
        cbo自由区分5T.MaxDropDownItems = 10
    End Sub

    ''' <summary>
    ''' Collapses at +445, then moves past the To text box to the next tab stop.
    ''' </summary>
    Private Sub cbo自由区分5T_DropDownClosed(sender As Object, e As EventArgs) Handles cbo自由区分5T.DropDownClosed
        'フォーカスが外れた時、コンボボックスの大きさをもとに戻す
        cbo自由区分5T.SetBounds(gudt項目Data(21).mintPosX + 445, gudt項目Data(21).mintPosY, 20, 20)
        cbo自由区分5T.Refresh()
        txt自由区分5T.Focus()
        SelectNextControl(ActiveControl, True, True, True, True)
    End Sub

    ''' <summary>
    ''' Row taken from gdtbFree5 by combo position; the code and name are copied to To when entry 21
    ''' has copy flag 1.
    ''' </summary>
    Private Sub cbo自由区分5F_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cbo自由区分5F.SelectionChangeCommitted
        Dim datrow As DataRow = gdtbFree5.Rows(cbo自由区分5F.SelectedIndex)
        txt自由区分5F.Text = Format(CInt(datrow.Item("CD")), "####0")
        lbl自由区分5F.Text = fncFree5_Nm_Get(CInt(datrow.Item("CD")))
        '選択された値を複写
        If (gudt項目Data(21).mintCopyFlag = 1) Then
            txt自由区分5T.Text = txt自由区分5F.Text
            lbl自由区分5T.Text = lbl自由区分5F.Text
        End If
    End Sub

    ''' <summary>
    ''' Writes only the To fields for row 5.
    ''' </summary>
    Private Sub cbo自由区分5T_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cbo自由区分5T.SelectionChangeCommitted
        Dim datrow As DataRow = gdtbFree5.Rows(cbo自由区分5T.SelectedIndex)
        txt自由区分5T.Text = Format(CInt(datrow.Item("CD")), "####0")
        lbl自由区分5T.Text = fncFree5_Nm_Get(CInt(datrow.Item("CD")))
    End Sub

    ''' <summary>
    ''' Same lookup as fncFree5_Nm_Get but against gdtbFree6, enabled by entry 22's mintFlag;
    ''' Nothing when disabled or not found.
    ''' </summary>
    Public Function fncFree6_Nm_Get(intCd As Integer) As String
        Dim key(0) As Object
        Dim datrow As DataRow
        fncFree6_Nm_Get = Nothing
        If gudt項目Data(22).mintFlag = 1 Then
            key(0) = intCd
            datrow = gdtbFree6.Rows.Find(key)
            If datrow Is Nothing Then
                Exit Function
            End If
            fncFree6_Nm_Get = datrow.Item("NM").ToString
        End If
    End Function

    Private Sub txt自由区分6F_DoubleClick(sender As Object, e As EventArgs) Handles txt自由区分6F.DoubleClick
        Call subタグ処理()
    End Sub

    ''' <summary>
    ''' Same flow as the row 5 From handler, using entry 22 and gdtbFree6.
    ''' </summary>
    Private Sub txt自由区分6F_LostFocus(sender As Object, e As EventArgs) Handles txt自由区分6F.LostFocus
        Dim intCd As Integer

        gblnERR_On = False

        gconCONTROL = ActiveControl

        'ﾌｫｰｶｽがあったか判定
        If Not ((gblnChk_Cancel) Or txt自由区分6F.NnsErrValue = True) Then

            ' Empty input takes entry 22's mlngInitFrom and sets gblnERR_On.
            If txt自由区分6F.Text = vbNullString Then
                txt自由区分6F.Text = CStr(gudt項目Data(22).mlngInitFrom)
                gblnERR_On = True
            End If

            ''コントロールの値をグローバルデータへ格納
            intCd = CInt(txt自由区分6F.Text)
            '値取得
            lbl自由区分6F.Text = fncFree6_Nm_Get(intCd)

            '複写する場合
            If gblnFromTo = True Then
                txt自由区分6T.Text = txt自由区分6F.Text
                lbl自由区分6T.Text = lbl自由区分6F.Text
            End If
        End If

        gblnFromTo = False
        gblnChk_Cancel = txt自由区分6F.NnsErrValue

    End Sub

    Private Sub txt自由区分6T_DoubleClick(sender As Object, e As EventArgs) Handles txt自由区分6T.DoubleClick
        Call subタグ処理()
    End Sub

    ''' <summary>
    ''' Same range check as row 5: a From above To shows message (16,16) and refocuses To.
    ''' </summary>
    Private Sub txt自由区分6T_LostFocus(sender As Object, e As EventArgs) Handles txt自由区分6T.LostFocus
        Dim intCd As Integer

        gblnERR_On = False

        gconCONTROL = ActiveControl

        'ﾌｫｰｶｽがあったか判定
        If Not ((gblnChk_Cancel) Or txt自由区分6T.NnsErrValue = True) Then

            If txt自由区分6T.Text = vbNullString Then
                txt自由区分6T.Text = CStr(gudt項目Data(22).mlngInitTo)
                txt自由区分6T.Focus()
                gblnERR_On = True
            End If

            ' For example From 5 with To 3 fails, while From 3 with To 5 passes and refreshes the
            ' To label.
            If CInt(txt自由区分6F.Text) > CInt(txt自由区分6T.Text) Then
                '入力エラーメッセージセット
                With gobjCommDB
                    If .FncGET_MSG(16, 16) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If

                    CntFP.cntsubFP_Disp(5)

                    txt自由区分6T.Focus()
                    gblnERR_On = True
                End With
            Else
                ''コントロールの値をグローバルデータへ格納
                intCd = CInt(txt自由区分6T.Text)

                '値取得
                lbl自由区分6T.Text = fncFree6_Nm_Get(intCd)

                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
                gblnERR_On = False
            End If
        End If

        gblnChk_Cancel = txt自由区分6T.NnsErrValue

    End Sub

    ''' <summary>
    ''' Arms gblnFromTo for row 6 under entry 22's copy flag.
    ''' </summary>
    Private Sub txt自由区分6F_KeyDown(sender As Object, e As KeyEventArgs) Handles txt自由区分6F.KeyDown
        If (gudt項目Data(22).mintCopyFlag = 1) Then
            If (e.KeyCode = Keys.Enter) AndAlso (txt自由区分6F.Text <> vbNullString) Then
                If Val(txt自由区分6F.Text) <> 0 Then
                    gblnFromTo = True
                End If
            End If
        End If
    End Sub


    Private Sub lbl自由区分6_MouseClick(sender As Object, e As MouseEventArgs) Handles lbl自由区分6.MouseClick
        If (gudt項目Data(22).mintToTxtFlag <> 1) Then
            Call subタグ処理()
        End If
    End Sub

    ''' <summary>
    ''' Row 6 combos reuse the same offsets 152/277 and 320/445 from entry 22's position.
    ''' </summary>
    Private Sub cbo自由区分6F_DropDown(sender As Object, e As EventArgs) Handles cbo自由区分6F.DropDown
        'クリックした時、コンボボックスの大きさを変える
        cbo自由区分6F.SetBounds(gudt項目Data(22).mintPosX + 152, gudt項目Data(22).mintPosY, 146, 20)
        cbo自由区分6F.MaxDropDownItems = 10
    End Sub

    Private Sub cbo自由区分6F_DropDownClosed(sender As Object, e As EventArgs) Handles cbo自由区分6F.DropDownClosed
        'フォーカスが外れた時、コンボボックスの大きさをもとに戻す
        cbo自由区分6F.SetBounds(gudt項目Data(22).mintPosX + 277, gudt項目Data(22).mintPosY, 20, 20)
        cbo自由区分6F.Refresh()
        txt自由区分6T.Focus()
    End Sub

    Private Sub cbo自由区分6T_DropDown(sender As Object, e As EventArgs) Handles cbo自由区分6T.DropDown
        'クリックした時、コンボボックスの大きさを変える
        cbo自由区分6T.SetBounds(gudt項目Data(22).mintPosX + 320, gudt項目Data(22).mintPosY, 146, 20)
        cbo自由区分6T.MaxDropDownItems = 10
    End Sub

    Private Sub cbo自由区分6T_DropDownClosed(sender As Object, e As EventArgs) Handles cbo自由区分6T.DropDownClosed
        'フォーカスが外れた時、コンボボックスの大きさをもとに戻す
        cbo自由区分6T.SetBounds(gudt項目Data(22).mintPosX + 445, gudt項目Data(22).mintPosY, 20, 20)
        cbo自由区分6T.Refresh()
        txt自由区分6T.Focus()
        SelectNextControl(ActiveControl, True, True, True, True)
    End Sub

    ''' <summary>
    ''' Row taken from gdtbFree6 by combo position, with the same copy rule under entry 22.
    ''' </summary>
    Private Sub cbo自由区分6F_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cbo自由区分6F.SelectionChangeCommitted
        Dim datrow As DataRow = gdtbFree6.Rows(cbo自由区分6F.SelectedIndex)
        txt自由区分6F.Text = Format(CInt(datrow.Item("CD")), "####0")
        lbl自由区分6F.Text = fncFree6_Nm_Get(CInt(datrow.Item("CD")))
        '選択された値を複写
        If (gudt項目Data(22).mintCopyFlag = 1) Then
            txt自由区分6T.Text = txt自由区分6F.Text
            lbl自由区分6T.Text = lbl自由区分6F.Text
        End If
    End Sub

    Private Sub cbo自由区分6T_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cbo自由区分6T.SelectionChangeCommitted
        Dim datrow As DataRow = gdtbFree6.Rows(cbo自由区分6T.SelectedIndex)
        txt自由区分6T.Text = Format(CInt(datrow.Item("CD")), "####0")
        lbl自由区分6T.Text = fncFree6_Nm_Get(CInt(datrow.Item("CD")))
    End Sub

    Private Sub txt誕生月F_DoubleClick(sender As Object, e As EventArgs) Handles txt誕生月F.DoubleClick
        Call subタグ処理()
    End Sub

    ''' <summary>
    ''' Birth-month From handler: there is no name lookup, only defaulting and copying.
    ''' </summary>
    Private Sub txt誕生月F_LostFocus(sender As Object, e As EventArgs) Handles txt誕生月F.LostFocus
        gblnERR_On = False

        gconCONTROL = ActiveControl

        'ﾌｫｰｶｽがあったか判定
        If Not ((gblnChk_Cancel) Or txt誕生月F.NnsErrValue = True) Then

            ' Empty input takes entry 8's mlngInitFrom.
            If txt誕生月F.Text = vbNullString Then
                txt誕生月F.Text = CStr(gudt項目Data(8).mlngInitFrom)
                gblnERR_On = True
            End If
            '複写する場合
            If gblnFromTo = True Then
                ' Only the text is copied, since this row has no name label.
                txt誕生月T.Text = txt誕生月F.Text
            End If
        End If
        ' Reset unconditionally, as in the other From handlers.
        gblnFromTo = False

        gblnChk_Cancel = txt誕生月F.NnsErrValue

    End Sub

    Private Sub txt誕生月T_DoubleClick(sender As Object, e As EventArgs) Handles txt誕生月T.DoubleClick
        Call subタグ処理()
    End Sub

    ''' <summary>
    ''' Birth-month To handler: defaults to mlngInitTo when empty, then checks the range.
    ''' </summary>
    Private Sub txt誕生月T_LostFocus(sender As Object, e As EventArgs) Handles txt誕生月T.LostFocus
        gblnERR_On = False

        gconCONTROL = ActiveControl

        'ﾌｫｰｶｽがあったか判定
        If Not ((gblnChk_Cancel) Or txt誕生月T.NnsErrValue = True) Then

            If txt誕生月T.Text = vbNullString Then
                txt誕生月T.Text = CStr(gudt項目Data(8).mlngInitTo)
                txt誕生月T.Focus()
                gblnERR_On = True
            End If
            ' For example From 11 with To 3 fails with message (16,16) and refocuses To; any From
            ' not above To clears the message.
            If CInt(txt誕生月F.Text) > CInt(txt誕生月T.Text) Then
                '入力エラーメッセージセット
                With gobjCommDB
                    If .FncGET_MSG(16, 16) = True Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If

                    'ERR表示
                    CntFP.cntsubFP_Disp(5)

                    txt誕生月T.Focus()
                    gblnERR_On = True
                End With
            Else
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
                gblnERR_On = False
            End If
        End If

        gblnChk_Cancel = txt誕生月T.NnsErrValue

    End Sub

    ''' <summary>
    ''' Arms gblnFromTo under entry 8's copy flag.
    ''' </summary>
    Private Sub txt誕生月F_KeyDown(sender As Object, e As KeyEventArgs) Handles txt誕生月F.KeyDown
        If (gudt項目Data(8).mintCopyFlag = 1) Then
            If (e.KeyCode = Keys.Enter) AndAlso (txt誕生月F.Text <> vbNullString) Then
                If Val(txt誕生月F.Text) <> 0 Then
                    gblnFromTo = True
                End If
            End If
        End If
    End Sub


    Private Sub lbl誕生月_MouseClick(sender As Object, e As MouseEventArgs) Handles lbl誕生月.MouseClick
        If (gudt項目Data(8).mintToTxtFlag <> 1) Then
            Call subタグ処理()
        End If
    End Sub

    Private Sub btn売上部門_Click(sender As Object, e As EventArgs) Handles btn売上部門.Click
        Call Sub部門自由選択()
    End Sub

    ''' <summary>
    ''' Runs only when entry 25's mintFlag is 10 or 11, and passes that value to the dialog as
    ''' mint部門選択.
    ''' </summary>
    Public Sub Sub部門自由選択()

        If (gudt項目Data(25).mintFlag = 10) Or (gudt項目Data(25).mintFlag = 11) Then
            Dim i As Integer
            Dim strCode As String
            Dim strName As String

            With gFrm部門選択
                .gobjcommDB = gobjCommDB
                .mint部門選択 = gudt項目Data(25).mintFlag
                ' Strips "*" and ":" from the button caption, e.g. "*売上部門:" becomes "売上部門".
                .mstr名称 = Replace(Replace(btn売上部門.Text, "*", ""), ":", "")
                .mintGroup_S = 0
                ' The group range is fixed at 0 to 99999; the department range comes from entry
                ' 25's initial From and To values.
                .mintGroup_E = 99999
                .mintBumon_S = CInt(gudt項目Data(25).mlngInitFrom)
                .mintBumon_E = CInt(gudt項目Data(25).mlngInitTo)
                ' All settings are placed on gFrm部門選択 before the modal ShowDialog, and results are
                ' read only after it closes.
                .gobjcommDB.mbln起動終了No_Log = True
                .ShowDialog()

                If .mblnOutFlag = True Then
                    strCode = ""
                    strName = ""

                    ' Walks the first mintBumon_Max entries and joins the selected ones with
                    ' trailing commas. For example, entries 3 and 12 named A and B give "A,B," in
                    ' the label.
                    For i = 0 To .mintBumon_Max - 1
                        If .mudtBUMON_SET(i).blnBSEL = True Then
                            strCode = strCode & Format(.mudtBUMON_SET(i).intCd, "####0") & ","
                            strName = strName & .mudtBUMON_SET(i).strBNM.Trim & ","
                        End If
                    Next
                    lbl売上部門F.Text = strName
                End If
                ' Moves focus past the button whether or not the dialog returned a selection.
                SelectNextControl(btn売上部門, True, True, True, True)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing unless entry 1's mintFlag is 1. mintCD must be set before fncZIPMF_Check,
    ''' and the name is read from mstrZIPMF_Name afterwards, not from the check's return value.
    ''' </summary>
    Public Function fncZipcd_Nm_Get(intCd As Integer) As String
        fncZipcd_Nm_Get = Nothing

        If gudt項目Data(1).mintFlag = 1 Then
            gobjZipmf.mintCD = intCd
            gobjZipmf.fncZIPMF_Check()

            fncZipcd_Nm_Get = gobjZipmf.mstrZIPMF_Name
        End If
    End Function

    Private Sub txt郵便番号F_DoubleClick(sender As Object, e As EventArgs) Handles txt郵便番号F.DoubleClick
        Call subタグ処理()
    End Sub

    Private Sub txt郵便番号F_LostFocus(sender As Object, e As EventArgs) Handles txt郵便番号F.LostFocus
        Dim intZIPCD As Integer

        gblnERR_On = False

        gconCONTROL = ActiveControl

        'ﾌｫｰｶｽがあったか判定
        If Not ((gblnChk_Cancel) Or txt郵便番号F.NnsErrValue = True) Then

            ' Empty input takes entry 1's mlngInitFrom formatted as "000-0000", e.g. 1234567 gives
            ' "123-4567".
            If txt郵便番号F.Text = vbNullString Then
                txt郵便番号F.Text = Format(gudt項目Data(1).mlngInitFrom, "000-0000")
                gblnERR_On = True
            End If

            ''コントロールの値をグローバルデータへ格納
            intZIPCD = CInt(Val(Replace(txt郵便番号F.Text, "-", "")))
            '郵便番号マスタの存在チェックを行い、郵便番号名称を取得
            lbl郵便番号F.Text = fncZipcd_Nm_Get(intZIPCD)

            ' Normalises the typed text after the lookup. "1234567" and "123-4567" both become
            ' "123-4567", and "12" becomes "000-0012"; Val stops at the first character it cannot
            ' read, so "123-45a" becomes 12345 and then "001-2345".
            txt郵便番号F.Text = Format(intZIPCD, "000-0000")

            '複写する場合
            If gblnFromTo = True Then
                ' Copies the formatted code and its name to the To fields only when gblnFromTo was
                ' armed.
                txt郵便番号T.Text = txt郵便番号F.Text
                lbl郵便番号T.Text = lbl郵便番号F.Text
            End If
        End If

        gblnFromTo = False
        ' Like every From handler here, clears gblnFromTo and hands NnsErrValue to the next
        ' handler.
        gblnChk_Cancel = txt郵便番号F.NnsErrValue
    End Sub

    ''' <summary>
    ''' A double-click on the To postal box calls subタグ処理, as on the other text boxes.
    ''' </summary>
    Private Sub txt郵便番号T_DoubleClick(sender As Object, e As EventArgs) Handles txt郵便番号T.DoubleClick
        Call subタグ処理()
    End Sub

End Class
