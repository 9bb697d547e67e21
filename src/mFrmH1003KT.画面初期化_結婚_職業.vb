' Runs the paired From/To range boxes of a search-condition screen for the items 最終来店日, 期間買上額, 結婚
' and 職業, and fills every condition box on the screen with its starting value. Each item's
' settings come from the shared gudt項目Data array at a fixed index (15, 16, 10 and 11 here).
' Pressing Enter with a nonzero value in a From box sets the shared gblnFromTo flag when the
' item's mintCopyFlag is 1. The From box's LostFocus then copies that value into the To box and
' clears the flag. The To box's LostFocus fills a blank with the default and checks From ≤ To,
' showing a message through CntFP and returning focus if the check fails. All handlers share
' gblnERR_On, gconCONTROL and gblnChk_Cancel, and gblnChk_Cancel is carried from one LostFocus to
' the next.
Option Strict Off
Option Explicit On

Partial Public Class mFrmH1003KT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter in the From box arms the copy to the To box: gblnFromTo is set only when item 15's
    ''' mintCopyFlag is 1. It is read and cleared by the From box's LostFocus handler.
    ''' </summary>
    Private Sub txt最終来店日F_KeyDown(sender As Object, e As KeyEventArgs) Handles txt最終来店日F.KeyDown
        If (gudt項目Data(15).mintCopyFlag = 1) AndAlso (e.KeyCode = Keys.Enter) Then
            If txt最終来店日F.Text = vbNullString Then Exit Sub
            ' Val returns 0 for "0", for "0000/00/00" and for non-numeric text, so a zero or
            ' meaningless entry never arms the copy.
            If Val(txt最終来店日F.Text) = 0 Then Exit Sub
            gblnFromTo = True
        End If
    End Sub

    ''' <summary>
    ''' The label click reaches subタグ処理 only when item 15's mintToTxtFlag is not 1; any other value,
    ''' including 0, lets the click through.
    ''' </summary>
    Private Sub lbl最終来店日_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbl最終来店日.MouseClick
        If gudt項目Data(15).mintToTxtFlag <> 1 Then subタグ処理()
    End Sub

    ''' <summary>
    ''' The combo boxes call subタグ処理 without checking mintToTxtFlag, unlike the label.
    ''' </summary>
    Private Sub cbo最終来店日F_Click(sender As Object, e As EventArgs) Handles cbo最終来店日F.Click
        subタグ処理()
    End Sub
    Private Sub cbo最終来店日T_Click(sender As Object, e As EventArgs) Handles cbo最終来店日T.Click
        subタグ処理()
    End Sub

    Private Sub txt期間買上額F_DoubleClick(sender As Object, e As EventArgs) Handles txt期間買上額F.DoubleClick
        subタグ処理()
    End Sub
    ''' <summary>
    ''' Leaving the From box restores a blank entry to item 16's default and mirrors the value into
    ''' the To box if Enter armed the copy. The From ≤ To check is left to the To box handler.
    ''' </summary>
    Private Sub txt期間買上額F_LostFocus(sender As Object, e As EventArgs) Handles txt期間買上額F.LostFocus
        ' The flag is reset first so each LostFocus starts clean. It becomes True only when a
        ' blank is replaced by a default or, in To boxes, when the range check fails.
        gblnERR_On = False
        gconCONTROL = Me.ActiveControl
        '-------- キャンセルなら処理しない --------
        If gblnChk_Cancel = True Or txt期間買上額F.NnsErrValue Then  'キャンセルまたはエラー(エラーだとGotFoucsをとおらない)
        Else
            If txt期間買上額F.Text = vbNullString Then
                ' Assigning the Long default straight to Text depends on Option Strict Off for the
                ' implicit conversion.
                txt期間買上額F.Text = gudt項目Data(16).mlngInitFrom
                gblnERR_On = True
            End If
            ' Example: with mintCopyFlag 1, typing 5000, pressing Enter and leaving the box sets
            ' To to 5000 as well, giving the single-value range 5000–5000.
            If gblnFromTo = True Then
                txt期間買上額T.Text = txt期間買上額F.Text
            End If
        End If

        ' Cleared even on cancel or error, so an earlier Enter can never trigger a copy on a later
        ' field.
        gblnFromTo = False
        '-------- キャンセル時用 --------
        gblnChk_Cancel = txt期間買上額F.NnsErrValue
    End Sub
    Private Sub txt期間買上額T_DoubleClick(sender As Object, e As EventArgs) Handles txt期間買上額T.DoubleClick
        subタグ処理()
    End Sub
    Private Sub txt期間買上額T_LostFocus(sender As Object, e As EventArgs) Handles txt期間買上額T.LostFocus '5/29
        gblnERR_On = False
        gconCONTROL = Me.ActiveControl
        '-------- キャンセルなら処理しない --------
        If gblnChk_Cancel = True Or txt期間買上額T.NnsErrValue Then  'キャンセルまたはエラー(エラーだとGotFoucsをとおらない)
        Else
            ' A blank To box gets item 16's default and keeps focus.
            If txt期間買上額T.Text = vbNullString Then
                txt期間買上額T.Text = gudt項目Data(16).mlngInitTo
                txt期間買上額T.Focus()
                gblnERR_On = True
            End If
            ' The values are compared as integers rather than as text, so From 900 and To 1000
            ' pass even though "900" sorts after "1000" as a string.
            If CLng(txt期間買上額F.Text) > CLng(txt期間買上額T.Text) Then
                ' mcntFPstrMsg is replaced only when FncGET_MSG(16, 16) returns True; otherwise
                ' the previous text is shown. Focus then goes back to the To box.
                With gobjCommDB
                    If .FncGET_MSG(16, 16) Then CntFP.mcntFPstrMsg = .mstrMsg_1
                End With
                CntFP.cntsubFP_Disp(5)
                txt期間買上額T.Focus()
                gblnERR_On = True
            Else
                ' A valid range clears the message area and sets gblnERR_On back to False. This
                ' also undoes the True set just above when a blank was filled with the default.
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
                gblnERR_On = False
            End If
        End If
        '-------- キャンセル時用 --------
        gblnChk_Cancel = txt期間買上額T.NnsErrValue
    End Sub
    Private Sub txt期間買上額F_KeyDown(sender As Object, e As KeyEventArgs) Handles txt期間買上額F.KeyDown
        If (gudt項目Data(16).mintCopyFlag = 1) AndAlso (e.KeyCode = Keys.Enter) Then
            If txt期間買上額F.Text = vbNullString Then Exit Sub
            If Val(txt期間買上額F.Text) = 0 Then Exit Sub
            gblnFromTo = True
        End If
    End Sub
    Private Sub lbl期間買上額_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbl期間買上額.MouseClick
        If gudt項目Data(16).mintToTxtFlag <> 1 Then subタグ処理()
    End Sub


    '********************************************************************************
    '*  機能：画面に初期値をセットする
    '********************************************************************************
    Private Sub sub画面初期化()
        ' A value under 1000 is treated as a three-digit prefix and widened to a full range. For
        ' example, InitFrom 123 gives "123-0000" and InitTo 123 gives "123-9999", covering every
        ' code that starts with 123.
        If gudt項目Data(1).mlngInitFrom < 1000 Then
            txt郵便番号F.Text = Format(gudt項目Data(1).mlngInitFrom, "000") & "-0000"
        Else
            ' A seven-digit value is split directly, for example 1234567 gives "123-4567".
            txt郵便番号F.Text = Format(gudt項目Data(1).mlngInitFrom, "000-0000")
        End If
        If gudt項目Data(1).mlngInitTo < 1000 Then
            txt郵便番号T.Text = Format(gudt項目Data(1).mlngInitTo, "000") & "-9999"
        Else
            txt郵便番号T.Text = Format(gudt項目Data(1).mlngInitTo, "000-0000")
        End If
        lbl郵便番号F.Text = vbNullString
        lbl郵便番号T.Text = vbNullString

        ' "#0" still prints one digit, so a default of 0 shows as "0" rather than blank. Each name
        ' label next to a code box is cleared together with its box.
        txt加入店舗F.Text = Format(gudt項目Data(2).mlngInitFrom, "#0")
        txt加入店舗T.Text = Format(gudt項目Data(2).mlngInitTo, "#0")
        lbl加入店舗F.Text = vbNullString
        lbl加入店舗T.Text = vbNullString

        txt担当者F.Text = Format(gudt項目Data(3).mlngInitFrom, "#0")
        txt担当者T.Text = Format(gudt項目Data(3).mlngInitTo, "#0")
        lbl担当者F.Text = vbNullString
        lbl担当者T.Text = vbNullString

        txt地区F.Text = Format(gudt項目Data(4).mlngInitFrom, "#0")
        txt地区T.Text = Format(gudt項目Data(4).mlngInitTo, "#0")
        lbl地区F.Text = vbNullString
        lbl地区T.Text = vbNullString

        txtランクF.Text = Format(gudt項目Data(5).mlngInitFrom, "#0")
        txtランクT.Text = Format(gudt項目Data(5).mlngInitTo, "#0")
        lblランクF.Text = vbNullString
        lblランクT.Text = vbNullString

        txt商圏F.Text = Format(gudt項目Data(6).mlngInitFrom, "#0")
        txt商圏T.Text = Format(gudt項目Data(6).mlngInitTo, "#0")
        lbl商圏F.Text = vbNullString
        lbl商圏T.Text = vbNullString

        txt抽出リストF.Text = Format(gudt項目Data(7).mlngInitFrom, "#0")
        txt抽出リストT.Text = Format(gudt項目Data(7).mlngInitTo, "#0")
        lbl抽出リストF.Text = vbNullString
        lbl抽出リストT.Text = vbNullString

        txt誕生月F.Text = Format(gudt項目Data(8).mlngInitFrom, "#0")
        txt誕生月T.Text = Format(gudt項目Data(8).mlngInitTo, "#0")

        txt性別F.Text = Format(gudt項目Data(9).mlngInitFrom, "0")
        txt性別T.Text = Format(gudt項目Data(9).mlngInitTo, "0")

        txt結婚F.Text = Format(gudt項目Data(10).mlngInitFrom, "0")
        txt結婚T.Text = Format(gudt項目Data(10).mlngInitTo, "0")

        txt職業F.Text = Format(gudt項目Data(11).mlngInitFrom, "#0")
        txt職業T.Text = Format(gudt項目Data(11).mlngInitTo, "#0")
        lbl職業F.Text = vbNullString
        lbl職業T.Text = vbNullString

        'M100 2013/03/22 5インチ化
        txtDM発行F.Text = Format(gudt項目Data(12).mlngInitFrom, "0")
        txtDM発行T.Text = Format(gudt項目Data(12).mlngInitTo, "0")
        ' The date defaults are yyyymmdd numbers laid out by the mask, for example 20130401
        ' becomes "2013/04/01".
        txt入会日付F.Text = Format(gudt項目Data(13).mlngInitFrom, "0000/00/00")
        txt入会日付T.Text = Format(gudt項目Data(13).mlngInitTo, "0000/00/00")

        ' The indices do not follow screen order (29 here, 30 for 売上回数, 34 for 売上メーカー). Any change
        ' must keep the same index as the handlers and other readers of gudt項目Data use for that
        ' item.
        txt有効日付F.Text = Format(gudt項目Data(29).mlngInitFrom, "0000/00/00")
        txt有効日付T.Text = Format(gudt項目Data(29).mlngInitTo, "0000/00/00")

        txt集計期間F.Text = Format(gudt項目Data(14).mlngInitFrom, "0000/00/00")
        txt集計期間T.Text = Format(gudt項目Data(14).mlngInitTo, "0000/00/00")

        'M302 2013/07/11 5インチ化
        txt最終来店日F.Text = Format(gudt項目Data(15).mlngInitFrom, "0000/00/00")
        txt最終来店日T.Text = Format(gudt項目Data(15).mlngInitTo, "0000/00/00")
        ' The mask adds thousands separators, for example 1234567 becomes "1,234,567". The To
        ' handler converts this text back with CLng for its comparison.
        txt期間買上額F.Text = Format(gudt項目Data(16).mlngInitFrom, "####,##0")
        txt期間買上額T.Text = Format(gudt項目Data(16).mlngInitTo, "####,##0")

        txt自由区分1F.Text = Format(gudt項目Data(17).mlngInitFrom, "#0")
        txt自由区分1T.Text = Format(gudt項目Data(17).mlngInitTo, "#0")
        lbl自由区分1F.Text = vbNullString
        lbl自由区分1T.Text = vbNullString

        txt自由区分2F.Text = Format(gudt項目Data(18).mlngInitFrom, "#0")
        txt自由区分2T.Text = Format(gudt項目Data(18).mlngInitTo, "#0")
        lbl自由区分2F.Text = vbNullString
        lbl自由区分2T.Text = vbNullString

        txt自由区分3F.Text = Format(gudt項目Data(19).mlngInitFrom, "#0")
        txt自由区分3T.Text = Format(gudt項目Data(19).mlngInitTo, "#0")
        lbl自由区分3F.Text = vbNullString
        lbl自由区分3T.Text = vbNullString

        txt自由区分4F.Text = Format(gudt項目Data(20).mlngInitFrom, "#0")
        txt自由区分4T.Text = Format(gudt項目Data(20).mlngInitTo, "#0")
        lbl自由区分4F.Text = vbNullString
        lbl自由区分4T.Text = vbNullString

        txt自由区分5F.Text = Format(gudt項目Data(21).mlngInitFrom, "#0")
        txt自由区分5T.Text = Format(gudt項目Data(21).mlngInitTo, "#0")
        lbl自由区分5F.Text = vbNullString
        lbl自由区分5T.Text = vbNullString

        txt自由区分6F.Text = Format(gudt項目Data(22).mlngInitFrom, "#0")
        txt自由区分6T.Text = Format(gudt項目Data(22).mlngInitTo, "#0")
        lbl自由区分6F.Text = vbNullString
        lbl自由区分6T.Text = vbNullString

        txt売上日付F.Text = Format(gudt項目Data(23).mlngInitFrom, "0000/00/00")
        txt売上日付T.Text = Format(gudt項目Data(23).mlngInitTo, "0000/00/00")

        txt売上店舗F.Text = Format(gudt項目Data(24).mlngInitFrom, "#0")
        txt売上店舗T.Text = Format(gudt項目Data(24).mlngInitTo, "#0")

        lbl売上店舗F.Text = vbNullString
        lbl売上店舗T.Text = vbNullString

        'M359 2013/08/02追加メーカー条件
        txt売上メーカーF.Text = Format(gudt項目Data(34).mlngInitFrom, "#0")
        txt売上メーカーT.Text = Format(gudt項目Data(34).mlngInitTo, "#0")
        lbl売上メーカーF.Text = vbNullString
        lbl売上メーカーT.Text = vbNullString
        ' mintmaker_Max on gFrmメーカー選択 is zeroed together with the maker boxes.
        gFrmメーカー選択.mintmaker_Max = 0
        txt売上部門F.Text = Format(gudt項目Data(25).mlngInitFrom, "#0")
        txt売上部門T.Text = Format(gudt項目Data(25).mlngInitTo, "#0")
        lbl売上部門F.Text = vbNullString
        lbl売上部門T.Text = vbNullString

        txt売上商品F.Text = Format(gudt項目Data(26).mlngInitFrom, "#0")
        txt売上商品T.Text = Format(gudt項目Data(26).mlngInitTo, "#0")
        lbl売上商品F.Text = vbNullString
        lbl売上商品T.Text = vbNullString

        ' 売上金額 and 売上回数 use "#,##0", so 0 shows as "0" and 12345 as "12,345".
        txt売上金額F.Text = Format(gudt項目Data(27).mlngInitFrom, "#,##0")
        txt売上金額T.Text = Format(gudt項目Data(27).mlngInitTo, "#,##0")

        txt売上回数F.Text = Format(gudt項目Data(30).mlngInitFrom, "#,##0")
        txt売上回数T.Text = Format(gudt項目Data(30).mlngInitTo, "#,##0")

        txtポイントF.Text = Format(gudt項目Data(28).mlngInitFrom, "#0")
        txtポイントT.Text = Format(gudt項目Data(28).mlngInitTo, "#0")

        txt売上PSF.Text = Format(gudt項目Data(35).mlngInitFrom, "0")
        txt売上PST.Text = Format(gudt項目Data(35).mlngInitTo, "0")

        txt売上属性F.Text = Format(gudt項目Data(36).mlngInitFrom, "0")
        txt売上属性T.Text = Format(gudt項目Data(36).mlngInitTo, "0")

        txt売上ゾーンF.Text = Format(gudt項目Data(37).mlngInitFrom, "0")
        txt売上ゾーンT.Text = Format(gudt項目Data(37).mlngInitTo, "0")
        lbl売上ゾーンF.Text = vbNullString
        lbl売上ゾーンT.Text = vbNullString

        ' mintBumon_Max and mintTenpo_Max on the department and store forms are zeroed together
        ' with their condition boxes.
        gFrm部門選択.mintBumon_Max = 0
        gFrm売上店舗選択.mintTenpo_Max = 0

        'M329 2013/05/17 5インチ化 ここから
        txt顧客F.Text = Format(gudt項目Data(31).mlngInitFrom, "#0")
        txt顧客T.Text = Format(gudt項目Data(31).mlngInitTo, "#0")

        ' Item 32 takes the string defaults mstrInitFrom/mstrInitTo as they are, without a numeric
        ' format.
        txt売上品番F.Text = gudt項目Data(32).mstrInitFrom
        txt売上品番T.Text = gudt項目Data(32).mstrInitTo
        lbl売上品番F.Text = ""
        lbl売上品番T.Text = ""
        '---------------------------------------------
        'H330 2013/07/02　メニューで発行店の指定のない時は、0を設定
        txt発行店舗.Text = "0"
        ' The issuing-store box is always set to "0" with a fixed label, not taken from
        ' gudt項目Data.
        lbl発行店舗名.Text = "発行店条件ナシ"
        'M329 2013/05/17 5インチ化 ここまで
        '-------------------------------------------
        gFkey(1) = True
        gFkey(3) = True
        gFkey(11) = True
        gFkey(12) = False
        gFkey(13) = True
        gFkey(17) = True
        subFkey_Function()
        ' The cancel flag is cleared before the focus move, so the next LostFocus handler runs its
        ' checks instead of skipping them.
        gblnChk_Cancel = False 'キャンセルフラグイニシャル
        txt顧客F.Focus()
    End Sub

    Private Sub txt結婚F_DoubleClick(sender As Object, e As EventArgs) Handles txt結婚F.DoubleClick
        subタグ処理()
    End Sub

    ''' <summary>
    ''' This follows the same flow as the 期間買上額 From box, but for item 10, whose default was
    ''' formatted with "0".
    ''' </summary>
    Private Sub txt結婚F_LostFocus(sender As Object, e As EventArgs) Handles txt結婚F.LostFocus
        gblnERR_On = False
        gconCONTROL = Me.ActiveControl
        '-------- キャンセルなら処理しない --------
        If gblnChk_Cancel = True Or txt結婚F.NnsErrValue Then  'キャンセルまたはエラー(エラーだとGotFoucsをとおらない)
        Else
            ' A blank entry gets item 10's default and raises gblnERR_On. Focus is not forced back
            ' here, unlike in the To box.
            If txt結婚F.Text = vbNullString Then
                txt結婚F.Text = gudt項目Data(10).mlngInitFrom
                gblnERR_On = True
            End If
            If gblnFromTo = True Then
                txt結婚T.Text = txt結婚F.Text
            End If
        End If

        gblnFromTo = False
        '-------- キャンセル時用 --------
        gblnChk_Cancel = txt結婚F.NnsErrValue
    End Sub

    Private Sub txt結婚T_DoubleClick(sender As Object, e As EventArgs) Handles txt結婚T.DoubleClick
        subタグ処理()
    End Sub

    ''' <summary>
    ''' This follows the same flow as the 期間買上額 To box, for item 10.
    ''' </summary>
    Private Sub txt結婚T_LostFocus(sender As Object, e As EventArgs) Handles txt結婚T.LostFocus
        gblnERR_On = False
        gconCONTROL = Me.ActiveControl
        '-------- キャンセルなら処理しない --------
        If gblnChk_Cancel = True Or txt結婚T.NnsErrValue Then  'キャンセルまたはエラー(エラーだとGotFoucsをとおらない)
        Else
            If txt結婚T.Text = vbNullString Then
                txt結婚T.Text = gudt項目Data(10).mlngInitTo
                txt結婚T.Focus()
                gblnERR_On = True
            End If
            ' The values are compared with CInt here rather than CLng. After the blank fill above
            ' neither box is empty, so both sides hold text to convert.
            If CInt(txt結婚F.Text) > CInt(txt結婚T.Text) Then
                With gobjCommDB
                    If .FncGET_MSG(16, 16) Then CntFP.mcntFPstrMsg = .mstrMsg_1
                End With
                CntFP.cntsubFP_Disp(5)
                txt結婚T.Focus()
                gblnERR_On = True
            Else
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
                gblnERR_On = False
            End If
        End If

        '-------- キャンセル時用 --------
        gblnChk_Cancel = txt結婚T.NnsErrValue
    End Sub

    ''' <summary>
    ''' This arms the From→To copy for item 10 under the same rules as the other KeyDown handlers:
    ''' copy flag 1, Enter pressed, and a nonzero value.
    ''' </summary>
    Private Sub txt結婚F_KeyDown(sender As Object, e As KeyEventArgs) Handles txt結婚F.KeyDown
        If (gudt項目Data(10).mintCopyFlag = 1) AndAlso (e.KeyCode = Keys.Enter) Then
            If txt結婚F.Text = vbNullString Then Exit Sub
            If Val(txt結婚F.Text) = 0 Then Exit Sub
            gblnFromTo = True
        End If
    End Sub
    Private Sub lbl結婚_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbl結婚.MouseClick
        ' The label click is blocked when item 10's mintToTxtFlag is 1.
        If gudt項目Data(10).mintToTxtFlag <> 1 Then subタグ処理()
    End Sub

    ''' <summary>
    ''' Returns the NM text for occupation code intCd from gdtbSykgy. It returns Nothing when item
    ''' 11's mintFlag is not 1 or no row matches, so callers must handle Nothing.
    ''' </summary>
    Public Function fncSykgy_Nm_Get(ByVal intCd As Integer) As String
        Dim KeyC(0) As Object
        Dim srow As System.Data.DataRow
        Dim SNM As String = Nothing
        If gudt項目Data(11).mintFlag = 1 Then
            KeyC(0) = intCd
            ' Rows.Find searches by primary key, so gdtbSykgy must have a one-column primary key;
            ' DataRowCollection.Find throws if the table has none.
            srow = gdtbSykgy.Rows.Find(KeyC)
            If Not srow Is Nothing Then
                ' ToString turns a DBNull name into an empty string, which is different from the
                ' Nothing returned when no row is found.
                SNM = srow("NM").ToString()
            End If
        End If
        Return SNM
    End Function

    Private Sub txt職業F_DoubleClick(sender As Object, e As EventArgs) Handles txt職業F.DoubleClick
        subタグ処理()
    End Sub
    ''' <summary>
    ''' This follows the same flow as the other From boxes, for item 11 (職業).
    ''' </summary>
    Private Sub txt職業F_LostFocus(sender As Object, e As EventArgs) Handles txt職業F.LostFocus
        gblnERR_On = False
        gconCONTROL = Me.ActiveControl
        '-------- キャンセルなら処理しない --------
        If gblnChk_Cancel = True Or txt職業F.NnsErrValue Then  'キャンセルまたはエラー(エラーだとGotFoucsをとおらない)
        Else
            If txt職業F.Text = vbNullString Then
                txt職業F.Text = gudt項目Data(11).mlngInitFrom
                gblnERR_On = True
            End If
            If gblnFromTo = True Then
                txt職業T.Text = txt職業F.Text
            End If
        End If
        gblnFromTo = False
        '-------- キャンセル時用 --------
        gblnChk_Cancel = txt職業F.NnsErrValue
    End Sub
    Private Sub txt職業T_DoubleClick(sender As Object, e As EventArgs) Handles txt職業T.DoubleClick
        subタグ処理()
    End Sub
    ''' <summary>
    ''' This follows the same flow as the other To boxes, for item 11. A blank To box is filled with
    ''' item 11's default before the comparison.
    ''' </summary>
    Private Sub txt職業T_LostFocus(sender As Object, e As EventArgs) Handles txt職業T.LostFocus '5/29
        gblnERR_On = False
        gconCONTROL = Me.ActiveControl
        '-------- キャンセルなら処理しない --------
        If gblnChk_Cancel = True Or txt職業T.NnsErrValue Then  'キャンセルまたはエラー(エラーだとGotFoucsをとおらない)
        Else
            If txt職業T.Text = vbNullString Then
                txt職業T.Text = gudt項目Data(11).mlngInitTo
                txt職業T.Focus()
                gblnERR_On = True
            End If
            ' Example: From 12 and To 5 fail the check and keep focus in the To box; From 5 and To
            ' 12 clear the message.
            If CInt(txt職業F.Text) > CInt(txt職業T.Text) Then
                With gobjCommDB
                    If .FncGET_MSG(16, 16) Then CntFP.mcntFPstrMsg = .mstrMsg_1
                End With
                CntFP.cntsubFP_Disp(5)
                txt職業T.Focus()
                gblnERR_On = True
            Else
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(5)
                gblnERR_On = False
            End If
        End If
        '-------- キャンセル時用 --------
        gblnChk_Cancel = txt職業T.NnsErrValue
    End Sub

    ''' <summary>
    ''' This arms the From→To copy for item 11 under the same rules as the other KeyDown handlers.
    ''' </summary>
    Private Sub txt職業F_KeyDown(sender As Object, e As KeyEventArgs) Handles txt職業F.KeyDown
        If (gudt項目Data(11).mintCopyFlag = 1) AndAlso (e.KeyCode = Keys.Enter) Then
            If txt職業F.Text = vbNullString Then Exit Sub
            If Val(txt職業F.Text) = 0 Then Exit Sub
            gblnFromTo = True
        End If
    End Sub
    ''' <summary>
    ''' The label click is blocked when item 11's mintToTxtFlag is 1.
    ''' </summary>
    Private Sub lbl職業_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbl職業.MouseClick
        If gudt項目Data(11).mintToTxtFlag <> 1 Then subタグ処理()
    End Sub
End Class
