' Holds the extraction-condition types and the input handling for the postal-code and
' aggregation-period range fields of the customer extraction form. Each range has a From box and a
' To box whose defaults, copy behaviour and combo positions come from gudt項目Data, entry 1 for
' postal code and entry 14 for the period. LostFocus handlers fill empty boxes with defaults,
' check that From is not greater than To, and report errors through the function panel and the
' shared flags gblnERR_On and gblnChk_Cancel. An Enter in a From box can set the shared gblnFromTo
' flag, which the period From box's LostFocus reads to copy its value into the To box and then
' clears.
Partial Public Class mFrmH1003KT
    Inherits System.Windows.Forms.Form

#Region " 読込情報 構造体 "
    ''' <summary>
    ''' A single From/To pair of Long values; 抽出条件 uses one for each range condition.
    ''' </summary>
    Structure FromTo
        Dim FromData As Long   '読込  From
        Dim ToData As Long   '読込  To
    End Structure
#End Region

#Region " 出力情報 構造体 "
    ''' <summary>
    ''' All text fields, one per condition, title, report header or printer setting.
    ''' </summary>
    Structure XmlData
        Dim Xml名称 As String
        Dim Xmlタイトル As String
        Dim Xml郵便番号 As String
        Dim Xml加入店舗 As String
        Dim Xml担当者 As String
        Dim Xml地区 As String
        Dim Xmlランク As String
        Dim Xml商圏 As String
        Dim Xml抽出リスト As String
        Dim Xml誕生月 As String
        Dim Xml自由区分1 As String
        Dim Xml自由区分2 As String
        Dim Xml自由区分3 As String
        Dim Xml自由区分4 As String
        Dim Xml自由区分5 As String
        Dim Xml自由区分6 As String
        Dim Xml性別 As String
        Dim Xml結婚 As String
        Dim Xml職業 As String
        Dim XmlDM発行 As String
        Dim Xml入会日付 As String
        Dim Xml集計期間 As String
        Dim Xml最終来店日 As String
        Dim Xml期間買上額 As String
        Dim Xml有効日付 As String
        Dim Xml売上日付 As String
        Dim Xml売上店舗 As String
        Dim Xml売上部門 As String
        Dim Xml売上商品 As String
        Dim Xml売上金額 As String
        Dim Xml売上回数 As String
        Dim Xml顧客番号 As String
        Dim Xml売上品番 As String
        Dim Xml発行店舗 As String
        Dim Xml売上メーカー As String
        Dim Xml売上PS As String
        Dim Xml売上属性 As String
        Dim Xml売上ゾーン As String
        Dim Xmlポイント As String
        Dim Xmlチェック1 As String
        Dim Xmlチェック2 As String
        Dim Xmlラジオ1 As String
        Dim Xmlラジオ2 As String
        Dim Xmlラジオ3 As String
        Dim Xml帳票ヘッダーA As String
        Dim Xml帳票ヘッダーB As String
        Dim Xml帳票ヘッダーC As String
        Dim Xml帳票ヘッダーD As String
        Dim Xmlプリンター As String
    End Structure
#End Region

