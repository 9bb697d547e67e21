' Validates and normalises paired start/end entry fields on a search-style form: sales attribute,
' sales store, sales date, sales department, sales amount and effective date. Each field's
' settings come from one gudt項目Data entry (36, 24, 23, 25, 27, 29). A start box's LostFocus fills
' an empty box with the configured start default, and may mirror its value into the end box. An
' end box's LostFocus fills its own default and rejects a start value greater than the end. The
' handlers share the module-level flags gblnERR_On, gblnChk_Cancel and gblnFromTo, so the order of
' KeyDown, then start LostFocus, then end LostFocus matters.
Option Strict On
Option Explicit On

Partial Public Class mFrmH1003KT
    Inherits System.Windows.Forms.Form

    '相対チェック
    Private Sub txt売上属性F_LostFocus( _
                        ByVal sender As Object, _
                        ByVal e As System.EventArgs) Handles txt売上属性F.LostFocus

        ' Each LostFocus handler starts with the error flag cleared, so only a problem found by
        ' this handler leaves it True for the caller that inspects it.
        gblnERR_On = False
        '現在フォーカスのあるコントロールを取得
        gconCONTROL = Me.ActiveControl

        'キャンセルボタンがクリックされた場合、またはエラーの場合
        If gblnChk_Cancel Or txt売上属性F.NnsErrValue Then
        Else
            'ヌルチェック
            If txt売上属性F.Text = Nothing Then
                ' An empty box is refilled with the configured start default and flagged as an
                ' error. Focus is not pulled back here, unlike the end-box handlers.
                txt売上属性F.Text = Format(gudt項目Data(36).mlngInitFrom, "0")
                gblnERR_On = True
            End If
            ' Round-tripping through CInt and Format "0" normalises the text: "007" becomes "7".
            ' Text that is not a whole number makes CInt throw instead.
            Dim intWork As Integer = CInt(txt売上属性F.Text)
            txt売上属性F.Text = Format(intWork, "0")
        End If
        ' The mirror request is consumed whether or not validation ran, so a stale Enter press
        ' cannot copy on a later focus change.
        gblnFromTo = False
        ' The field's own error state is handed on in gblnChk_Cancel, so the next LostFocus
        ' handler skips its checks while this field is in error.
        gblnChk_Cancel = txt売上属性F.NnsErrValue

    End Sub

    ''' <summary>
    ''' End-of-range counterpart for the sales attribute. It defaults an empty box, normalises the
    ''' number and checks that the start is not above the end.
    ''' </summary>
    Private Sub txt売上属性T_LostFocus( _
                    ByVal sender As Object, _
                    ByVal e As System.EventArgs) Handles txt売上属性T.LostFocus
        Dim objCommDB As clsCommDB.mclsCommDB   'ｴﾗｰ共通処理構造体
        gblnERR_On = False
        '現在フォーカスのあるコントロールを取得
        gconCONTROL = Me.ActiveControl

        'キャンセルボタンがクリックされた場合、またはエラーの場合
        If gblnChk_Cancel Or txt売上属性T.NnsErrValue Then
        Else
            'ヌルチェック
            If txt売上属性T.Text = Nothing Then
                ' Focus is returned to the end box so the user sees the default that was filled
                ' in.
                txt売上属性T.Text = Format(gudt項目Data(36).mlngInitTo, "0")
                txt売上属性T.Focus()
                gblnERR_On = True
            End If
            Dim intWork As Integer = CInt(txt売上属性T.Text)
            txt売上属性T.Text = Format(intWork, "0")

            ' Both boxes were normalised to plain integers above, so a numeric comparison is safe
            ' here. For example, start 5 and end 3 gives 5 > 3, which shows the range message and
            ' refocuses the end box.
            If CInt(txt売上属性F.Text) > CInt(txt売上属性T.Text) Then
                objCommDB = gobjCommDB
                ' If message 16/16 cannot be fetched, mcntFPstrMsg keeps whatever text it held
                ' before, and that text is what cntsubFP_Disp(5) shows.
                If objCommDB.FncGET_MSG(16, 16) Then
                    CntFP.mcntFPstrMsg = objCommDB.mstrMsg_1
                End If
                CntFP.cntsubFP_Disp(5)
                txt売上属性T.Focus()
                gblnERR_On = True
                ' Only the local reference is released; gobjCommDB itself stays assigned for the
                ' other handlers.
                objCommDB = Nothing
            End If
        End If
        gblnChk_Cancel = txt売上属性T.NnsErrValue

    End Sub

    Private Sub txt売上店舗F_DoubleClick( _
                        ByVal sender As Object, _
                        ByVal e As System.EventArgs) Handles txt売上店舗F.DoubleClick
        Call subタグ処理()
    End Sub

    ''' <summary>
    ''' Start-of-range store code. It defaults an empty box, shows the store name for the code in
    ''' the label, and copies both into the end box when mirroring was requested.
    ''' </summary>
    Private Sub txt売上店舗F_LostFocus( _
                    ByVal sender As Object, _
                    ByVal e As System.EventArgs) Handles txt売上店舗F.LostFocus

        gblnERR_On = False
        '現在フォーカスのあるコントロールを取得
        gconCONTROL = Me.ActiveControl

        'キャンセルボタンがクリックされた場合、またはエラーの場合
        If gblnChk_Cancel Or txt売上店舗F.NnsErrValue Then
        Else
            'ヌルチェック
            If txt売上店舗F.Text = Nothing Then
                ' The default is written with CStr, without the "0" formatting used for the
                ' attribute field.
                txt売上店舗F.Text = CStr(gudt項目Data(24).mlngInitFrom)
                gblnERR_On = True
            End If

            ' CInt throws if the box holds non-numeric text. An unknown code still gets whatever
            ' fncTenpo_Nm_Get returns for it.
            Dim intWork As Integer = CInt(txt売上店舗F.Text)
            lbl売上店舗F.Text = fncTenpo_Nm_Get(intWork)

            ' gblnFromTo is only True after Enter was pressed in this box with a non-zero value
            ' and the copy flag set (see the KeyDown handler).
            If gblnFromTo Then
                txt売上店舗T.Text = txt売上店舗F.Text
                lbl売上店舗T.Text = lbl売上店舗F.Text
            End If
        End If
        gblnFromTo = False
        gblnChk_Cancel = txt売上店舗F.NnsErrValue

    End Sub

    Private Sub txt売上店舗T_DoubleClick( _
                        ByVal sender As Object, _
                        ByVal e As System.EventArgs) Handles txt売上店舗T.DoubleClick
        Call subタグ処理()
    End Sub

    ''' <summary>
    ''' End-of-range store check. On success it looks up the end store's name and clears the message
    ''' area; on failure it keeps focus in the end box.
    ''' </summary>
    Private Sub txt売上店舗T_LostFocus( _
                    ByVal sender As Object, _
                    ByVal e As System.EventArgs) Handles txt売上店舗T.LostFocus
        Dim tenpo_cd As Integer
        Dim objCommDB As clsCommDB.mclsCommDB   'ｴﾗｰ共通処理構造体
        gblnERR_On = False
        '現在フォーカスのあるコントロールを取得
        gconCONTROL = Me.ActiveControl

        'キャンセルボタンがクリックされた場合、またはエラーの場合
        If gblnChk_Cancel Or txt売上店舗T.NnsErrValue Then
        Else
            'ヌルチェック
            If txt売上店舗T.Text = Nothing Then
                txt売上店舗T.Text = CStr(gudt項目Data(24).mlngInitTo)
                txt売上店舗T.Focus()
                gblnERR_On = True
            End If
            ' This relies on the start box already holding an integer, which its own LostFocus
            ' guarantees unless that handler was skipped. Otherwise CInt throws.
            If CInt(txt売上店舗F.Text) > CInt(txt売上店舗T.Text) Then
                objCommDB = gobjCommDB
                If objCommDB.FncGET_MSG(16, 16) Then
                    CntFP.mcntFPstrMsg = objCommDB.mstrMsg_1
                End If
                CntFP.cntsubFP_Disp(5)
                txt売上店舗T.Focus()
                gblnERR_On = True
                objCommDB = Nothing
            Else

                ' The name is looked up only after the range passes, so a rejected end value keeps
                ' its previous label.
                tenpo_cd = CInt(txt売上店舗T.Text)
                lbl売上店舗T.Text = fncTenpo_Nm_Get(tenpo_cd)

                ' Showing an empty message through the same display slot 5 wipes any range error
                ' left from an earlier attempt.
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
                gblnERR_On = False
            End If
        End If
        gblnChk_Cancel = txt売上店舗T.NnsErrValue

    End Sub

    ''' <summary>
    ''' Requests start-to-end mirroring for the store field, but only when item 24's copy flag is 1
    ''' and the key is Enter.
    ''' </summary>
    Private Sub txt売上店舗F_KeyDown( _
                    ByVal sender As Object, _
                    ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt売上店舗F.KeyDown

        If gudt項目Data(24).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                If txt売上店舗F.Text = Nothing Then
                    Exit Sub
                End If
                ' Val returns a Double, and Nothing compared with a Double means 0. So "12" sets
                ' the flag, while "0" or text with no leading digits does not.
                If Val(txt売上店舗F.Text) <> Nothing Then
                    gblnFromTo = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' A click on the caption is forwarded to subタグ処理 unless item 24's mintToTxtFlag is 1.
    ''' </summary>
    Private Sub lbl売上店舗_MouseClick( _
                    ByVal sender As Object, _
                    ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl売上店舗.MouseClick

        '開始終了区分（0:開始、1:終了）
        If gudt項目Data(24).mintToTxtFlag <> 1 Then
            Call subタグ処理()
        End If
    End Sub

    ''' <summary>
    ''' While the list is open the combo is widened to 146 pixels, starting 152 pixels right of the
    ''' item's X position. With mintPosX 100 it spans 252 to 398.
    ''' </summary>
    Private Sub cbo売上店舗F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo売上店舗F.DropDown

        Call cbo売上店舗F.SetBounds(gudt項目Data(24).mintPosX + 152, _
                                       gudt項目Data(24).mintPosY, _
                                                    146, 20)
        cbo売上店舗F.MaxDropDownItems = 10
    End Sub

    ''' <summary>
    ''' Collapses the combo back to a 20x20 button at X+277. With mintPosX 100 that is 377 to 397,
    ''' so the button sits at the right edge of where the open list was.
    ''' </summary>
    Private Sub cbo売上店舗F_DropDownClosed( _
                    ByVal sender As Object, _
                    ByVal e As System.EventArgs) Handles cbo売上店舗F.DropDownClosed

        Call cbo売上店舗F.SetBounds(gudt項目Data(24).mintPosX + 277, gudt項目Data(24).mintPosY, 20, 20)
        Call cbo売上店舗F.Refresh()
        ' After a start selection, focus moves to the end text box, which also fires the start
        ' box's LostFocus checks.
        Call txt売上店舗T.Focus()

    End Sub

    Private Sub cbo売上店舗T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo売上店舗T.DropDown

        ' Same widening as the start combo, offset 320, so with mintPosX 100 the end list spans
        ' 420 to 566.
        Call cbo売上店舗T.SetBounds(gudt項目Data(24).mintPosX + 320, _
                                       gudt項目Data(24).mintPosY, _
                                                    146, 20)
        cbo売上店舗T.MaxDropDownItems = 10
    End Sub

    Private Sub cbo売上店舗T_DropDownClosed( _
                    ByVal sender As Object, _
                    ByVal e As System.EventArgs) Handles cbo売上店舗T.DropDownClosed

        ' Shrinks to the button at X+445. With mintPosX 100 that is 545 to 565, the right end of
        ' the opened list.
        Call cbo売上店舗T.SetBounds(gudt項目Data(24).mintPosX + 445, gudt項目Data(24).mintPosY, 20, 20)
        Call cbo売上店舗T.Refresh()
        Call txt売上店舗T.Focus()

        ' Focus is parked on the end box first, then moved to the next tab stop (forward, tab
        ' stops only, nested, wrapping). This runs the end box's LostFocus validation.
        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

    End Sub

    Private Sub cbo売上店舗F_SelectionChangeCommitted( _
                    ByVal sender As Object, _
                    ByVal e As System.EventArgs) Handles cbo売上店舗F.SelectionChangeCommitted

        Dim myRow As DataRow
        ' The combo's SelectedIndex is used directly as a row index into gdtbTenpo. The combo
        ' items must therefore be in the same order as the table rows, and index -1 would throw.
        myRow = gdtbTenpo.Rows(cbo売上店舗F.SelectedIndex)

        '選択された名称を対応するコントロールに返す（0:開始テキストに返す、others:終了テキストに返す)
        txt売上店舗F.Text = Format(CInt(myRow("CD")), "####0")

        ' The code is written with Format "####0", so a stored 42 becomes "42" with no grouping or
        ' padding, and the label is refreshed from the same code.
        lbl売上店舗F.Text = fncTenpo_Nm_Get(CInt(myRow("CD")))

        'コピーフラグが１の場合
        If gudt項目Data(24).mintCopyFlag = 1 Then
            ' With the copy flag on, a start selection also fills the end box and label, keeping
            ' the range to a single store until the user changes the end.
            txt売上店舗T.Text = txt売上店舗F.Text
            lbl売上店舗T.Text = lbl売上店舗F.Text
        End If

    End Sub

    Private Sub cbo売上店舗T_SelectionChangeCommitted( _
                    ByVal sender As Object, _
                    ByVal e As System.EventArgs) Handles cbo売上店舗T.SelectionChangeCommitted

        Dim myRow As DataRow
        ' Same index-to-row mapping as the start combo. The end combo never copies back to the
        ' start.
        myRow = gdtbTenpo.Rows(cbo売上店舗T.SelectedIndex)

        '選択された名称を対応するコントロールに返す（0:開始テキストに返す、others:終了テキストに返す)
        txt売上店舗T.Text = Format(CInt(myRow("CD")), "####0")

        lbl売上店舗T.Text = fncTenpo_Nm_Get(CInt(myRow("CD")))
    End Sub

    Private Sub txt売上日付F_DoubleClick( _
                        ByVal sender As Object, _
                        ByVal e As System.EventArgs) Handles txt売上日付F.DoubleClick
        Call subタグ処理()
    End Sub

    ''' <summary>
    ''' Start-of-range sales date. An empty box gets item 23's start default. The text is not parsed
    ''' here, so the format is left to the control.
    ''' </summary>
    Private Sub txt売上日付F_LostFocus( _
                    ByVal sender As Object, _
                    ByVal e As System.EventArgs) Handles txt売上日付F.LostFocus

        gblnERR_On = False
        '現在フォーカスのあるコントロールを取得
        gconCONTROL = Me.ActiveControl

        'キャンセルボタンがクリックされた場合、またはエラーの場合
        If gblnChk_Cancel Or txt売上日付F.NnsErrValue Then
        Else
            'ヌルチェック
            If txt売上日付F.Text = Nothing Then
                txt売上日付F.Text = CStr(gudt項目Data(23).mlngInitFrom)
                gblnERR_On = True
            End If

            ' Mirrors the raw date text into the end box when Enter was pressed with the copy flag
            ' on.
            If gblnFromTo Then
                txt売上日付T.Text = txt売上日付F.Text
            End If
        End If
        gblnFromTo = False
        gblnChk_Cancel = txt売上日付F.NnsErrValue

    End Sub

    Private Sub txt売上日付T_DoubleClick( _
                        ByVal sender As Object, _
                        ByVal e As System.EventArgs) Handles txt売上日付T.DoubleClick
        Call subタグ処理()
    End Sub

    ''' <summary>
    ''' End-of-range sales date. It defaults an empty box from item 23 and compares the two dates
    ''' numerically.
    ''' </summary>
    Private Sub txt売上日付T_LostFocus( _
                    ByVal sender As Object, _
                    ByVal e As System.EventArgs) Handles txt売上日付T.LostFocus

        Dim objCommDB As clsCommDB.mclsCommDB   'ｴﾗｰ共通処理構造体
        gblnERR_On = False
        '現在フォーカスのあるコントロールを取得
        gconCONTROL = Me.ActiveControl

        'キャンセルボタンがクリックされた場合、またはエラーの場合
        If gblnChk_Cancel Or txt売上日付T.NnsErrValue Then
        Else
            'ヌルチェック
            If txt売上日付T.Text = Nothing Then
                txt売上日付T.Text = CStr(gudt項目Data(23).mlngInitTo)
                txt売上日付T.Focus()
                gblnERR_On = True
            End If
            ' Slashes are removed and the remaining digits compared as integers. This matches date
            ' order only when both values use the same zero-padded field order. Text that still
            ' has non-digits after removal makes CInt throw.
            If CInt(Replace(txt売上日付F.Text, "/", "")) > CInt(Replace(txt売上日付T.Text, "/", "")) Then
                objCommDB = gobjCommDB
                If objCommDB.FncGET_MSG(16, 16) Then
                    CntFP.mcntFPstrMsg = objCommDB.mstrMsg_1
                End If
                CntFP.cntsubFP_Disp(5)
                txt売上日付T.Focus()
                gblnERR_On = True
                objCommDB = Nothing
            Else

                ' A passing range clears the message area shown through display slot 5.
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
                gblnERR_On = False
            End If
        End If
        gblnChk_Cancel = txt売上日付T.NnsErrValue

    End Sub

    ''' <summary>
    ''' Enter in the start date box, with item 23's copy flag at 1 and a non-zero leading number,
    ''' asks the next LostFocus to copy the value to the end box.
    ''' </summary>
    Private Sub txt売上日付F_KeyDown( _
                    ByVal sender As Object, _
                    ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt売上日付F.KeyDown

        If gudt項目Data(23).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                If txt売上日付F.Text = Nothing Then
                    Exit Sub
                End If
                If Val(txt売上日付F.Text) <> Nothing Then
                    gblnFromTo = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Caption click for the sales date, forwarded to subタグ処理 unless item 23's mintToTxtFlag is 1.
    ''' </summary>
    Private Sub lbl売上日付_MouseClick( _
                    ByVal sender As Object, _
                    ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl売上日付.MouseClick

        '開始終了区分（0:開始、1:終了）
        If gudt項目Data(23).mintToTxtFlag <> 1 Then
            Call subタグ処理()
        End If
    End Sub

    ''' <summary>
    ''' The date combo buttons have no list handling here; a click goes to the same subタグ処理 as
    ''' double-clicking the text box.
    ''' </summary>
    Private Sub cbo売上日付F_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo売上日付F.Click

        Call subタグ処理()

    End Sub

    Private Sub cbo売上日付T_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo売上日付T.Click

        Call subタグ処理()

    End Sub

    ''' <summary>
    ''' Returns the department name for a code from gdtbBumon, or Nothing when item 25's mintFlag is
    ''' not 1 or no row matches.
    ''' </summary>
    Function fncBUMON_Nm_Get( _
                        ByVal intCd As Integer) As String

        Dim objKey(0) As Object
        Dim myRow As DataRow
        Dim Name As String = Nothing

        '開始終了区分（0:開始、1:終了）
        If gudt項目Data(25).mintFlag = 1 Then

            ' Rows.Find uses the table's primary key, so gdtbBumon must have one set on the code
            ' column. The one-element key array matches a single-column key.
            objKey(0) = intCd
            myRow = gdtbBumon.Rows.Find(objKey)

            If myRow Is Nothing Then
                ' Leaving early returns the function's default value, Nothing, which the caller
                ' then writes into the label.
                Exit Function
            End If

            Name = myRow("NM").ToString()
        End If

        fncBUMON_Nm_Get = Name

    End Function

    Private Sub txt売上部門F_DoubleClick( _
                        ByVal sender As Object, _
                        ByVal e As System.EventArgs) Handles txt売上部門F.DoubleClick
        Call subタグ処理()
    End Sub

    ''' <summary>
    ''' Start-of-range department, handled the same way as the store start field. It defaults from
    ''' item 25, looks up the name, and mirrors into the end box on request.
    ''' </summary>
    Private Sub txt売上部門F_LostFocus( _
                    ByVal sender As Object, _
                    ByVal e As System.EventArgs) Handles txt売上部門F.LostFocus

        gblnERR_On = False
        '現在フォーカスのあるコントロールを取得
        gconCONTROL = Me.ActiveControl

        'キャンセルボタンがクリックされた場合、またはエラーの場合
        If gblnChk_Cancel Or txt売上部門F.NnsErrValue Then
        Else
            'ヌルチェック
            If txt売上部門F.Text = Nothing Then
                txt売上部門F.Text = CStr(gudt項目Data(25).mlngInitFrom)
                gblnERR_On = True
            End If

            ' An unknown code gives a Nothing name, which clears the label rather than raising an
            ' error.
            Dim intWork As Integer = CInt(txt売上部門F.Text)
            lbl売上部門F.Text = fncBUMON_Nm_Get(intWork)

            If gblnFromTo Then
                txt売上部門T.Text = txt売上部門F.Text
                lbl売上部門T.Text = lbl売上部門F.Text
            End If
        End If
        gblnFromTo = False
        gblnChk_Cancel = txt売上部門F.NnsErrValue

    End Sub

    Private Sub txt売上部門T_DoubleClick( _
                        ByVal sender As Object, _
                        ByVal e As System.EventArgs) Handles txt売上部門T.DoubleClick
        Call subタグ処理()
    End Sub

    ''' <summary>
    ''' End-of-range department. It checks that start is not above end, and only after that passes
    ''' does it fetch the end name and clear the message.
    ''' </summary>
    Private Sub txt売上部門T_LostFocus( _
                    ByVal sender As Object, _
                    ByVal e As System.EventArgs) Handles txt売上部門T.LostFocus
        Dim bumon_cd As Integer
        Dim objCommDB As clsCommDB.mclsCommDB   'ｴﾗｰ共通処理構造体
        gblnERR_On = False
        '現在フォーカスのあるコントロールを取得
        gconCONTROL = Me.ActiveControl

        'キャンセルボタンがクリックされた場合、またはエラーの場合
        If gblnChk_Cancel Or txt売上部門T.NnsErrValue Then
        Else
            'ヌルチェック
            If txt売上部門T.Text = Nothing Then
                txt売上部門T.Text = CStr(gudt項目Data(25).mlngInitTo)
                txt売上部門T.Focus()
                gblnERR_On = True
            End If
            ' Both boxes are compared as integers. Start 20 and end 10 gives the 16/16 message and
            ' focus back in the end box.
            If CInt(txt売上部門F.Text) > CInt(txt売上部門T.Text) Then
                objCommDB = gobjCommDB
                If objCommDB.FncGET_MSG(16, 16) Then
                    CntFP.mcntFPstrMsg = objCommDB.mstrMsg_1
                End If
                CntFP.cntsubFP_Disp(5)
                txt売上部門T.Focus()
                gblnERR_On = True
                objCommDB = Nothing
            Else

                bumon_cd = CInt(txt売上部門T.Text)
                lbl売上部門T.Text = fncBUMON_Nm_Get(bumon_cd)

                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
                gblnERR_On = False
            End If
        End If
        gblnChk_Cancel = txt売上部門T.NnsErrValue

    End Sub

    ''' <summary>
    ''' Enter with a non-zero value in the start department box and item 25's copy flag at 1
    ''' requests mirroring on the next LostFocus.
    ''' </summary>
    Private Sub txt売上部門F_KeyDown( _
                    ByVal sender As Object, _
                    ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt売上部門F.KeyDown

        If gudt項目Data(25).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                If txt売上部門F.Text = Nothing Then
                    Exit Sub
                End If
                If Val(txt売上部門F.Text) <> Nothing Then
                    gblnFromTo = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Caption click for the department, forwarded to subタグ処理 unless item 25's mintToTxtFlag is 1.
    ''' </summary>
    Private Sub lbl売上部門_MouseClick( _
                    ByVal sender As Object, _
                    ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl売上部門.MouseClick

        '開始終了区分（0:開始、1:終了）
        If gudt項目Data(25).mintToTxtFlag <> 1 Then
            Call subタグ処理()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same layout offsets as the store combos, but reads item 25's position. With
    ''' mintPosX 100 the open list spans 252 to 398.
    ''' </summary>
    Private Sub cbo売上部門F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo売上部門F.DropDown

        Call cbo売上部門F.SetBounds(gudt項目Data(25).mintPosX + 152, _
                                       gudt項目Data(25).mintPosY, _
                                                    146, 20)
        cbo売上部門F.MaxDropDownItems = 10
    End Sub

    Private Sub cbo売上部門F_DropDownClosed( _
                    ByVal sender As Object, _
                    ByVal e As System.EventArgs) Handles cbo売上部門F.DropDownClosed

        ' The button shrinks back to X+277. With mintPosX 100 it spans 377 to 397.
        Call cbo売上部門F.SetBounds(gudt項目Data(25).mintPosX + 277, _
                                        gudt項目Data(25).mintPosY, _
                                                    20, 20)
        Call cbo売上部門F.Refresh()
        Call txt売上部門T.Focus()

    End Sub

    Private Sub cbo売上部門T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo売上部門T.DropDown

        Call cbo売上部門T.SetBounds(gudt項目Data(25).mintPosX + 320, _
                                       gudt項目Data(25).mintPosY, _
                                                    146, 20)
        cbo売上部門T.MaxDropDownItems = 10
    End Sub

    Private Sub cbo売上部門T_DropDownClosed( _
                    ByVal sender As Object, _
                    ByVal e As System.EventArgs) Handles cbo売上部門T.DropDownClosed

        Call cbo売上部門T.SetBounds(gudt項目Data(25).mintPosX + 445, gudt項目Data(25).mintPosY, 20, 20)
        Call cbo売上部門T.Refresh()
        Call txt売上部門T.Focus()

        ' Moves on from the end box to the next tab stop, so the end-box LostFocus validation
        ' runs.
        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)

    End Sub

    Private Sub cbo売上部門F_SelectionChangeCommitted( _
                    ByVal sender As Object, _
                    ByVal e As System.EventArgs) Handles cbo売上部門F.SelectionChangeCommitted

        Dim myRow As DataRow
        ' The row is taken by position from gdtbBumon, so the combo items must keep the table's
        ' row order.
        myRow = gdtbBumon.Rows(cbo売上部門F.SelectedIndex)

        '選択された名称を対応するコントロールに返す（0:開始テキストに返す、others:終了テキストに返す)
        txt売上部門F.Text = Format(CInt(myRow("CD")), "####0")

        lbl売上部門F.Text = fncBUMON_Nm_Get(CInt(myRow("CD")))

        'コピーフラグが１の場合
        If gudt項目Data(25).mintCopyFlag = 1 Then
            ' The copy flag makes a start department selection also set the end box and label.
            txt売上部門T.Text = txt売上部門F.Text
            lbl売上部門T.Text = lbl売上部門F.Text
        End If

    End Sub

    Private Sub cbo売上部門T_SelectionChangeCommitted( _
                    ByVal sender As Object, _
                    ByVal e As System.EventArgs) Handles cbo売上部門T.SelectionChangeCommitted

        Dim myRow As DataRow
        myRow = gdtbBumon.Rows(cbo売上部門T.SelectedIndex)

        '選択された名称を対応するコントロールに返す（0:開始テキストに返す、others:終了テキストに返す)
        txt売上部門T.Text = Format(CInt(myRow("CD")), "####0")

        lbl売上部門T.Text = fncBUMON_Nm_Get(CInt(myRow("CD")))
    End Sub

    ''' <summary>
    ''' Start-of-range sales amount. An empty box gets item 27's start default, and the value is
    ''' reshown with thousands grouping, so 1234567 displays as "1,234,567".
    ''' </summary>
    Private Sub txt売上金額F_LostFocus( _
                    ByVal sender As Object, _
                    ByVal e As System.EventArgs) Handles txt売上金額F.LostFocus

        gblnERR_On = False
        '現在フォーカスのあるコントロールを取得
        gconCONTROL = Me.ActiveControl

        'キャンセルボタンがクリックされた場合、またはエラーの場合
        If gblnChk_Cancel Or txt売上金額F.NnsErrValue Then
        Else
            'ヌルチェック
            If txt売上金額F.Text = Nothing Then
                txt売上金額F.Text = Format(gudt項目Data(27).mlngInitFrom, "#,##0")
                gblnERR_On = True
            End If
            Dim intWork As Integer = CInt(txt売上金額F.Text)
            txt売上金額F.Text = Format(intWork, "#,##0")
        End If
        gblnFromTo = False
        gblnChk_Cancel = txt売上金額F.NnsErrValue

    End Sub

    ''' <summary>
    ''' End-of-range sales amount. It defaults, regroups and compares against the start amount, but
    ''' does not clear the message area when the range passes.
    ''' </summary>
    Private Sub txt売上金額T_LostFocus( _
                    ByVal sender As Object, _
                    ByVal e As System.EventArgs) Handles txt売上金額T.LostFocus
        Dim objCommDB As clsCommDB.mclsCommDB   'ｴﾗｰ共通処理構造体
        gblnERR_On = False
        '現在フォーカスのあるコントロールを取得
        gconCONTROL = Me.ActiveControl

        'キャンセルボタンがクリックされた場合、またはエラーの場合
        If gblnChk_Cancel Or txt売上金額T.NnsErrValue Then
        Else
            'ヌルチェック
            If txt売上金額T.Text = Nothing Then
                txt売上金額T.Text = Format(gudt項目Data(27).mlngInitTo, "#,##0")
                txt売上金額T.Focus()
                gblnERR_On = True
            End If
            Dim intWork As Integer = CInt(txt売上金額T.Text)
            txt売上金額T.Text = Format(intWork, "#,##0")

            ' Both amounts are converted back from their grouped text before comparing, so start
            ' 500 and end 100 is rejected.
            If CInt(txt売上金額F.Text) > CInt(txt売上金額T.Text) Then
                objCommDB = gobjCommDB
                If objCommDB.FncGET_MSG(16, 16) Then
                    CntFP.mcntFPstrMsg = objCommDB.mstrMsg_1
                End If
                CntFP.cntsubFP_Disp(5)
                txt売上金額T.Focus()
                gblnERR_On = True
                objCommDB = Nothing
            End If
        End If
        gblnChk_Cancel = txt売上金額T.NnsErrValue

    End Sub

    Private Sub txt有効日付F_DoubleClick( _
                        ByVal sender As Object, _
                        ByVal e As System.EventArgs) Handles txt有効日付F.DoubleClick
        Call subタグ処理()
    End Sub

    ''' <summary>
    ''' Start-of-range effective date. It mirrors the sales date start field but uses item 29's
    ''' default and copy settings.
    ''' </summary>
    Private Sub txt有効日付F_LostFocus( _
                    ByVal sender As Object, _
                    ByVal e As System.EventArgs) Handles txt有効日付F.LostFocus

        gblnERR_On = False
        '現在フォーカスのあるコントロールを取得
        gconCONTROL = Me.ActiveControl

        'キャンセルボタンがクリックされた場合、またはエラーの場合
        If gblnChk_Cancel Or txt有効日付F.NnsErrValue Then
        Else
            'ヌルチェック
            If txt有効日付F.Text = Nothing Then
                txt有効日付F.Text = CStr(gudt項目Data(29).mlngInitFrom)
                gblnERR_On = True
            End If

            If gblnFromTo Then
                txt有効日付T.Text = txt有効日付F.Text
            End If
        End If
        gblnFromTo = False
        gblnChk_Cancel = txt有効日付F.NnsErrValue

    End Sub

    Private Sub txt有効日付T_DoubleClick( _
                        ByVal sender As Object, _
                        ByVal e As System.EventArgs) Handles txt有効日付T.DoubleClick
        Call subタグ処理()
    End Sub

    ''' <summary>
    ''' End-of-range effective date. The same slash-stripping numeric comparison as the sales date
    ''' end field, with item 29's defaults.
    ''' </summary>
    Private Sub txt有効日付T_LostFocus( _
                    ByVal sender As Object, _
                    ByVal e As System.EventArgs) Handles txt有効日付T.LostFocus
        Dim objCommDB As clsCommDB.mclsCommDB   'ｴﾗｰ共通処理構造体
        gblnERR_On = False
        '現在フォーカスのあるコントロールを取得
        gconCONTROL = Me.ActiveControl

        'キャンセルボタンがクリックされた場合、またはエラーの場合
        If gblnChk_Cancel Or txt有効日付T.NnsErrValue Then
        Else
            'ヌルチェック
            If txt有効日付T.Text = Nothing Then
                txt有効日付T.Text = CStr(gudt項目Data(29).mlngInitTo)
                txt有効日付T.Focus()
                gblnERR_On = True
            End If
            ' With slashes removed, equal-width values of the same layout compare in date order.
            ' Start greater than end shows message 16/16 and keeps focus here.
            If CInt(Replace(txt有効日付F.Text, "/", "")) > CInt(Replace(txt有効日付T.Text, "/", "")) Then
                objCommDB = gobjCommDB
                If objCommDB.FncGET_MSG(16, 16) Then
                    CntFP.mcntFPstrMsg = objCommDB.mstrMsg_1
                End If
                CntFP.cntsubFP_Disp(5)
                txt有効日付T.Focus()
                gblnERR_On = True
                objCommDB = Nothing
            Else

                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
                gblnERR_On = False
            End If
        End If
        gblnChk_Cancel = txt有効日付T.NnsErrValue

    End Sub

    ''' <summary>
    ''' Enter in the start effective-date box, with item 29's copy flag at 1 and a non-zero leading
    ''' value, sets the mirroring request.
    ''' </summary>
    Private Sub txt有効日付F_KeyDown( _
                    ByVal sender As Object, _
                    ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt有効日付F.KeyDown

        If gudt項目Data(29).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                If txt有効日付F.Text = Nothing Then
                    Exit Sub
                End If
                If Val(txt有効日付F.Text) <> Nothing Then
                    gblnFromTo = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Caption click for the effective date, forwarded to subタグ処理 unless item 29's mintToTxtFlag is
    ''' 1.
    ''' </summary>
    Private Sub lbl有効日付_MouseClick( _
                    ByVal sender As Object, _
                    ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl有効日付.MouseClick

        '開始終了区分（0:開始、1:終了）
        If gudt項目Data(29).mintToTxtFlag <> 1 Then
            Call subタグ処理()
        End If
    End Sub

    ''' <summary>
    ''' As with the sales date, both effective-date combo buttons only forward clicks to subタグ処理.
    ''' </summary>
    Private Sub cbo有効日付F_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo有効日付F.Click

        Call subタグ処理()

    End Sub

    Private Sub cbo有効日付T_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo有効日付T.Click

        Call subタグ処理()

    End Sub

End Class
