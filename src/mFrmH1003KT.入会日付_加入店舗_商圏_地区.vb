' Handles the paired From/To range inputs on the form for rank, join date, join store, 商圏 and 地区.
' Each field's settings come from gudt項目Data: index 5 for rank, 13 for join date, 2 for store, 6
' for 商圏 and 4 for 地区. Pressing Enter in a From box with a nonzero value sets the shared
' gblnFromTo flag. The From box's LostFocus then reads that flag, copies the value into the To box
' and clears it again, so KeyDown must come before LostFocus. A To box's LostFocus fills a blank
' with the configured initial value and compares From with To as integers; when From is larger it
' raises gblnERR_On and returns focus to To, otherwise it clears the message line. The dropdown
' handlers widen the combo boxes while open and shrink them to a 20-by-20 button when closed, a
' selection writes the chosen row's CD into the matching text box, and the subGet* helpers build
' keyed CD/NM tables once, while the shared table reference is still Nothing.
Partial Public Class mFrmH1003KT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ランクFコンボボックスのドロップダウンが閉じた時の処理
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub cboランクF_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboランクF.DropDownClosed
        'ドロップダウンが閉じた時の処理

        'カスタマイズ処理
        cboランクF.SetBounds(gudt項目Data(5).mintPosX + 277, gudt項目Data(5).mintPosY, 20, 20)
        ' The box was just shrunk to 20 by 20 at item 5's mintPosX+277; Refresh repaints it at
        ' that size before focus moves on to the rank To text box.
        cboランクF.Refresh()
        txtランクT.Focus()
    End Sub


    ''' <summary>
    ''' ランクTコンボボックスをドロップダウンした時の処理
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub cboランクT_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboランクT.DropDown
        'ドロップダウンした時の処理

        'カスタマイズ処理
        cboランクT.SetBounds(gudt項目Data(5).mintPosX + 320, gudt項目Data(5).mintPosY, 146, 20)

        'ドロップダウンに表示される項目数設定（デフォルトは8項目
        cboランクT.MaxDropDownItems = 10

    End Sub

    ''' <summary>
    ''' ランクTコンボボックスのドロップダウンが閉じた時の処理
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub cboランクT_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboランクT.DropDownClosed
        'ドロップダウンが閉じた時の処理


        'カスタマイズ処理
        cboランクT.SetBounds(gudt項目Data(5).mintPosX + 445, gudt項目Data(5).mintPosY, 20, 20)
        ' Closed, the button's right edge sits at +465, next to the open box's right edge at +466
        ' (320 plus 146); with mintPosX 100 the closed button covers 545–565 against 420–566 while
        ' open.
        cboランクT.Refresh()
        ' Focus is put on the rank To text box first so that SelectNextControl has a known
        ' starting point.
        txtランクT.Focus()
        ' Steps forward from the active control, counting only tab stops, entering nested
        ' containers and wrapping at the end, so focus lands on the control after txtランクT in tab
        ' order.
        SelectNextControl(Me.ActiveControl, True, True, True, True)

    End Sub
    ''' <summary>
    ''' ランクFコンボボックス選択された時の処理
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub cboランクF_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboランクF.SelectionChangeCommitted
        Dim objRow As DataRow

        ' SelectedIndex is used directly as a row number in gdtbRank, so the combo's items must be
        ' listed in the same order as that table's rows; picking the fourth item reads row index
        ' 3.
        objRow = gdtbRank.Rows(cboランクF.SelectedIndex)
        ' CD is converted with CInt and formatted with "####0", which drops leading zeros but
        ' keeps at least one digit: a CD of 42 gives "42" and a CD of 0 gives "0".
        txtランクF.Text = Format(CInt(objRow("CD")), "####0")
        ' When item 5's mintCopyFlag is 1, the chosen From rank is mirrored into the To box,
        ' giving a one-value range until the user changes To.
        If gudt項目Data(5).mintCopyFlag = 1 Then txtランクT.Text = txtランクF.Text
    End Sub

    ''' <summary>
    ''' ランクTコンボボックス選択された時の処理
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub cboランクT_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboランクT.SelectionChangeCommitted
        Dim objRow As DataRow

        ' Same row lookup as the From handler, using the To combo's index into gdtbRank.
        objRow = gdtbRank.Rows(cboランクT.SelectedIndex)
        ' Only the To text changes here; nothing is copied back to From, whatever the copy flag
        ' is.
        txtランクT.Text = Format(CInt(objRow("CD")), "####0")

    End Sub

    ''' <summary>
    ''' 入会日付Fダブルクリック時処理
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub txt入会日付F_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt入会日付F.DoubleClick

        ' Double-click hands off to subタグ処理, the same routine that the other double-click,
        ' label-click and combo-click handlers in this class call.
        Call subタグ処理()

    End Sub

    ''' <summary>
    ''' 入会日付Fフォーカスを失った時の処理 
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub txt入会日付F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt入会日付F.LostFocus
        ' ｴﾗｰ処理用の初期宣言（必ず記述）
        gblnERR_On = False
        'アクティブコントロール退避
        gconCONTROL = Me.ActiveControl

        ' 基本処理チェック（初期設定）
        'カスタマイズの処理チェック

        If (gblnChk_Cancel Or txt入会日付F.NnsErrValue = True) Then
        Else

            ' In Visual Basic, comparing a String with Nothing is also true for an empty string,
            ' so a cleared box takes this branch as well.
            If txt入会日付F.Text = Nothing Then
                ' A blank From is refilled with item 13's configured initial From value, and
                ' gblnERR_On is raised for this pass even though the box now holds a value.
                txt入会日付F.Text = gudt項目Data(13).mlngInitFrom
                gblnERR_On = True
            End If

            '範囲（FromTo）の場合
            If gblnFromTo Then
                ' gblnFromTo is set by the KeyDown handler when Enter was pressed on a nonzero
                ' value, so From is copied into To after Enter but not after Tab or a mouse move.
                txt入会日付T.Text = txt入会日付F.Text
            End If
        End If

        ' Cleared on every exit, including the skipped branch, so one Enter press affects at most
        ' this single LostFocus.
        gblnFromTo = False

        ' The box's own NnsErrValue is stored in gblnChk_Cancel; the next LostFocus handler among
        ' these fields reads it and skips its checks while it is true.
        gblnChk_Cancel = txt入会日付F.NnsErrValue
    End Sub

    ''' <summary>
    ''' 入会日付Tダブルクリック時処理
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub txt入会日付T_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt入会日付T.DoubleClick

        ' Same hand-off to subタグ処理 as the From box's double-click.
        Call subタグ処理()

    End Sub

    ''' <summary>
    ''' 入会日付Tフォーカスを失った時の処理 
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub txt入会日付T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt入会日付T.LostFocus
        ' ｴﾗｰ処理用の初期宣言（必ず記述）
        gblnERR_On = False
        'アクティブコントロール退避
        gconCONTROL = Me.ActiveControl

        ' 基本処理チェック（初期設定）
        'カスタマイズの処理チェック

        If gblnChk_Cancel Or txt入会日付T.NnsErrValue = True Then
        Else

            ' Empty text or Nothing is treated as blank, just like in the From handler.
            If txt入会日付T.Text = Nothing Then
                ' A blank To is filled with item 13's initial To value before the comparison
                ' below, so the comparison always has two values to read.
                txt入会日付T.Text = gudt項目Data(13).mlngInitTo
                ' Focus is pulled back to this box, so the user sees the default that was filled
                ' in.
                txt入会日付T.Focus()
                gblnERR_On = True
            End If

            '  日付Ｆ＞日付Ｔの場合、エラー
            If CInt(Replace(txt入会日付F.Text, "/", "")) > CInt(Replace(txt入会日付T.Text, "/", "")) Then
                'メッセージの設定
                If gobjCommDB.FncGET_MSG(16, 16) Then
                    ' If message 16,16 is fetched, its text is shown; if the fetch fails,
                    ' mcntFPstrMsg keeps whatever it held before and that is redisplayed.
                    CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
                Else
                End If

                'メッセージを表示－Ｆキーの設定
                CntFP.cntsubFP_Disp(5)

                'コントロールの設定
                txt入会日付T.Focus()
                ' gblnERR_On stays true for an out-of-order range, and focus has just been
                ' returned to the To box so the user can correct it.
                gblnERR_On = True
            Else
                ' Reached when From, with every "/" removed and converted by CInt, is not larger
                ' than To; texts 1/2/3 and 4/5/6 become 123 and 456, so the range passes and the
                ' message line is cleared.
                CntFP.mcntFPstrMsg = ""
                'メッセージを表示－Ｆキーの設定
                CntFP.cntsubFP_Disp(5)
                'ERR　OFF
                gblnERR_On = False
            End If
        End If

        ' Saved last, so an error that NnsErrValue reports on this box makes the next LostFocus
        ' handler skip its own validation.
        gblnChk_Cancel = txt入会日付T.NnsErrValue

    End Sub

    ''' <summary>
    ''' 入会日付Fでキーを押した時の処理 
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub txt入会日付F_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt入会日付F.KeyDown
        'TO設定可のコントロールのみ設定

        'TO入力可の時のみ判定
        If gudt項目Data(13).mintCopyFlag = 1 Then

            '範囲指定を追加
            'ENTERキーを押された場合
            If e.KeyCode = Keys.Enter Then
                'クリアされた場合は処理を行わない
                If txt入会日付F.Text = Nothing Then
                ElseIf Val(txt入会日付F.Text) <> 0 Then
                    ' Set only when item 13 allows copying, the key is Enter and Val of the text
                    ' is nonzero; "0", or text that Val reads as 0, leaves the flag as it was. The
                    ' From LostFocus that follows uses the flag and then clears it.
                    gblnFromTo = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' 「入会日」ラベルをクリックした時の処理
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub lbl入会日付_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl入会日付.MouseClick

        ' When item 13's mintToTxtFlag is 1, clicking the label does nothing; any other value
        ' calls subタグ処理.
        If gudt項目Data(13).mintToTxtFlag <> 1 Then Call subタグ処理()

    End Sub

