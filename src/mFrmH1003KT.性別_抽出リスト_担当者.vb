' Handles the paired From/To entry boxes and combos for several selection items on mFrmH1003KT,
' plus the store free-selection dialog and the staff check written to the header panel. Each
' item's settings come from a fixed slot of gudt項目Data: 3, 4, 7, 9, 15 and 24. Pressing Enter on a
' From box sets the shared gblnFromTo flag. The From box's LostFocus handler then copies From into
' To and clears the flag. gblnChk_Cancel carries a box's NnsErrValue into the next LostFocus
' handler so that handler skips its checks. gblnERR_On reports whether the last check failed.
Option Explicit On
Option Strict On
Imports H1003KT.ModH1003KT_Main

Partial Public Class mFrmH1003KT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only when slot 4's copy flag is 1: Enter on a box whose text is non-empty and nonzero by Val
    ''' sets gblnFromTo. Val gives 0 for "0" and for non-numeric text such as "abc", so neither of
    ''' those sets the flag, while "12" does.
    ''' </summary>
    Private Sub txt地区F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt地区F.KeyDown
        If gudt項目Data(4).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                If txt地区F.Text = Nothing Then
                Else
                    If Val(txt地区F.Text) = 0 Then
                    Else
                        gblnFromTo = True
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' A mintToTxtFlag of 1 makes the label click do nothing; any other value runs subタグ処理.
    ''' </summary>
    Private Sub lbl地区_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl地区.MouseClick
        If gudt項目Data(4).mintToTxtFlag = 1 Then
        Else
            subタグ処理()
        End If
    End Sub

    ''' <summary>
    ''' While the list is open, the combo moves to X+152 and widens to 146 so its entries are
    ''' readable. Closing it shrinks it back to a 20-wide button at X+277, whose right edge (X+297)
    ''' sits one pixel left of the open right edge (X+298).
    ''' </summary>
    Private Sub cbo地区F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo地区F.DropDown
        cbo地区F.SetBounds(gudt項目Data(4).mintPosX + 152, gudt項目Data(4).mintPosY, 146, 20)
        cbo地区F.MaxDropDownItems = 10
    End Sub

    ''' <summary>
    ''' Focus goes to the To box after a From pick so entry continues with the upper bound.
    ''' </summary>
    Private Sub cbo地区F_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo地区F.DropDownClosed
        cbo地区F.SetBounds(gudt項目Data(4).mintPosX + 277, gudt項目Data(4).mintPosY, 20, 20)
        cbo地区F.Refresh()
        txt地区T.Focus()
    End Sub

    ''' <summary>
    ''' The To combo uses the same open/closed layout shifted right: open at X+320 with width 146,
    ''' closed at X+445 with width 20.
    ''' </summary>
    Private Sub cbo地区T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo地区T.DropDown
        cbo地区T.SetBounds(gudt項目Data(4).mintPosX + 320, gudt項目Data(4).mintPosY, 146, 20)
        cbo地区T.MaxDropDownItems = 10
    End Sub

    ''' <summary>
    ''' Focusing txt地区T and then calling SelectNextControl from the active control moves on past the
    ''' To box. Forward order, tab stops only, nested controls included and wrap-around allowed.
    ''' </summary>
    Private Sub cbo地区T_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo地区T.DropDownClosed
        cbo地区T.SetBounds(gudt項目Data(4).mintPosX + 445, gudt項目Data(4).mintPosY, 20, 20)
        cbo地区T.Refresh()
        txt地区T.Focus()
        Call SelectNextControl(ActiveControl, True, True, True, True)
    End Sub

    ''' <summary>
    ''' SelectedIndex is used directly as a row index into gdtbChiku, so the combo's items must be
    ''' in the same order as the table rows.
    ''' </summary>
    Private Sub cbo地区F_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo地区F.SelectionChangeCommitted
        Dim rowChiku As DataRow = gdtbChiku.Rows(cbo地区F.SelectedIndex)
        ' The "####0" format drops leading zeros but keeps one digit, so 7 shows as "7" and 0 as
        ' "0".
        txt地区F.Text = Format(CInt(rowChiku.Item("CD")), "####0")
        lbl地区F.Text = fncChiku_Nm_Get(CInt(rowChiku.Item("CD")))
        ' With copy flag 1, one pick fills both ends, giving a single-code range; the To combo's
        ' handler never copies back.
        If gudt項目Data(4).mintCopyFlag = 1 Then
            txt地区T.Text = txt地区F.Text
            lbl地区T.Text = lbl地区F.Text
        End If
    End Sub

    Private Sub cbo地区T_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo地区T.SelectionChangeCommitted
        Dim rowChiku As DataRow = gdtbChiku.Rows(cbo地区T.SelectedIndex)
        txt地区T.Text = Format(CInt(rowChiku.Item("CD")), "####0")
        lbl地区T.Text = fncChiku_Nm_Get(CInt(rowChiku.Item("CD")))
    End Sub

    Private Sub btn売上店舗_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn売上店舗.Click
        Call Sub売上店舗自由選択()
    End Sub
    ''' <summary>
    ''' Runs only when slot 24's flag is 10 or 11. It fills the shared gFrm売上店舗選択 instance with the
    ''' DB object, the flag, the button caption and the initial codes, then shows it modally. If the
    ''' dialog sets mblnOutFlag, the names of the ticked entries among the first mintTenpo_Max are
    ''' joined into lbl売上店舗F.
    ''' </summary>
    Public Sub Sub売上店舗自由選択()
        If gudt項目Data(24).mintFlag = 10 Or gudt項目Data(24).mintFlag = 11 Then ' 店舗選択区分が自由選択 ※222
            '*** 店舗選択フォームの初期表示 ***
            With gFrm売上店舗選択
                .gobjcommDB = gobjCommDB                                '共通クラス受け渡し
                .mint店舗選択 = gudt項目Data(24).mintFlag       '店舗選択項目フラグ
                ' Every '*' and ':' is removed from the caption, for example "*ABC:" becomes
                ' "ABC".
                .mstr名称 = Replace(Replace(btn売上店舗.Text, "*", ""), ":", "")   '店舗選択名称(*:を削除)
                ' CInt narrows the Long initial codes, so a value outside Integer range overflows
                ' here.
                .mintTenpo_S = CInt(gudt項目Data(24).mlngInitFrom)           '初期表示コード_FROM
                .mintTenpo_E = CInt(gudt項目Data(24).mlngInitTo)             '初期表示コード_TO
                .gobjcommDB.mbln起動終了No_Log = True   'ログにフォームNo.を残す

                ' ShowDialog blocks until the dialog closes; the results are then read from the
                ' same form instance's fields.
                .ShowDialog()
                If .mblnOutFlag = True Then
                    Dim strWk店舗CD As String = ""
                    Dim strWk店舗Name As String = ""
                    ' Each selected entry adds its text followed by a comma, so the trailing comma
                    ' stays. For example, entries 0 and 2 selected with names " A " and "C" give
                    ' "A,C,".
                    For i As Integer = 0 To .mintTenpo_Max - 1
                        If .mudtTENPO_SET(i).blnTSEL = True Then
                            strWk店舗CD = strWk店舗CD & Format(.mudtTENPO_SET(i).intCd, "####0") & ","
                            strWk店舗Name = strWk店舗Name & .mudtTENPO_SET(i).strTNM.Trim & ","
                        End If
                    Next
                    lbl売上店舗F.Text = strWk店舗Name
                End If
                ' Focus moves on from the button whether or not the dialog confirmed a selection.
                Call SelectNextControl(btn売上店舗, True, True, True, True)
            End With
        End If

    End Sub

    Private Sub txt性別F_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt性別F.DoubleClick
        Call subタグ処理()
    End Sub

    ''' <summary>
    ''' Resets the error flag and records ActiveControl in gconCONTROL. Checks are skipped when the
    ''' previous handler held a cancel state or this box's NnsErrValue is set. An empty box is
    ''' refilled with slot 9's initial From code and flagged as an error. A pending gblnFromTo then
    ''' copies From into To.
    ''' </summary>
    Private Sub txt性別F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt性別F.LostFocus
        gblnERR_On = False
        gconCONTROL = ActiveControl 'コントロール領域の設定
        '------------------------------------
        If gblnChk_Cancel Or txt性別F.NnsErrValue Then
            'ボタン[終了]でフォーカス遷移する際, またはAタグの場合はチェックを行いません。
        Else
            If txt性別F.Text = Nothing Then
                txt性別F.Text = CStr(gudt項目Data(9).mlngInitFrom) '初期表示コード_FROM
                gblnERR_On = True 'エラーあり
            End If
            If gblnFromTo Then
                txt性別T.Text = txt性別F.Text
            End If
        End If
        '-------------------------------------
        gblnFromTo = False
        ' Stored in the shared flag so the next LostFocus handler, usually the To box, also skips
        ' its checks.
        gblnChk_Cancel = txt性別F.NnsErrValue 'キャンセル情報のHOLD
    End Sub

    Private Sub txt性別T_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt性別T.DoubleClick
        Call subタグ処理()
    End Sub

    ''' <summary>
    ''' An empty To box is refilled with slot 9's initial To code, refocused and flagged as an
    ''' error. The range is then checked. When From exceeds To, message (16, 16) goes to footer slot
    ''' 5 and focus returns to To; otherwise slot 5 is cleared and the error flag reset.
    ''' </summary>
    Private Sub txt性別T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt性別T.LostFocus
        '-----------
        gblnERR_On = False
        gconCONTROL = ActiveControl 'コントロール領域の設定
        '------------------------------------
        If gblnChk_Cancel Or txt性別T.NnsErrValue Then
            'ボタン[終了]でフォーカス遷移する際, またはAタグの場合はチェックを行いません。
        Else
            If txt性別T.Text = Nothing Then
                txt性別T.Text = CStr(gudt項目Data(9).mlngInitTo) '初期表示コード_TO
                txt性別T.Focus()
                gblnERR_On = True 'エラーあり
            End If
            '-----
            If CType(txt性別F.Text, Integer) > CType(txt性別T.Text, Integer) Then
                Dim tmp As clsCommDB.mclsCommDB = gobjCommDB    'オブジェクトの別名定義
                ' The footer text is replaced only when FncGET_MSG returns True; otherwise
                ' whatever mcntFPstrMsg already holds is displayed.
                If (tmp.FncGET_MSG(16, 16)) Then
                    CntFP.mcntFPstrMsg = tmp.mstrMsg_1
                End If
                CntFP.cntsubFP_Disp(5)
                txt性別T.Focus()
                gblnERR_On = True 'エラーあり
                ' This clears only the local alias; gobjCommDB itself keeps its reference.
                tmp = Nothing   'オブジェクトの別名定義の削除
            Else
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
                gblnERR_On = False
            End If
        End If
        '-------------------------------------
        gblnChk_Cancel = txt性別T.NnsErrValue             'キャンセル情報のHOLD
    End Sub

    ''' <summary>
    ''' Same Enter rule as the other From boxes, for slot 9. txt性別F_LostFocus consumes and clears
    ''' the flag this sets.
    ''' </summary>
    Private Sub txt性別F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt性別F.KeyDown
        If gudt項目Data(9).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                If txt性別F.Text = Nothing Then
                Else
                    If Val(txt性別F.Text) = 0 Then
                    Else
                        gblnFromTo = True
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub lbl性別_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl性別.MouseClick
        If gudt項目Data(9).mintToTxtFlag = 1 Then
        Else
            subタグ処理()
        End If
    End Sub

    ''' <summary>
    ''' Returns Nothing unless slot 7's flag is 1. Otherwise it finds the row by the code through
    ''' Rows.Find, which needs a primary key on gdtbLstNm. A missing code also gives Nothing; a
    ''' found row gives its "NM" column as text.
    ''' </summary>
    Public Function fncList_Nm_Get(ByVal intCd As Integer) As String
        Dim vntKey(0) As Object
        Dim rowLstNm As DataRow
        fncList_Nm_Get = Nothing
        If gudt項目Data(7).mintFlag <> 1 Then Exit Function
        vntKey(0) = intCd
        rowLstNm = gdtbLstNm.Rows.Find(vntKey)
        If rowLstNm Is Nothing Then Exit Function
        fncList_Nm_Get = rowLstNm.Item("NM").ToString
    End Function

    Private Sub txt抽出リストF_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt抽出リストF.DoubleClick
        Call subタグ処理()
    End Sub

    ''' <summary>
    ''' Same flow as txt性別F_LostFocus, but an empty box is refilled from slot 7's initial From code.
    ''' </summary>
    Private Sub txt抽出リストF_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt抽出リストF.LostFocus
        gblnERR_On = False
        gconCONTROL = ActiveControl 'コントロール領域の設定
        '------------------------------------
        If gblnChk_Cancel Or txt抽出リストF.NnsErrValue Then
            'ボタン[終了]でフォーカス遷移する際, またはAタグの場合はチェックを行いません。
        Else
            If txt抽出リストF.Text = Nothing Then
                txt抽出リストF.Text = CStr(gudt項目Data(7).mlngInitFrom) '初期表示コード_FROM
                gblnERR_On = True 'エラーあり
            End If
            If gblnFromTo Then
                txt抽出リストT.Text = txt抽出リストF.Text
            End If
        End If
        '-------------------------------------
        gblnFromTo = False
        gblnChk_Cancel = txt抽出リストF.NnsErrValue 'キャンセル情報のHOLD
    End Sub

    Private Sub txt抽出リストT_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt抽出リストT.DoubleClick
        Call subタグ処理()
    End Sub

    ''' <summary>
    ''' Same flow as txt性別T_LostFocus, using slot 7's initial To code and the same Integer range
    ''' check with message (16, 16).
    ''' </summary>
    Private Sub txt抽出リストT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt抽出リストT.LostFocus
        '-----------
        gblnERR_On = False
        gconCONTROL = ActiveControl 'コントロール領域の設定
        '------------------------------------
        If gblnChk_Cancel Or txt抽出リストT.NnsErrValue Then
            'ボタン[終了]でフォーカス遷移する際, またはAタグの場合はチェックを行いません。
        Else
            If txt抽出リストT.Text = Nothing Then
                txt抽出リストT.Text = CStr(gudt項目Data(7).mlngInitTo) '初期表示コード_TO
                txt抽出リストT.Focus()
                gblnERR_On = True 'エラーあり
            End If
            '-----
            If CType(txt抽出リストF.Text, Integer) > CType(txt抽出リストT.Text, Integer) Then
                Dim tmp As clsCommDB.mclsCommDB = gobjCommDB    'オブジェクトの別名定義
                If (tmp.FncGET_MSG(16, 16)) Then
                    CntFP.mcntFPstrMsg = tmp.mstrMsg_1
                End If
                CntFP.cntsubFP_Disp(5)
                txt抽出リストT.Focus()
                gblnERR_On = True 'エラーあり
                tmp = Nothing   'オブジェクトの別名定義の削除
            Else
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
                gblnERR_On = False
            End If
        End If
        '-------------------------------------
        gblnChk_Cancel = txt抽出リストT.NnsErrValue             'キャンセル情報のHOLD
    End Sub

    ''' <summary>
    ''' Enter rule for slot 7; txt抽出リストF_LostFocus performs the copy this flag requests.
    ''' </summary>
    Private Sub txt抽出リストF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt抽出リストF.KeyDown
        If gudt項目Data(7).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                If txt抽出リストF.Text = Nothing Then
                Else
                    If Val(txt抽出リストF.Text) = 0 Then
                    Else
                        gblnFromTo = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Slot 7's mintToTxtFlag of 1 disables the label click.
    ''' </summary>
    Private Sub lbl抽出リスト_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl抽出リスト.MouseClick
        If gudt項目Data(7).mintToTxtFlag = 1 Then
        Else
            subタグ処理()
        End If
    End Sub

    ''' <summary>
    ''' Same open/closed combo geometry as the other From combos, driven by slot 7's position.
    ''' </summary>
    Private Sub cbo抽出リストF_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo抽出リストF.DropDown
        cbo抽出リストF.SetBounds(gudt項目Data(7).mintPosX + 152, gudt項目Data(7).mintPosY, 146, 20)
        cbo抽出リストF.MaxDropDownItems = 10
    End Sub

    Private Sub cbo抽出リストF_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo抽出リストF.DropDownClosed
        cbo抽出リストF.SetBounds(gudt項目Data(7).mintPosX + 277, gudt項目Data(7).mintPosY, 20, 20)
        cbo抽出リストF.Refresh()
        txt抽出リストT.Focus()
    End Sub

    Private Sub cbo抽出リストT_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo抽出リストT.DropDown
        cbo抽出リストT.SetBounds(gudt項目Data(7).mintPosX + 320, gudt項目Data(7).mintPosY, 146, 20)
        cbo抽出リストT.MaxDropDownItems = 10
    End Sub

    ''' <summary>
    ''' After closing, focus moves through txt抽出リストT to the next control in tab order.
    ''' </summary>
    Private Sub cbo抽出リストT_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo抽出リストT.DropDownClosed
        cbo抽出リストT.SetBounds(gudt項目Data(7).mintPosX + 445, gudt項目Data(7).mintPosY, 20, 20)
        cbo抽出リストT.Refresh()
        txt抽出リストT.Focus()
        Call SelectNextControl(ActiveControl, True, True, True, True)
    End Sub

    ''' <summary>
    ''' Only the code box is filled here, with no name label. Like the other combos, it relies on
    ''' gdtbLstNm's row order matching the list items.
    ''' </summary>
    Private Sub cbo抽出リストF_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo抽出リストF.SelectionChangeCommitted
        Dim rowLstNm As DataRow = gdtbLstNm.Rows(cbo抽出リストF.SelectedIndex)
        txt抽出リストF.Text = Format(CInt(rowLstNm.Item("CD")), "####0")
        If gudt項目Data(7).mintCopyFlag = 1 Then
            txt抽出リストT.Text = txt抽出リストF.Text
        End If
    End Sub

    Private Sub cbo抽出リストT_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo抽出リストT.SelectionChangeCommitted
        Dim rowLstNm As DataRow = gdtbLstNm.Rows(cbo抽出リストT.SelectedIndex)
        txt抽出リストT.Text = Format(CInt(rowLstNm.Item("CD")), "####0")
    End Sub

    ''' <summary>
    ''' gblnERR_On starts True, so every path that does not reach subTANTO_OK ends flagged as an
    ''' error. Unless a cancel is held, the code in header slot 8 is checked through gobjTanto for
    ''' company gintIni会社. A valid code is accepted outright when blnCheck is False or the stored
    ''' password value is 0. Otherwise the password form must return a matching value.
    ''' </summary>
    Private Sub subTANTO_Get(ByVal blnCheck As Boolean)
        Dim lngCODE As Long
        Dim blnRtn As Boolean
        '------------
        gblnERR_On = True
        If gblnChk_Cancel Then
            '終了ボタン押下時の前項目へのCancel時はチェックを行いません。
        Else
            ' The header text is converted to Long and then narrowed with CInt for mlngCD, so a
            ' code beyond Integer range overflows.
            lngCODE = CType(CntHP.mcntHP_NAME(8), Long) '担当者CD
            gobjTanto.mintKAISYA = gintIni会社
            gobjTanto.mlngCD = CInt(lngCODE)
            blnRtn = gobjTanto.fncTANTO_Check
            If blnRtn = True Then
                If blnCheck = False Then    'パスワード確認なしの場合
                    Call subTANTO_OK(lngCODE)
                Else                        'パスワード確認が必要な場合
                    If gobjTanto.mintPassWord = 0 Then  'ＤＢレベル＝０なら該当者はパスワード確認済み
                        Call subTANTO_OK(lngCODE)
                    Else
                        'フォームの表示
                        gobjPassWord.ShowDialog()

                        '有効なパスワードが入力されていれば，担当者レベルを変更するかどうかの
                        'メッセージを表示
                        If gobjTanto.mintPassWord = gobjPassWord.mintPassWord Then
                            Call subTANTO_OK(lngCODE)
                        Else
                            ' On a password mismatch, message 32 is shown in a message box and the
                            ' HOME-key routine runs with 0.
                            gobjCommDB.FncGET_MSG(32, 0)
                            MsgBox(gobjCommDB.mstrMsg_1)
                            gblnERR_On = True
                            Call subHome_Key_Down(0) 'HOMEキー操作
                        End If
                    End If
                End If
            Else
                ' An unknown code leaves slot 8 as typed and writes the fixed text into the name
                ' slot before the HOME-key routine runs.
                CntHP.mcntHP_NAME(9) = "担当者未登録"
                gblnERR_On = True
                Call subHome_Key_Down(0) 'HOMEキー操作
            End If
        End If
        '---------------
        CntHP.mcntHP_Disp()             	'ヘッダー情報の表示
        gblnChk_Cancel = False              'CANCEL情報のCLEAR
    End Sub

    'チェルク処理
    Private Sub subTANTO_OK(ByVal lngTANTO As Long)
        ' The "#0" format writes the code without leading zeros, so 5 becomes "5".
        CntHP.mcntHP_NAME(8) = Format(lngTANTO, "#0")   '担当者CD
        CntHP.mcntHP_NAME(9) = gobjTanto.mstrTANTO_Name '担当者名
        ' The accepted staff code and level are kept in globals for use elsewhere in the program.
        glngIni担当者 = lngTANTO
        gintIni担当Level = gobjTanto.mintLevel
        gblnERR_On = False
        ' Focus goes to txt地区F when it is enabled; otherwise SelectNextControl from it moves to
        ' the following tab stop.
        If Me.txt地区F.Enabled Then
            Me.txt地区F.Focus()
        Else
            Me.SelectNextControl(Me.txt地区F, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Same lookup rule as fncList_Nm_Get, but gated by slot 3 and searching gdtbTanto with a Long
    ''' key.
    ''' </summary>
    Public Function fncTanto_Nm_Get(ByVal lngCd As Long) As String
        Dim vntKey(0) As Object
        Dim rowTanto As DataRow
        fncTanto_Nm_Get = Nothing
        If gudt項目Data(3).mintFlag <> 1 Then Exit Function
        vntKey(0) = lngCd
        rowTanto = gdtbTanto.Rows.Find(vntKey)
        If rowTanto Is Nothing Then Exit Function
        fncTanto_Nm_Get = rowTanto.Item("NM").ToString
    End Function

    Private Sub txt担当者F_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt担当者F.DoubleClick
        Call subタグ処理()
    End Sub

    ''' <summary>
    ''' Same flow as the other From boxes, using slot 3's initial code. It also refreshes lbl担当者F
    ''' with the looked-up name, which is empty when the code is not found or slot 3's flag is not
    ''' 1. A pending gblnFromTo copies both the code and the name label to the To side.
    ''' </summary>
    Private Sub txt担当者F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt担当者F.LostFocus
        gblnERR_On = False
        gconCONTROL = ActiveControl 'コントロール領域の設定
        '------------------------------------
        If gblnChk_Cancel Or txt担当者F.NnsErrValue Then
            'ボタン[終了]でフォーカス遷移する際, またはAタグの場合はチェックを行いません。
        Else
            If txt担当者F.Text = Nothing Then
                txt担当者F.Text = CStr(gudt項目Data(3).mlngInitFrom) '初期表示コード_FROM
                gblnERR_On = True 'エラーあり
            End If
            Dim lngCd As Long = CType(txt担当者F.Text, Long)
            lbl担当者F.Text = fncTanto_Nm_Get(lngCd)
            If gblnFromTo Then
                txt担当者T.Text = txt担当者F.Text
                lbl担当者T.Text = lbl担当者F.Text
            End If
        End If
        '-------------------------------------
        gblnFromTo = False
        gblnChk_Cancel = txt担当者F.NnsErrValue 'キャンセル情報のHOLD
    End Sub

    Private Sub txt担当者T_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt担当者T.DoubleClick
        Call subタグ処理()
    End Sub

    ''' <summary>
    ''' Like the other To handlers, but compared as Long. On a valid range, lbl担当者T is refreshed
    ''' with the name; on an error the label keeps its previous text.
    ''' </summary>
    Private Sub txt担当者T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt担当者T.LostFocus
        '-----------
        gblnERR_On = False
        gconCONTROL = ActiveControl 'コントロール領域の設定
        '------------------------------------
        If gblnChk_Cancel Or txt担当者T.NnsErrValue Then
            'ボタン[終了]でフォーカス遷移する際, またはAタグの場合はチェックを行いません。
        Else
            If txt担当者T.Text = Nothing Then
                txt担当者T.Text = CStr(gudt項目Data(3).mlngInitTo) '初期表示コード_TO
                txt担当者T.Focus()
                gblnERR_On = True 'エラーあり
            End If
            '-----
            If CType(txt担当者F.Text, Long) > CType(txt担当者T.Text, Long) Then
                Dim tmp As clsCommDB.mclsCommDB = gobjCommDB    'オブジェクトの別名定義
                If (tmp.FncGET_MSG(16, 16)) Then
                    CntFP.mcntFPstrMsg = tmp.mstrMsg_1
                End If
                CntFP.cntsubFP_Disp(5)
                txt担当者T.Focus()
                gblnERR_On = True 'エラーあり
                tmp = Nothing   'オブジェクトの別名定義の削除
            Else
                Dim lngCd As Long = CType(txt担当者T.Text, Long)
                lbl担当者T.Text = fncTanto_Nm_Get(lngCd)
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
                gblnERR_On = False
            End If
        End If
        '-------------------------------------
        gblnChk_Cancel = txt担当者T.NnsErrValue             'キャンセル情報のHOLD
    End Sub

    ''' <summary>
    ''' Enter rule for slot 3; txt担当者F_LostFocus copies the code and the name label when the flag is
    ''' set.
    ''' </summary>
    Private Sub txt担当者F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt担当者F.KeyDown
        If gudt項目Data(3).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                If txt担当者F.Text = Nothing Then
                Else
                    If Val(txt担当者F.Text) = 0 Then
                    Else
                        gblnFromTo = True
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub lbl担当者_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl担当者.MouseClick
        If gudt項目Data(3).mintToTxtFlag = 1 Then
        Else
            subタグ処理()
        End If
    End Sub

    ''' <summary>
    ''' Combo geometry for slot 3, matching the other From combos.
    ''' </summary>
    Private Sub cbo担当者F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo担当者F.DropDown
        cbo担当者F.SetBounds(gudt項目Data(3).mintPosX + 152, gudt項目Data(3).mintPosY, 146, 20)
        cbo担当者F.MaxDropDownItems = 10
    End Sub

    Private Sub cbo担当者F_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo担当者F.DropDownClosed
        cbo担当者F.SetBounds(gudt項目Data(3).mintPosX + 277, gudt項目Data(3).mintPosY, 20, 20)
        cbo担当者F.Refresh()
        txt担当者T.Focus()
    End Sub

    Private Sub cbo担当者T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo担当者T.DropDown
        cbo担当者T.SetBounds(gudt項目Data(3).mintPosX + 320, gudt項目Data(3).mintPosY, 146, 20)
        cbo担当者T.MaxDropDownItems = 10
    End Sub

    ''' <summary>
    ''' After closing, focus passes through txt担当者T and moves on in tab order.
    ''' </summary>
    Private Sub cbo担当者T_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo担当者T.DropDownClosed
        cbo担当者T.SetBounds(gudt項目Data(3).mintPosX + 445, gudt項目Data(3).mintPosY, 20, 20)
        cbo担当者T.Refresh()
        txt担当者T.Focus()
        Call SelectNextControl(ActiveControl, True, True, True, True)
    End Sub

    ''' <summary>
    ''' The row index comes from SelectedIndex, so the combo order must match gdtbTanto. With slot
    ''' 3's copy flag at 1, the code and name are copied to the To side.
    ''' </summary>
    Private Sub cbo担当者F_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo担当者F.SelectionChangeCommitted
        Dim rowTanto As DataRow = gdtbTanto.Rows(cbo担当者F.SelectedIndex)
        txt担当者F.Text = Format(CLng(rowTanto.Item("CD")), "####0")
        lbl担当者F.Text = fncTanto_Nm_Get(CLng(rowTanto.Item("CD")))
        If gudt項目Data(3).mintCopyFlag = 1 Then
            txt担当者T.Text = txt担当者F.Text
            lbl担当者T.Text = lbl担当者F.Text
        End If
    End Sub

    Private Sub cbo担当者T_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo担当者T.SelectionChangeCommitted
        Dim rowTanto As DataRow = gdtbTanto.Rows(cbo担当者T.SelectedIndex)
        txt担当者T.Text = Format(CLng(rowTanto.Item("CD")), "####0")
        lbl担当者T.Text = fncTanto_Nm_Get(CLng(rowTanto.Item("CD")))
    End Sub

    '共通項目作成
    Private Sub sub集計明細_共通項目作成()

    End Sub

    Private Sub txt最終来店日F_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt最終来店日F.DoubleClick
        Call subタグ処理()
    End Sub

    ''' <summary>
    ''' Same flow as the other From boxes, using slot 15's initial From code.
    ''' </summary>
    Private Sub txt最終来店日F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt最終来店日F.LostFocus
        gblnERR_On = False
        gconCONTROL = ActiveControl 'コントロール領域の設定
        '------------------------------------
        If gblnChk_Cancel Or txt最終来店日F.NnsErrValue Then
            'ボタン[終了]でフォーカス遷移する際, またはAタグの場合はチェックを行いません。
        Else
            If txt最終来店日F.Text = Nothing Then
                txt最終来店日F.Text = CStr(gudt項目Data(15).mlngInitFrom) '初期表示コード_FROM
                gblnERR_On = True 'エラーあり
            End If
            If gblnFromTo Then
                txt最終来店日T.Text = txt最終来店日F.Text
            End If
        End If
        '-------------------------------------
        gblnFromTo = False
        gblnChk_Cancel = txt最終来店日F.NnsErrValue 'キャンセル情報のHOLD
    End Sub

    Private Sub txt最終来店日T_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt最終来店日T.DoubleClick
        Call subタグ処理()
    End Sub
    ''' <summary>
    ''' An empty To box is refilled with slot 15's initial To code. The range check follows the
    ''' other To handlers.
    ''' </summary>
    Private Sub txt最終来店日T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt最終来店日T.LostFocus
        '-----------
        gblnERR_On = False
        gconCONTROL = ActiveControl 'コントロール領域の設定
        '------------------------------------
        If gblnChk_Cancel Or txt最終来店日T.NnsErrValue Then
            'ボタン[終了]でフォーカス遷移する際, またはAタグの場合はチェックを行いません。
        Else
            If txt最終来店日T.Text = Nothing Then
                txt最終来店日T.Text = CStr(gudt項目Data(15).mlngInitTo) '初期表示コード_TO
                txt最終来店日T.Focus()
                gblnERR_On = True 'エラーあり
            End If
            '-----
            If CType(Replace(txt最終来店日F.Text, "/", ""), Integer) > CType(Replace(txt最終来店日T.Text, "/", ""), Integer) Then
                Dim tmp As clsCommDB.mclsCommDB = gobjCommDB    'オブジェクトの別名定義
                If (tmp.FncGET_MSG(16, 16)) Then
                    CntFP.mcntFPstrMsg = tmp.mstrMsg_1
                End If
                CntFP.cntsubFP_Disp(5)
                txt最終来店日T.Focus()
                gblnERR_On = True 'エラーあり
                tmp = Nothing   'オブジェクトの別名定義の削除
            Else
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
                gblnERR_On = False
            End If
        End If
        '-------------------------------------
        gblnChk_Cancel = txt最終来店日T.NnsErrValue             'キャンセル情報のHOLD
    End Sub

End Class