#Region "条件パラメータ　構造体 "
    ''' <summary>
    ''' The extraction conditions: a Boolean target switch plus a From/To range for each criterion.
    ''' </summary>
    Structure 抽出条件
        Dim 対象区分 As Boolean          '対象区分
        Dim 郵便番号 As FromTo           '郵便番号
        Dim 加入店舗 As FromTo           '加入店舗
        Dim 担当者 As FromTo          '担当者
        Dim 地区 As FromTo           '地区
        Dim ランク As FromTo          'ランク
        Dim 商圏 As FromTo          '商圏
        Dim 抽出リスト As FromTo          '抽出リスト
        Dim 誕生月 As FromTo          '誕生月
        Dim 性別 As FromTo          '性別
        Dim 結婚 As FromTo          '結婚
        Dim 職業 As FromTo          '職業
        Dim DM発行 As FromTo          'DM発行
        Dim 入会日付 As FromTo          '入会日付
        Dim 集計期間 As FromTo          '集計期間
        Dim 最終来店日 As FromTo          '最終来店日
        Dim 期間買上額 As FromTo          '期間買上額
        Dim 自由区分1 As FromTo          '自由区分1
        Dim 自由区分2 As FromTo          '自由区分2
        Dim 自由区分3 As FromTo          '自由区分3
        Dim 自由区分4 As FromTo          '自由区分4
        Dim 自由区分5 As FromTo          '自由区分5
        Dim 自由区分6 As FromTo          '自由区分6
        Dim ポイント As FromTo          'ポイント
        Dim 有効日付 As FromTo          '有効日付
        Dim 顧客番号 As FromTo          '顧客番号
    End Structure
#End Region

#Region "郵便番号マスタ検索処理"
    ''' <summary>
    ''' Validates the postal-code To box when it loses focus and checks that the range runs upward.
    ''' </summary>
    Private Sub txt郵便番号T_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt郵便番号T.LostFocus
        Dim NewZCD As Integer
        Dim OldZCD As Integer

        ' The error flag is cleared first; the empty-box and range checks below may set it again.
        gblnERR_On = False
        ' Remembers the control that is receiving focus in gconCONTROL.
        gconCONTROL = Me.ActiveControl          '初期コントロール設定
        ' Nothing is checked while a cancel is pending or the box itself reports an input error.
        If Not (gblnChk_Cancel Or txt郵便番号T.NnsErrValue) Then
            '郵便番号範囲T  入力チェック
            If txt郵便番号T.Text = Nothing Then                                      '郵便番号範囲T データ無し
                ' An empty box gets item 1's default To value as a hyphenated seven-digit code,
                ' and focus is sent back to it.
                txt郵便番号T.Text = Format(gudt項目Data(1).mlngInitTo, "000-0000")
                txt郵便番号T.Focus()
                gblnERR_On = True
            End If
            ' The hyphen is removed and the rest read as a number, for example "150-0001" becomes
            ' 1500001, which is used to look up the kana and then formatted again as "150-0001".
            OldZCD = CInt(Replace(txt郵便番号T.Text, "-", ""))
            lbl郵便番号T.Text = fncZipcd_Nm_Get(OldZCD)           '郵便番号マスタからｶﾅの取得
            txt郵便番号T.Text = Format(OldZCD, "000-0000")

            '郵便番号範囲T  入力範囲チェック
            NewZCD = CInt(Replace(txt郵便番号T.Text, "-", ""))
            OldZCD = CInt(Replace(txt郵便番号F.Text, "-", ""))
            ' Both boxes are compared as plain numbers, so "150-0001" (1500001) is greater than
            ' "149-9999" (1499999) and would raise the error as the From value.
            If OldZCD > NewZCD Then
                With gobjCommDB                                             ' 初期処理
                    ' Message 16,16 is loaded from the message master and shown in the panel's
                    ' message area through display mode 5.
                    If .FncGET_MSG(16, 16) Then 'メッセージマスタの取得
                        CntFP.mcntFPstrMsg = .mstrMsg_1                     'メッセージ表示
                    End If
                End With
                CntFP.cntsubFP_Disp(5)
                txt郵便番号T.Focus()
                gblnERR_On = True
            Else           'エラー解除
                ' When the range is in order the panel message is cleared and gblnERR_On ends
                ' False, whatever the empty-box step set.
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
                gblnERR_On = False
            End If
        End If
        ' Set on every exit, including when the checks were skipped.
        gblnChk_Cancel = txt郵便番号T.NnsErrValue

    End Sub

    ''' <summary>
    ''' Enter in the From box marks that the To box should receive a copy, but only when item 1
    ''' allows copying.
    ''' </summary>
    Private Sub txt郵便番号F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt郵便番号F.KeyDown
        If gudt項目Data(1).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                If txt郵便番号F.Text = Nothing Then                      '開始コントロールのみ
                    Exit Sub
                End If
                ' Val stops at the hyphen, so "150-0001" gives 150 and sets the flag, while
                ' "000-0000" gives 0 and does not.
                If Val(txt郵便番号F.Text) <> 0 Then
                    gblnFromTo = True
                End If
            End If
        End If
    End Sub

    Private Sub lbl郵便番号_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl郵便番号.MouseClick
        ' When item 1's To-text flag is 1 the label click is ignored.
        If gudt項目Data(1).mintToTxtFlag = 1 Then                                 ' 範囲指定する/しない 取得
            Exit Sub
        End If
        subタグ処理()
    End Sub

    Private Sub cbo郵便番号F_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo郵便番号F.DropDown
        ' While the list is open the combo is widened to 146 pixels at X+152; after closing it
        ' shrinks to 20 pixels at X+277, keeping the right edge near X+298 so only the button
        ' stays visible.
        cbo郵便番号F.SetBounds(gudt項目Data(1).mintPosX + 152, gudt項目Data(1).mintPosY, 146, 20)
        cbo郵便番号F.MaxDropDownItems = 10
    End Sub

    Private Sub cbo郵便番号F_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo郵便番号F.DropDownClosed
        cbo郵便番号F.SetBounds(gudt項目Data(1).mintPosX + 277, gudt項目Data(1).mintPosY, 20, 20)
        cbo郵便番号F.Refresh()
        ' Moves focus to the next tab stop after the From text box, wrapping around if needed.
        Me.SelectNextControl(Me.txt郵便番号F, True, True, True, True)
    End Sub

    Private Sub cbo郵便番号T_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo郵便番号T.DropDown
        ' The same resizing for the To combo: 146 pixels at X+320 while open, right edge near
        ' X+466 when it shrinks back.
        cbo郵便番号T.SetBounds(gudt項目Data(1).mintPosX + 320, gudt項目Data(1).mintPosY, 146, 20)
        cbo郵便番号T.MaxDropDownItems = 10
    End Sub

    Private Sub cbo郵便番号T_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo郵便番号T.DropDownClosed
        cbo郵便番号T.SetBounds(gudt項目Data(1).mintPosX + 445, gudt項目Data(1).mintPosY, 20, 20)
        cbo郵便番号T.Refresh()
        Me.SelectNextControl(Me.txt郵便番号T, True, True, True, True)
    End Sub

    Private Sub cbo郵便番号F_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo郵便番号F.SelectionChangeCommitted
        Dim drT As DataRow
        ' The first item and no selection (-1) are ignored.
        If cbo郵便番号F.SelectedIndex <= 0 Then
            Exit Sub
        End If

        ' The combo position is used directly as a row index, so its items must be in the same
        ' order as gdtbZipMF rows.
        drT = gdtbZipMF.Rows(cbo郵便番号F.SelectedIndex)  '郵便番号マスタから　読込
        txt郵便番号F.Text = drT.Item("CD").ToString
        Dim ZCD As Integer = CInt(Replace(txt郵便番号F.Text, "-", ""))
        lbl郵便番号F.Text = fncZipcd_Nm_Get(ZCD)           '郵便番号マスタからｶﾅの取得
        txt郵便番号F.Text = Format(ZCD, "000-0000")
        ' With item 1's copy flag set, choosing a From code also fills the To box and its kana
        ' label.
        If gudt項目Data(1).mintCopyFlag = 1 Then
            txt郵便番号T.Text = txt郵便番号F.Text
            lbl郵便番号T.Text = lbl郵便番号F.Text
        End If

    End Sub

    Private Sub cbo郵便番号T_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo郵便番号T.SelectionChangeCommitted
        Dim drT As DataRow

        ' Reads the master row at the same position as the selected item, as the From handler
        ' does.
        drT = gdtbZipMF.Rows(cbo郵便番号T.SelectedIndex)  '郵便番号マスタから　読込
        txt郵便番号T.Text = drT.Item("CD").ToString
        Dim ZCD As Integer = CInt(Replace(txt郵便番号T.Text, "-", ""))
        lbl郵便番号T.Text = fncZipcd_Nm_Get(ZCD)           '郵便番号マスタからｶﾅの取得
        txt郵便番号T.Text = Format(ZCD, "000-0000")

    End Sub

    Private Sub txt郵便番号F_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt郵便番号F.KeyPress

        ' A hyphen is accepted only when exactly three characters are already typed, as in "150".
        If e.KeyChar = "-" And Len(txt郵便番号F.Text) <> 3 Then
            e.Handled = True
            Exit Sub
        End If
        ' A digit is refused once seven digits are present and nothing is selected: "150-0001"
        ' gives 7 - 0 = 7 and is refused, but with one character selected 7 - 1 = 6 lets the typed
        ' digit replace it. Other characters are not filtered here.
        If e.KeyChar Like "[0-9]" And Len(Replace(txt郵便番号F.Text, "-", "")) - txt郵便番号F.SelectionLength > 6 Then
            e.Handled = True
            Exit Sub
        End If

    End Sub

    Private Sub txt郵便番号T_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt郵便番号T.KeyPress

        ' Same hyphen and digit limits as the From box.
        If e.KeyChar = "-" And Len(txt郵便番号T.Text) <> 3 Then
            e.Handled = True
            Exit Sub
        End If
        If e.KeyChar Like "[0-9]" And Len(Replace(txt郵便番号T.Text, "-", "")) - txt郵便番号T.SelectionLength > 6 Then
            e.Handled = True
            Exit Sub
        End If
    End Sub