#Region "Click(LostFocusが発生しない項目)"
    ''' <summary>
    ''' 入会日付Aクリック時処理 
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub cbo入会日付F_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo入会日付F.Click

        ' Clicking the From date combo calls subタグ処理 directly, the same call the date text boxes
        ' make on double-click.
        Call subタグ処理()

    End Sub

    ''' <summary>
    ''' 入会日付Aクリック時処理 
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub cbo入会日付T_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo入会日付T.Click

        ' Same direct call as the From date combo.
        Call subタグ処理()

    End Sub
#End Region

    ''' <summary>
    ''' 加入店舗名称取得
    ''' </summary>
    ''' <param name="intCd">店舗コード</param>
    Function fncTenpo_Nm_Get(ByVal intCd As Integer) As String

        Dim objRow As DataRow
        ' Rows.Find takes one value per primary-key column, and gdtbTenpo's key is the single CD
        ' column, so the array holds one element.
        Dim strKEY(0) As Object
        Dim strNM As String = Nothing


        ' The lookup runs only when item 2's mintFlag is 1; otherwise the function returns
        ' Nothing, which a Label shows as empty.
        If gudt項目Data(2).mintFlag = 1 Then
            '入力された値をキーに代入
            strKEY(0) = intCd

            '入力されたコードをキーにテーブルから該当レコード取得
            objRow = gdtbTenpo.Rows.Find(strKEY)

            'レコードが取得できた場合
            '名称を取得
            If Not objRow Is Nothing Then
                ' A code that is not in the table leaves strNM as Nothing, so an unknown store
                ' shows a blank name rather than an error.
                strNM = objRow("NM").ToString
            Else
                '取得できない場合、ブランク
            End If
        End If

        'Ｆ項目名称戻り値
        Return strNM
    End Function

    ''' <summary>
    ''' 加入店舗Fダブルクリック時処理
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub txt加入店舗F_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt加入店舗F.DoubleClick

        ' Same hand-off to subタグ処理 as the other double-click handlers.
        Call subタグ処理()

    End Sub

    ''' <summary>
    ''' 加入店舗Fフォーカスを失った時の処理 
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub txt加入店舗F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt加入店舗F.LostFocus
        ' ｴﾗｰ処理用の初期宣言（必ず記述）
        gblnERR_On = False
        'アクティブコントロール退避
        gconCONTROL = Me.ActiveControl
        Dim intCODE As Integer
        ' 基本処理チェック（初期設定）
        'カスタマイズの処理チェック

        If (gblnChk_Cancel Or txt加入店舗F.NnsErrValue = True) Then
        Else

            ' Blank or Nothing text is handled the same way as in the join-date From handler, but
            ' with item 2's settings.
            If txt加入店舗F.Text = Nothing Then
                ' The store box is refilled from item 2's initial From value, and the error flag
                ' is raised for this pass.
                txt加入店舗F.Text = gudt項目Data(2).mlngInitFrom
                gblnERR_On = True
            End If

            ' CInt raises an exception on text it cannot convert, so this line relies on the box
            ' holding a number by now; "0012" gives 12 for the name lookup.
            intCODE = CInt(txt加入店舗F.Text)

            'コード設定
            lbl加入店舗F.Text = fncTenpo_Nm_Get(intCODE)

            '範囲（FromTo）の場合
            If gblnFromTo Then
                ' On an Enter-driven range, both the code and the looked-up name are copied to the
                ' To side, so To needs no separate lookup here.
                txt加入店舗T.Text = txt加入店舗F.Text
                lbl加入店舗T.Text = lbl加入店舗F.Text
            End If
        End If

        ' Cleared whichever branch ran, so a later Tab out of this box does not copy again.
        gblnFromTo = False

        ' Passes this box's error state to the next LostFocus handler through the shared flag.
        gblnChk_Cancel = txt加入店舗F.NnsErrValue
    End Sub

    ''' <summary>
    ''' 加入店舗Tダブルクリック時処理
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub txt加入店舗T_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt加入店舗T.DoubleClick

        ' Same hand-off to subタグ処理.
        Call subタグ処理()

    End Sub

    ''' <summary>
    ''' 加入店舗Tフォーカスを失った時の処理 
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub txt加入店舗T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt加入店舗T.LostFocus
        ' ｴﾗｰ処理用の初期宣言（必ず記述）
        gblnERR_On = False
        'アクティブコントロール退避
        gconCONTROL = Me.ActiveControl
        Dim intCODE As Integer
        ' 基本処理チェック（初期設定）
        'カスタマイズの処理チェック

        If gblnChk_Cancel Or txt加入店舗T.NnsErrValue = True Then
        Else

            If txt加入店舗T.Text = Nothing Then
                ' A blank To is filled with item 2's initial To value before the range comparison.
                txt加入店舗T.Text = gudt項目Data(2).mlngInitTo
                ' Focus is returned to the To box after the default is filled in.
                txt加入店舗T.Focus()
                gblnERR_On = True
            End If

            '  加入店舗Ｆ＞加入店舗Ｔの場合、エラー
            If CInt(txt加入店舗F.Text) > CInt(txt加入店舗T.Text) Then
                'メッセージの設定
                If gobjCommDB.FncGET_MSG(16, 16) Then
                    ' The same message 16,16 as the date range is used for a store range in the
                    ' wrong order.
                    CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
                Else
                End If

                'メッセージを表示－Ｆキーの設定
                CntFP.cntsubFP_Disp(5)

                'コントロールの設定
                txt加入店舗T.Focus()
                ' Error flag stays raised; the To name label is not refreshed on this path.
                gblnERR_On = True
            Else
                ' Only when the range is in order (From ≤ To as integers, for example 5 and 12) is
                ' the To name looked up; after a failed check, lbl加入店舗T keeps its previous text.
                intCODE = CInt(txt加入店舗T.Text)

                'コード設定
                lbl加入店舗T.Text = fncTenpo_Nm_Get(intCODE)

                ' Clearing mcntFPstrMsg and redisplaying with 5 removes any range message left
                ' from an earlier failed check.
                CntFP.mcntFPstrMsg = ""
                'メッセージを表示－Ｆキーの設定
                CntFP.cntsubFP_Disp(5)
                'ERR　OFF
                gblnERR_On = False
            End If
        End If

        ' Hands this box's NnsErrValue to the next LostFocus handler.
        gblnChk_Cancel = txt加入店舗T.NnsErrValue

    End Sub

    ''' <summary>
    ''' 加入店舗Fでキーを押した時の処理 
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub txt加入店舗F_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt加入店舗F.KeyDown
        'TO設定可のコントロールのみ設定

        'TO入力可の時のみ判定
        If gudt項目Data(2).mintCopyFlag = 1 Then

            '範囲指定を追加
            'ENTERキーを押された場合
            If e.KeyCode = Keys.Enter Then
                'クリアされた場合は処理を行わない
                If txt加入店舗F.Text = Nothing Then
                ElseIf Val(txt加入店舗F.Text) <> 0 Then
                    ' Set only for Enter on a nonzero store code while item 2 allows copying;
                    ' txt加入店舗F_LostFocus reads the flag and then clears it.
                    gblnFromTo = True
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' 「加入店舗」ラベルをクリックした時の処理
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub lbl加入店舗_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl加入店舗.MouseClick

        ' When item 2's mintToTxtFlag is 1, the label click is ignored.
        If gudt項目Data(2).mintToTxtFlag <> 1 Then Call subタグ処理()

    End Sub

    ''' <summary>
    ''' 加入店舗Fコンボボックスをドロップダウンした時の処理
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub cbo加入店舗F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo加入店舗F.DropDown
        'ドロップダウンした時の処理

        'カスタマイズ処理
        cbo加入店舗F.SetBounds(gudt項目Data(2).mintPosX + 152, gudt項目Data(2).mintPosY, 146, 20)

        'ドロップダウンに表示される項目数設定（デフォルトは8項目
        cbo加入店舗F.MaxDropDownItems = 10

    End Sub

    ''' <summary>
    ''' 加入店舗Fコンボボックスのドロップダウンが閉じた時の処理
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub cbo加入店舗F_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo加入店舗F.DropDownClosed
        'ドロップダウンが閉じた時の処理

        cbo加入店舗F.SetBounds(gudt項目Data(2).mintPosX + 277, gudt項目Data(2).mintPosY, 20, 20)
        ' Closed, the box shrinks to 20 by 20 at mintPosX+277, so its right edge at +297 lines up
        ' with the open box's right edge at +298 (152 plus 146).
        cbo加入店舗F.Refresh()

        ' After a From pick, focus jumps to the store To text box, so the user continues with the
        ' upper bound.
        txt加入店舗T.Focus()

    End Sub

    ''' <summary>
    ''' 加入店舗Tコンボボックスをドロップダウンした時の処理
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub cbo加入店舗T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo加入店舗T.DropDown
        'ドロップダウンした時の処理

        'カスタマイズ処理
        cbo加入店舗T.SetBounds(gudt項目Data(2).mintPosX + 320, gudt項目Data(2).mintPosY, 146, 20)

        'ドロップダウンに表示される項目数設定（デフォルトは8項目
        cbo加入店舗T.MaxDropDownItems = 10

    End Sub


    ''' <summary>
    ''' 加入店舗Tコンボボックスのドロップダウンが閉じた時の処理
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub cbo加入店舗T_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo加入店舗T.DropDownClosed
        'ドロップダウンが閉じた時の処理

        cbo加入店舗T.SetBounds(gudt項目Data(2).mintPosX + 445, gudt項目Data(2).mintPosY, 20, 20)
        ' Repaints the box at its shrunk size at mintPosX+445, so its right edge lines up with the
        ' open box's right edge.
        cbo加入店舗T.Refresh()

        ' Focus is set on the To text box so that SelectNextControl starts from it.
        txt加入店舗T.Focus()
        ' Moves focus to the next tab stop after txt加入店舗T, wrapping around if it is the last one.
        SelectNextControl(Me.ActiveControl, True, True, True, True)
    End Sub

    ''' <summary>
    ''' 加入店舗Fコンボボックス選択された時の処理
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub cbo加入店舗F_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo加入店舗F.SelectionChangeCommitted
        Dim objRow As DataRow

        ' SelectedIndex indexes gdtbTenpo's rows directly, so the combo's items must follow the
        ' table's row order.
        objRow = gdtbTenpo.Rows(cbo加入店舗F.SelectedIndex)
        ' The code is written with "####0", so a CD of 7 shows as "7".
        txt加入店舗F.Text = Format(CInt(objRow("CD")), "####0")

        ' objRow("CD") is passed where an Integer is expected and is converted implicitly; the
        ' name comes back as Nothing when item 2's mintFlag is not 1.
        lbl加入店舗F.Text = fncTenpo_Nm_Get(objRow("CD"))

        ' With copying allowed, both the code and the name go to To, matching what the From
        ' LostFocus does after Enter.
        If gudt項目Data(2).mintCopyFlag = 1 Then
            txt加入店舗T.Text = txt加入店舗F.Text
            lbl加入店舗T.Text = lbl加入店舗F.Text
        End If

    End Sub

    ''' <summary>
    ''' 加入店舗Tコンボボックス選択された時の処理
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub cbo加入店舗T_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo加入店舗T.SelectionChangeCommitted
        Dim objRow As DataRow

        ' Same row-order rule as the From combo.
        objRow = gdtbTenpo.Rows(cbo加入店舗T.SelectedIndex)
        txt加入店舗T.Text = Format(CInt(objRow("CD")), "####0")
        ' The To name label is refreshed from the same row's CD without any range comparison.
        lbl加入店舗T.Text = fncTenpo_Nm_Get(objRow("CD"))

    End Sub
    '----------------------------------------------------------------------------
    '
    '   店舗集計の名称を取得する
    '
    '----------------------------------------------------------------------------
    Private Sub subGetTenpoNM()
        Dim objKEY(0) As DataColumn

        ' The table is built only once: while gdtbTenpo already exists nothing happens, so later
        ' calls reuse the loaded rows and never refresh them.
        If gdtbTenpo Is Nothing Then
            'データテーブルの設定
            gdtbTenpo = New DataTable
            ' Columns.Add with no type creates a String column, so this CD key is string-typed,
            ' unlike the Long key used in subGetTantoNM.
            objKEY(0) = gdtbTenpo.Columns.Add("CD")
            ' Setting the primary key is what lets fncTenpo_Nm_Get use Rows.Find on CD.
            gdtbTenpo.PrimaryKey = objKEY
            gdtbTenpo.Columns.Add("NM", GetType(String))

            '名称取得
            With gobjTenpo
                ' The company code from gintIni会社 is set on gobjTenpo before the fill call that
                ' follows.
                .mintKAISYA = gintIni会社
                .fncSQL_DataTable_Index_Get(gdtbTenpo)
            End With

        End If

    End Sub
    '----------------------------------------------------------------------------
    '
    '   メーカーの名称を取得する
    '
    '----------------------------------------------------------------------------
    Private Sub subGetmakerNM()
        Dim objKEY(0) As DataColumn

        ' Same one-time build as subGetTenpoNM, for gdtbMaker, with a string-typed CD key.
        If gdtbMaker Is Nothing Then
            'データテーブルの設定
            gdtbMaker = New DataTable
            objKEY(0) = gdtbMaker.Columns.Add("CD")
            gdtbMaker.PrimaryKey = objKEY
            gdtbMaker.Columns.Add("NM", GetType(String))

            '名称取得
            With gobjMaker
                ' Here the company is set through mintKaisya on gobjMaker.
                .mintKaisya = gintIni会社
                .fncSQL_DataTable_Index_Get(gdtbMaker)
            End With

        End If

    End Sub

    '----------------------------------------------------------------------------
    '
    '   部門の名称を取得する
    '
    '----------------------------------------------------------------------------
    Private Sub subGetBumonNM()
        Dim objKEY(0) As DataColumn

        ' One-time build for gdtbBumon; a table that already exists is left as it is.
        If gdtbBumon Is Nothing Then
            'データテーブルの設定
            gdtbBumon = New DataTable
            ' Untyped, so CD here is also a String column.
            objKEY(0) = gdtbBumon.Columns.Add("CD")
            gdtbBumon.PrimaryKey = objKEY
            gdtbBumon.Columns.Add("NM", GetType(String))

            '名称取得
            With gobjBumon
                .mintKaisya = gintIni会社
                .fncSQL_DataTable_Index_Get(gdtbBumon)
            End With

        End If

    End Sub

    '----------------------------------------------------------------------------
    '
    '   担当者の名称を取得する
    '
    '----------------------------------------------------------------------------
    Private Sub subGetTantoNM()
        Dim objKEY(0) As DataColumn

        ' One-time build for gdtbTanto.
        If gdtbTanto Is Nothing Then
            'データテーブルの設定
            gdtbTanto = New DataTable
            ' CD is typed Long here, so lookups on this table compare numeric keys.
            objKEY(0) = gdtbTanto.Columns.Add("CD", GetType(Long))
            gdtbTanto.PrimaryKey = objKEY
            gdtbTanto.Columns.Add("NM", GetType(String))

            '名称取得
            With gobjTanto
                .mintKAISYA = gintIni会社
                .fncSQL_DataTable_Index_Get(gdtbTanto)
            End With

        End If

    End Sub

    '----------------------------------------------------------------------------
    '
    '   郵便番号の名称を取得する
    '
    '----------------------------------------------------------------------------
    Private Sub subGetZipNM()
        Dim objKEY(0) As DataColumn

        ' Only the empty keyed structure with CD and NM1 is built here; the rows are loaded
        ' separately by subgdtbZipMF_Nm_Get.
        If gdtbZipMF Is Nothing Then
            'データテーブルの設定
            gdtbZipMF = New DataTable
            objKEY(0) = gdtbZipMF.Columns.Add("CD")
            gdtbZipMF.PrimaryKey = objKEY
            ' The name column in this table is NM1, not NM, and it takes the default String type.
            gdtbZipMF.Columns.Add("NM1")

        End If

    End Sub

    ''' <summary>
    ''' Reloads gdtbZipMF from scratch. gdtbZipMF must already exist, so subGetZipNM has to run
    ''' first; otherwise Clear is called on Nothing and throws.
    ''' </summary>
    Private Sub subgdtbZipMF_Nm_Get(ByVal intZip_Up As Integer)
        '前回と違う場合のみデータテーブルにかき直す。

        'クリア
        gdtbZipMF.Clear()

        ' The rows were cleared above on every call, whatever the value of intZip_Up.
        With gobjZipmf
            ' 郵便番号マスタの取得
            '日付が指定されている場合
            .mintKAISYA = gintIni会社
            ' Zero selects the plain fill; any other value goes to fncSQL_DataTable_Index_Get_1
            ' together with intZip_Up.
            If intZip_Up = 0 Then
                .fncSQL_DataTable_Index_Get(gdtbZipMF)
            Else
                .fncSQL_DataTable_Index_Get_1(gdtbZipMF, intZip_Up)
            End If

        End With
    End Sub

    '----------------------------------------------------------------------------
    '
    '   担当者の名称を取得する
    '
    '----------------------------------------------------------------------------
    Private Sub subGetSname(ByVal inMain As Integer, ByRef dtbSname As DataTable)
        Dim objKEY(0) As DataColumn

        ' dtbSname is passed ByRef, so when the caller passes Nothing the new table is assigned
        ' back to the caller's variable; a table that is already built is left untouched.
        If dtbSname Is Nothing Then
            'データテーブルの設定
            dtbSname = New DataTable
            ' Long-typed CD key, as in subGetTantoNM.
            objKEY(0) = dtbSname.Columns.Add("CD", GetType(Long))
            dtbSname.PrimaryKey = objKEY
            dtbSname.Columns.Add("NM", GetType(String))

            '名称取得
            With gobjSName
                .mintKaisya = gintIni会社
                ' inMain is handed to gobjSName through mintMain before the name fetch.
                .mintMain = inMain
                .fncSNAME_DataTable_Get_NM(dtbSname)
            End With

        End If

    End Sub

    ''' <summary>
    ''' Returns the 商圏 name for a code from gdtbSyoken when item 6's mintFlag is 1; it returns
    ''' Nothing when the flag is anything else or when the code is not in the table.
    ''' </summary>
    Function fncSyoken_Nm_Get(ByVal intCd As Integer) As String

        Dim objRow As DataRow
        Dim strKEY(0) As Object
        Dim strNM As String = Nothing


        If gudt項目Data(6).mintFlag = 1 Then
            '入力された値をキーに代入
            strKEY(0) = intCd

            '入力されたコードをキーにテーブルから該当レコード取得
            objRow = gdtbSyoken.Rows.Find(strKEY)

            'レコードが取得できた場合
            '名称を取得
            If Not objRow Is Nothing Then
                ' Found rows give NM as text; a missing row leaves the result Nothing.
                strNM = objRow("NM").ToString
            Else
                '取得できない場合、ブランク
            End If
        End If

        'Ｆ項目名称戻り値
        Return strNM
    End Function

    ''' <summary>
    ''' 商圏Fダブルクリック時処理
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub txt商圏F_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt商圏F.DoubleClick

        ' Same hand-off to subタグ処理.
        Call subタグ処理()

    End Sub

    ''' <summary>
    ''' 商圏Fフォーカスを失った時の処理 
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub txt商圏F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt商圏F.LostFocus
        ' ｴﾗｰ処理用の初期宣言（必ず記述）
        gblnERR_On = False
        'アクティブコントロール退避
        gconCONTROL = Me.ActiveControl

        ' 基本処理チェック（初期設定）
        'カスタマイズの処理チェック

        If (gblnChk_Cancel Or txt商圏F.NnsErrValue = True) Then
        Else

            If txt商圏F.Text = Nothing Then
                ' Blank 商圏 From is refilled from item 6's initial From value.
                txt商圏F.Text = gudt項目Data(6).mlngInitFrom
                gblnERR_On = True
            End If

            '範囲（FromTo）の場合
            If gblnFromTo Then
                ' Only the code is copied; no name label is updated here, unlike the store and 地区
                ' fields.
                txt商圏T.Text = txt商圏F.Text
            End If
        End If

        gblnFromTo = False

        ' Passes this box's error state to the next LostFocus handler.
        gblnChk_Cancel = txt商圏F.NnsErrValue
    End Sub

    ''' <summary>
    ''' 商圏Tダブルクリック時処理
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub txt商圏T_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt商圏T.DoubleClick

        Call subタグ処理()

    End Sub

    ''' <summary>
    ''' 商圏Tフォーカスを失った時の処理 
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub txt商圏T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt商圏T.LostFocus
        ' ｴﾗｰ処理用の初期宣言（必ず記述）
        gblnERR_On = False
        'アクティブコントロール退避
        gconCONTROL = Me.ActiveControl

        ' 基本処理チェック（初期設定）
        'カスタマイズの処理チェック

        If gblnChk_Cancel Or txt商圏T.NnsErrValue = True Then
        Else

            If txt商圏T.Text = Nothing Then
                ' A blank To is filled with item 6's initial To value before the range comparison.
                txt商圏T.Text = gudt項目Data(6).mlngInitTo
                ' Focus is returned to the To box after the default is filled in.
                txt商圏T.Focus()
                gblnERR_On = True
            End If

            '  商圏Ｆ＞商圏Ｔの場合、エラー
            If CInt(txt商圏F.Text) > CInt(txt商圏T.Text) Then
                'メッセージの設定
                If gobjCommDB.FncGET_MSG(16, 16) Then
                    ' Same message 16,16 as the other range errors.
                    CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
                Else
                End If

                'メッセージを表示－Ｆキーの設定
                CntFP.cntsubFP_Disp(5)

                'コントロールの設定
                txt商圏T.Focus()
                gblnERR_On = True
            Else
                ' Reached when From ≤ To as integers; for example 3 and 7 pass, while 9 and 4
                ' would have taken the error branch.
                CntFP.mcntFPstrMsg = ""
                'メッセージを表示－Ｆキーの設定
                CntFP.cntsubFP_Disp(5)
                'ERR　OFF
                gblnERR_On = False
            End If
        End If

        ' Shares the error state through gblnChk_Cancel.
        gblnChk_Cancel = txt商圏T.NnsErrValue

    End Sub

    ''' <summary>
    ''' 商圏Fでキーを押した時の処理 
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub txt商圏F_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt商圏F.KeyDown
        'TO設定可のコントロールのみ設定

        'TO入力可の時のみ判定
        If gudt項目Data(6).mintCopyFlag = 1 Then

            '範囲指定を追加
            'ENTERキーを押された場合
            If e.KeyCode = Keys.Enter Then
                'クリアされた場合は処理を行わない
                If txt商圏F.Text = Nothing Then
                ElseIf Val(txt商圏F.Text) <> 0 Then
                    ' Enter on a nonzero 商圏 code while item 6 allows copying arms the copy in
                    ' txt商圏F_LostFocus.
                    gblnFromTo = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' 「商圏」ラベルをクリックした時の処理
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub lbl商圏_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl商圏.MouseClick

        ' Label click is ignored when item 6's mintToTxtFlag is 1.
        If gudt項目Data(6).mintToTxtFlag <> 1 Then Call subタグ処理()

    End Sub

    ''' <summary>
    ''' 商圏Fコンボボックスをドロップダウンした時の処理
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub cbo商圏F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo商圏F.DropDown
        'ドロップダウンした時の処理

        'カスタマイズ処理
        cbo商圏F.SetBounds(gudt項目Data(6).mintPosX + 152, gudt項目Data(6).mintPosY, 146, 20)

        'ドロップダウンに表示される項目数設定（デフォルトは8項目
        cbo商圏F.MaxDropDownItems = 10

    End Sub

    ''' <summary>
    ''' 商圏Fコンボボックスのドロップダウンが閉じた時の処理
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub cbo商圏F_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo商圏F.DropDownClosed
        'ドロップダウンが閉じた時の処理

        cbo商圏F.SetBounds(gudt項目Data(6).mintPosX + 277, gudt項目Data(6).mintPosY, 20, 20)
        ' Repaints the shrunk button at mintPosX+277 for item 6.
        cbo商圏F.Refresh()

        ' Focus continues to the 商圏 To text box after a From pick.
        txt商圏T.Focus()

    End Sub

    ''' <summary>
    ''' 商圏Tコンボボックスをドロップダウンした時の処理
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub cbo商圏T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo商圏T.DropDown
        'ドロップダウンした時の処理

        'カスタマイズ処理
        cbo商圏T.SetBounds(gudt項目Data(6).mintPosX + 320, gudt項目Data(6).mintPosY, 146, 20)

        'ドロップダウンに表示される項目数設定（デフォルトは8項目
        cbo商圏T.MaxDropDownItems = 10

    End Sub


    ''' <summary>
    ''' 商圏Tコンボボックスのドロップダウンが閉じた時の処理
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub cbo商圏T_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo商圏T.DropDownClosed
        'ドロップダウンが閉じた時の処理

        cbo商圏T.SetBounds(gudt項目Data(6).mintPosX + 445, gudt項目Data(6).mintPosY, 20, 20)
        cbo商圏T.Refresh()

        txt商圏T.Focus()
        ' Moves focus past txt商圏T to the next tab stop.
        SelectNextControl(Me.ActiveControl, True, True, True, True)

    End Sub

    ''' <summary>
    ''' 商圏Fコンボボックス選択された時の処理
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub cbo商圏F_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo商圏F.SelectionChangeCommitted
        Dim objRow As DataRow

        ' SelectedIndex indexes gdtbSyoken's rows directly, so the combo's items must match the
        ' table's row order.
        objRow = gdtbSyoken.Rows(cbo商圏F.SelectedIndex)
        txt商圏F.Text = Format(CInt(objRow("CD")), "####0")

        ' Copies only the code into To when item 6's mintCopyFlag is 1.
        If gudt項目Data(6).mintCopyFlag = 1 Then txt商圏T.Text = txt商圏F.Text

    End Sub

    ''' <summary>
    ''' 商圏Tコンボボックス選択された時の処理
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub cbo商圏T_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo商圏T.SelectionChangeCommitted
        Dim objRow As DataRow

        ' Same row-order rule as the From combo.
        objRow = gdtbSyoken.Rows(cbo商圏T.SelectedIndex)
        txt商圏T.Text = Format(CInt(objRow("CD")), "####0")

    End Sub

    ''' <summary>
    ''' Same lookup as fncTenpo_Nm_Get, but against gdtbChiku and gated on item 4's mintFlag.
    ''' </summary>
    Function fncChiku_Nm_Get(ByVal intCd As Integer) As String

        Dim objRow As DataRow
        Dim strKEY(0) As Object
        Dim strNM As String = Nothing

        If gudt項目Data(4).mintFlag = 1 Then
            '入力された値をキーに代入
            strKEY(0) = intCd

            '入力されたコードをキーにテーブルから該当レコード取得
            objRow = gdtbChiku.Rows.Find(strKEY)

            'レコードが取得できた場合
            '名称を取得
            If Not objRow Is Nothing Then
                ' Missing codes leave the result Nothing, which shows as a blank label.
                strNM = objRow("NM").ToString
            Else
                '取得できない場合、ブランク
            End If
        End If

        'Ｆ項目名称戻り値
        Return strNM
    End Function

    ''' <summary>
    ''' 地区Fダブルクリック時処理
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub txt地区F_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt地区F.DoubleClick

        ' Same hand-off to subタグ処理.
        Call subタグ処理()

    End Sub

    ''' <summary>
    ''' 地区Fフォーカスを失った時の処理 
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub txt地区F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt地区F.LostFocus
        ' ｴﾗｰ処理用の初期宣言（必ず記述）
        gblnERR_On = False
        'アクティブコントロール退避
        gconCONTROL = Me.ActiveControl

        ' 基本処理チェック（初期設定）
        'カスタマイズの処理チェック

        If (gblnChk_Cancel Or txt地区F.NnsErrValue = True) Then
        Else

            If txt地区F.Text = Nothing Then
                ' Blank 地区 From is refilled from item 4's initial From value.
                txt地区F.Text = gudt項目Data(4).mlngInitFrom
                gblnERR_On = True
            End If


            ' Declared inside the Else block, so it exists only in this branch; CInt needs numeric
            ' text here.
            Dim intCODE As Integer = CInt(txt地区F.Text)
            lbl地区F.Text = fncChiku_Nm_Get(intCODE)

            '範囲（FromTo）の場合
            If gblnFromTo Then
                ' After Enter, both the code and the name label are mirrored into the To side.
                txt地区T.Text = txt地区F.Text
                lbl地区T.Text = lbl地区F.Text
            End If
        End If

        ' Cleared on every exit, so the copy happens at most once per Enter.
        gblnFromTo = False

        gblnChk_Cancel = txt地区F.NnsErrValue
    End Sub

    ''' <summary>
    ''' 地区Tダブルクリック時処理
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub txt地区T_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt地区T.DoubleClick

        Call subタグ処理()

    End Sub

    ''' <summary>
    ''' 地区Tフォーカスを失った時の処理 
    ''' </summary>
    ''' <param name="sender">このメソッドを呼び出したオブジェクトが入ります</param>
    ''' <param name="e">イベントが発生した時の状況の追加情報が入ります</param>
    Private Sub txt地区T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt地区T.LostFocus
        ' ｴﾗｰ処理用の初期宣言（必ず記述）
        gblnERR_On = False
        'アクティブコントロール退避
        gconCONTROL = Me.ActiveControl

        ' 基本処理チェック（初期設定）
        'カスタマイズの処理チェック

        If gblnChk_Cancel Or txt地区T.NnsErrValue = True Then
        Else

            If txt地区T.Text = Nothing Then
                ' A blank To is filled with item 4's initial To value before the range comparison.
                txt地区T.Text = gudt項目Data(4).mlngInitTo
                ' Focus is returned to the To box after the default is filled in.
                txt地区T.Focus()
                gblnERR_On = True
            End If

            '  地区Ｆ＞地区Ｔの場合、エラー
            If CInt(txt地区F.Text) > CInt(txt地区T.Text) Then
                'メッセージの設定
                If gobjCommDB.FncGET_MSG(16, 16) Then
                    ' Same message 16,16 as the other range errors.
                    CntFP.mcntFPstrMsg = gobjCommDB.mstrMsg_1
                Else
                End If

                'メッセージを表示－Ｆキーの設定
                CntFP.cntsubFP_Disp(5)

                'コントロールの設定
                txt地区T.Focus()
                gblnERR_On = True
            Else
                ' Reached when From ≤ To; only then is the To name refreshed, so after an
                ' out-of-order range lbl地区T still shows the earlier name.
                Dim intCODE As Integer = CInt(txt地区T.Text)
                lbl地区T.Text = fncChiku_Nm_Get(intCODE)

                CntFP.mcntFPstrMsg = ""
                'メッセージを表示－Ｆキーの設定
                CntFP.cntsubFP_Disp(5)
                'ERR　OFF
                gblnERR_On = False
            End If
        End If

        ' Hands this box's NnsErrValue to the next LostFocus handler through gblnChk_Cancel.
        gblnChk_Cancel = txt地区T.NnsErrValue

    End Sub
End Class