#End Region

#Region "集計期間TEXTBOXの処理"

    Private Sub txt集計期間F_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt集計期間F.DoubleClick
        subタグ処理()
    End Sub

    Private Sub txt集計期間F_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt集計期間F.LostFocus
        gblnERR_On = False
        gconCONTROL = Me.ActiveControl          '初期コントロール設定
        ' The period From box takes item 14's default From value when left empty, without moving
        ' focus.
        If Not (gblnChk_Cancel Or txt集計期間F.NnsErrValue) Then
            If txt集計期間F.Text = Nothing Then
                txt集計期間F.Text = gudt項目Data(14).mlngInitFrom
                gblnERR_On = True
            End If
            ' Copies From into To when an Enter set gblnFromTo.
            If gblnFromTo = True Then
                txt集計期間T.Text = txt集計期間F.Text
            End If
        End If

        ' gblnFromTo is cleared on every exit, so the copy request applies only to the next
        ' LostFocus.
        gblnFromTo = False
        gblnChk_Cancel = txt集計期間F.NnsErrValue
    End Sub

    Private Sub txt集計期間T_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt集計期間T.DoubleClick
        subタグ処理()
    End Sub

    Private Sub txt集計期間T_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt集計期間T.LostFocus
        gblnERR_On = False
        gconCONTROL = Me.ActiveControl          '初期コントロール設定
        If Not (gblnChk_Cancel Or txt集計期間T.NnsErrValue) Then
            '集計期間  入力チェック
            If txt集計期間T.Text = Nothing Then    '集計期間T データ無し
                ' An empty To box takes item 14's default To value and gets focus back.
                txt集計期間T.Text = gudt項目Data(14).mlngInitTo
                txt集計期間T.Focus()
                gblnERR_On = True
            End If

            '集計期間  入力範囲チェック
            If CInt(Replace(txt集計期間F.Text, "/", "")) > CInt(Replace(txt集計期間T.Text, "/", "")) Then
                With gobjCommDB
                    If .FncGET_MSG(16, 16) Then
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                End With
                CntFP.cntsubFP_Disp(5)
                txt集計期間T.Focus()
                gblnERR_On = True
            Else           'エラー解除
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
                gblnERR_On = False
            End If
        End If
        gblnChk_Cancel = txt集計期間T.NnsErrValue
    End Sub

    ''' <summary>
    ''' Same Enter behaviour as the postal-code From box, controlled by item 14's copy flag.
    ''' </summary>
    Private Sub txt集計期間F_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt集計期間F.KeyDown
        If gudt項目Data(14).mintCopyFlag = 1 Then
            If e.KeyCode = Keys.Enter Then
                If txt集計期間F.Text = Nothing Then                      '開始コントロールのみ
                    Exit Sub
                End If
                If Val(txt集計期間F.Text) <> 0 Then
                    gblnFromTo = True
                End If
            End If
        End If
    End Sub

    Private Sub lbl集計期間_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl集計期間.MouseClick
        ' When item 14's To-text flag is 1 the label click is ignored.
        If gudt項目Data(14).mintToTxtFlag = 1 Then                                 ' 範囲指定する/しない 取得
            Exit Sub
        End If
        subタグ処理()
    End Sub

    Private Sub cbo集計期間F_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo集計期間F.Click
        subタグ処理()
    End Sub

    Private Sub cbo集計期間T_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbo集計期間T.Click
        subタグ処理()
    End Sub

#End Region

End Class
