' Builds SQL fragments for a sales extraction and runs the from/to input fields for zone, maker,
' 品番, 商品 and 売上回数 on this form. Fnc売上_Having turns the 売上金額 and 売上回数 ranges into a HAVING clause.
' The three _Set functions turn the selections held by gFrm部門選択, gFrmメーカー選択 and gFrm売上店舗選択 into IN
' filters. Each LostFocus handler fills a default when the box is empty, looks up a display name
' for the label and, for a "to" box, checks that from does not exceed to. The handlers share the
' globals gblnChk_Cancel, gblnFromTo, gblnERR_On and gconCONTROL: Enter in a "from" box sets
' gblnFromTo, which the next LostFocus of that box uses and then clears.
Option Strict Off
Option Explicit On

Partial Public Class mFrmH1003KT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns either an empty string or a clause starting with HAVING. It holds up to two
    ''' conditions, for gudt項目Data(27) and gudt項目Data(30), joined by AND. An item adds a condition
    ''' only when its mintFlag is 1 and its range is not exactly 0 to 99999999.
    ''' </summary>
    Private Function Fnc売上_Having() As String

        Dim blnHaving As Boolean
        Dim intWork_売上金額F As Integer
        Dim intWork_売上金額T As Integer
        Dim intWork_売上回数F As Integer
        Dim intWork_売上回数T As Integer
        Dim strSql As String
        strSql = ""

        ' The commas are removed because the 売上回数 boxes are rewritten in "#,##0" form on
        ' LostFocus. CInt raises an exception if a box is empty or not numeric, so the boxes must
        ' hold numbers before this runs.
        intWork_売上金額F = CInt(Replace(txt売上金額F.Text, ",", ""))
        intWork_売上金額T = CInt(Replace(txt売上金額T.Text, ",", ""))

        intWork_売上回数F = CInt(Replace(txt売上回数F.Text, ",", ""))
        intWork_売上回数T = CInt(Replace(txt売上回数T.Text, ",", ""))

        ' Records whether HAVING has already been written, so the 売上回数 condition knows whether to
        ' open the clause or join it with AND.
        blnHaving = False

        '<項目名>売上金額</項目名>
        '<抽出順>27</抽出順>

        If gudt項目Data(27).mintFlag = 1 Then


            '売上金額
            If intWork_売上金額F = 0 And intWork_売上金額T = 99999999 Then
            Else
                ' This branch runs only when the range is not the full 0 to 99999999 pair, because
                ' the full pair adds no condition at all.
                strSql = strSql & " HAVING "
                blnHaving = True

                ' When mintToTxtFlag is 1 the item is a range: for example, F=1000 and T=5000 give
                ' " HAVING  SUM(NVL(Y.URKEIS , 0)) BETWEEN 1000 AND 5000 ". Otherwise only the
                ' from value is used, as an equality test.
                If gudt項目Data(27).mintToTxtFlag = 1 Then
                    strSql = strSql & " SUM(NVL(Y.URKEIS , 0)) BETWEEN " & intWork_売上金額F & " AND " & intWork_売上金額T & " "

                Else
                    strSql = strSql & " SUM(NVL(Y.URKEIS , 0)) = " & intWork_売上金額F & " "

                End If

            End If

        End If

        '<項目名>売上回数</項目名>
        '<抽出順>30</抽出順>

        If gudt項目Data(30).mintFlag = 1 Then


            '売上回数
            If intWork_売上回数F = 0 And intWork_売上回数T = 99999999 Then
            Else

                ' If 売上金額 already opened the clause, this condition is joined with AND. Otherwise
                ' it opens the clause itself.
                If blnHaving Then
                    strSql = strSql & " AND "
                Else
                    strSql = strSql & " HAVING "
                    blnHaving = True
                End If


                ' Counts the distinct slips among rows where Y.KUBN is 1. DECODE gives NULL for
                ' every other row, and COUNT DISTINCT skips NULLs. The four columns are packed
                ' into one number: DENP takes the low 8 digits, REGNO the next 4, S_DATE the next
                ' 8, and TENPO everything above 10^20. For example, TENPO 3, S_DATE 7, REGNO 2 and
                ' DENP 45 pack to 3*10^20 + 7*10^12 + 2*10^8 + 45. Keys stay distinct only while
                ' each part fits its digit width.
                strSql = strSql & " NVL(COUNT(DISTINCT (DECODE(Y.KUBN,1, (Y.TENPO * 100000000000000000000 + " & _
                                    "  Y.S_DATE * 1000000000000 + " & _
                                    "   Y.REGNO * 100000000 + Y.DENP)))),0)  "

                ' The same choice as for 売上金額: BETWEEN when mintToTxtFlag is 1, otherwise equality
                ' on the from value.
                If gudt項目Data(30).mintToTxtFlag = 1 Then

                    strSql = strSql & " BETWEEN " & intWork_売上回数F & " AND " & intWork_売上回数T & " "

                Else
                    strSql = strSql & " = " & intWork_売上回数F & " "

                End If

            End If

        End If

        ' An empty string comes back when neither item is enabled or when both ranges are at their
        ' full width.
        Return strSql

    End Function


    ''' <summary>
    ''' Builds " AND Y.BUMON IN ( 999999 , c1 , c2 ...)" from every entry of gFrm部門選択.mudtBUMON_SET
    ''' whose blnBSEL is True, scanning indexes 0 to mintBumon_Max-1.
    ''' </summary>
    Private Function Fnc部門選択_Set() As String

        Dim strSqlBumon As String
        Dim intloopcnt As Integer


        ' The fixed first value keeps the IN list valid SQL when nothing is selected. In that case
        ' the filter matches only that value.
        strSqlBumon = " AND Y.BUMON IN ( 999999  "

        With gFrm部門選択

            For intloopcnt = 0 To .mintBumon_Max - 1

                If .mudtBUMON_SET(intloopcnt).blnBSEL = True Then

                    ' "#0" writes the code with no group separators, so selected codes 3 and 15
                    ' give " AND Y.BUMON IN ( 999999  , 3 , 15)".
                    strSqlBumon = strSqlBumon & " , " & Format(.mudtBUMON_SET(intloopcnt).intCd, "#0")

                End If

            Next

        End With


        strSqlBumon = strSqlBumon & ")"

        Return strSqlBumon

    End Function


    ''' <summary>
    ''' Works the same way as Fnc部門選択_Set, but reads gFrmメーカー選択.mudtmaker_SET, tests blnSEL, and
    ''' filters Y.MAKER.
    ''' </summary>
    Private Function Fncメーカー選択_Set() As String

        Dim strSqlMaker As String
        Dim intloopcnt As Integer


        ' The fixed first value keeps the list valid SQL even when no maker is selected.
        strSqlMaker = " AND Y.MAKER IN ( 9999999999  "

        With gFrmメーカー選択

            For intloopcnt = 0 To .mintmaker_Max - 1

                If .mudtmaker_SET(intloopcnt).blnSEL = True Then

                    strSqlMaker = strSqlMaker & " , " & Format(.mudtmaker_SET(intloopcnt).intCd, "#0")

                End If

            Next

        End With


        strSqlMaker = strSqlMaker & ")"

        Return strSqlMaker

    End Function

    ''' <summary>
    ''' Works the same way as Fnc部門選択_Set, but reads gFrm売上店舗選択.mudtTENPO_SET, tests blnTSEL, and
    ''' filters Y.TENPO.
    ''' </summary>
    Private Function Fnc売上店舗選択_Set() As String

        Dim strSqlTenpo As String
        Dim intloopcnt As Integer


        strSqlTenpo = " AND Y.TENPO IN ( 99999  "

        With gFrm売上店舗選択

            For intloopcnt = 0 To .mintTenpo_Max - 1

                If .mudtTENPO_SET(intloopcnt).blnTSEL = True Then

                    ' For an integer, "####0" prints the same as "#0": there is no padding and no
                    ' separator.
                    strSqlTenpo = strSqlTenpo & " , " & Format(.mudtTENPO_SET(intloopcnt).intCd, "####0")

                End If

            Next

        End With


        strSqlTenpo = strSqlTenpo & ")"

        Return strSqlTenpo

    End Function


    ''' <summary>
    ''' Returns the NM column of the gdtbZone row whose primary key equals intCd. It returns Nothing
    ''' when gudt項目Data(37).mintFlag is not 1 or no row matches. Rows.Find needs gdtbZone to have a
    ''' primary key defined.
    ''' </summary>
    Public Function fncZone_Nm_Get(ByVal intCd As Integer) As String

        Dim dtr As DataRow
        Dim Key(0) As Object

        fncZone_Nm_Get = Nothing

        If gudt項目Data(37).mintFlag = 1 Then
            Key(0) = intCd
            dtr = gdtbZone.Rows.Find(Key)
            If dtr Is Nothing Then
            Else
                fncZone_Nm_Get = dtr.Item("NM").ToString
            End If
        End If

    End Function

    ''' <summary>
    ''' Double-clicking the box hands control to subタグ処理.
    ''' </summary>
    Private Sub txt売上ゾーンF_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt売上ゾーンF.DoubleClick

        Call subタグ処理()

    End Sub

    ''' <summary>
    ''' Validates the zone "from" box when it loses focus. It fills a default when the box is empty,
    ''' shows the zone name in the label, and copies the pair to the "to" box when gblnFromTo was
    ''' set by Enter.
    ''' </summary>
    Private Sub txt売上ゾーンF_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt売上ゾーンF.LostFocus
        Dim intZone As Integer

        gblnERR_On = False
        ' gconCONTROL records the control that now has focus, that is, the one being moved to.
        gconCONTROL = Me.ActiveControl
        'ツールチップ表示後（フォーカスが変わったときには次のコントロールは無視
        If gblnChk_Cancel Or txt売上ゾーンF.NnsErrValue Then
            ' Skips the checks while a cancel is pending or the box is in its error state. The
            ' code after the label still runs, so gblnFromTo is cleared here too.
            GoTo Cancel_txt売上ゾーンF_Validating
        End If

        'テキストチェック　必須チェック
        If txt売上ゾーンF.Text = vbNullString Then
            ' An empty box gets the configured from default, and gblnERR_On is set to mark it.
            txt売上ゾーンF.Text = gudt項目Data(37).mlngInitFrom
            gblnERR_On = True
        End If

        '====================================
        'キャプションを表示
        'ゾーン
        intZone = CInt(txt売上ゾーンF.Text)
        lbl売上ゾーンF.Text = fncZone_Nm_Get(intZone)

        ' gblnFromTo is set only by txt売上ゾーンF_KeyDown. It copies both the code and its name into
        ' the "to" pair.
        If gblnFromTo Then
            txt売上ゾーンT.Text = txt売上ゾーンF.Text
            lbl売上ゾーンT.Text = lbl売上ゾーンF.Text
        End If

' Both paths clear gblnFromTo, so one Enter press produces at most one copy. gblnChk_Cancel then
' follows the box's error state.
Cancel_txt売上ゾーンF_Validating:
        'ファンクションキーの設定
        gblnFromTo = False
        'ESC処理後の状態初期化
        gblnChk_Cancel = txt売上ゾーンF.NnsErrValue

    End Sub

    Private Sub txt売上ゾーンT_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt売上ゾーンT.DoubleClick

        Call subタグ処理()

    End Sub

    ''' <summary>
    ''' Validates the zone "to" box: it fills a default, checks from ≤ to, and then either shows
    ''' message 16,16 through cntFP or shows the zone name and clears the message.
    ''' </summary>
    Private Sub txt売上ゾーンT_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt売上ゾーンT.LostFocus
        Dim intZone As Integer

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        'ツールチップ表示後（フォーカスが変わったときには次のコントロールは無視
        If gblnChk_Cancel Or txt売上ゾーンT.NnsErrValue Then
            GoTo Cancel_txt売上ゾーンT_Validating
        End If

        'テキストチェック　必須チェック
        If txt売上ゾーンT.Text = vbNullString Then
            ' An empty box gets the configured to default, and focus is sent back to the box.
            txt売上ゾーンT.Text = gudt項目Data(37).mlngInitTo
            txt売上ゾーンT.Focus()
            gblnERR_On = True
        End If

        ' The comparison is numeric. With F=20 and T=5, the message is fetched, shown in slot 5 of
        ' cntFP, and focus is returned to the "to" box. On this path the "to" label is not
        ' refreshed.
        If CInt(txt売上ゾーンF.Text) > CInt(txt売上ゾーンT.Text) Then
            With gobjCommDB
                If .FncGET_MSG(16, 16) Then
                    cntFP.mcntFPstrMsg = .mstrMsg_1  '制御する時の、メッセージの右側部分
                End If
                Call cntFP.cntsubFP_Disp(5)
                txt売上ゾーンT.Focus()
                gblnERR_On = True
            End With
        Else
            '====================================
            'キャプションを表示
            'ゾーン
            intZone = CInt(txt売上ゾーンT.Text)
            lbl売上ゾーンT.Text = fncZone_Nm_Get(intZone)
            ' Clearing mcntFPstrMsg and redrawing slot 5 removes any range error left from an
            ' earlier failed check.
            cntFP.mcntFPstrMsg = ""
            Call cntFP.cntsubFP_Disp(5)

            gblnERR_On = False

        End If


Cancel_txt売上ゾーンT_Validating:
        'ESC処理後の状態初期化
        gblnChk_Cancel = txt売上ゾーンT.NnsErrValue

    End Sub

    ''' <summary>
    ''' Sets gblnFromTo only when copying is enabled for item 37, the key is Enter, and the box
    ''' holds text whose Val is not zero. Val returns 0 for "0" and for text that does not start
    ''' with a number.
    ''' </summary>
    Private Sub txt売上ゾーンF_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txt売上ゾーンF.KeyDown

        Dim KeyCode As Integer = eventArgs.KeyCode

        '-------------------------------------------------------------
        If gudt項目Data(37).mintCopyFlag = 1 Then
            If KeyCode = System.Windows.Forms.Keys.Enter Then
                If txt売上ゾーンF.Text = vbNullString Then
                Else
                    If Val(txt売上ゾーンF.Text) = 0 Then
                    Else
                        gblnFromTo = True
                    End If
                End If
            End If
        End If
        '-------------------------------------------------------------

    End Sub


    ''' <summary>
    ''' Calls subタグ処理 only when gudt項目Data(37).mintToTxtFlag is not 1.
    ''' </summary>
    Private Sub lbl売上ゾーン_MouseClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lbl売上ゾーン.MouseClick

        If gudt項目Data(37).mintToTxtFlag = 1 Then
        Else
            Call subタグ処理()
        End If
    End Sub


    Private Sub cbo売上ゾーンF_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo売上ゾーンF.DropDown

        ' Widens the combo to 146 px while its list is open, so the names can be read.
        cbo売上ゾーンF.SetBounds(gudt項目Data(37).mintPosX + 152, gudt項目Data(37).mintPosY, 146, 20)
        cbo売上ゾーンF.MaxDropDownItems = 10
    End Sub

    Private Sub cbo売上ゾーンF_DropDownClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo売上ゾーンF.DropDownClosed

        ' Shrinks the combo back to a 20 px button. Its right edge lands at X+297, next to the
        ' open width's X+152+146 = X+298. Focus then moves to the "to" box.
        cbo売上ゾーンF.SetBounds(gudt項目Data(37).mintPosX + 277, gudt項目Data(37).mintPosY, 20, 20)
        cbo売上ゾーンF.Refresh()
        txt売上ゾーンT.Focus()

    End Sub

    Private Sub cbo売上ゾーンT_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo売上ゾーンT.DropDown

        ' Widens the "to" combo to 146 px while its list is open. Its right edge is X+466.
        cbo売上ゾーンT.SetBounds(gudt項目Data(37).mintPosX + 320, gudt項目Data(37).mintPosY, 146, 20)
        cbo売上ゾーンT.MaxDropDownItems = 10

    End Sub

    Private Sub cbo売上ゾーンT_DropDownClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo売上ゾーンT.DropDownClosed

        ' Shrinks the "to" combo back to a 20 px button ending at X+465. Focus goes to the "to"
        ' box and then on to the next control in tab order.
        cbo売上ゾーンT.SetBounds(gudt項目Data(37).mintPosX + 445, gudt項目Data(37).mintPosY, 20, 20)
        cbo売上ゾーンT.Refresh()
        txt売上ゾーンT.Focus()

        SelectNextControl(ActiveControl, True, True, True, True)

    End Sub


    Private Sub cbo売上ゾーンF_SelectionChangeCommitted(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo売上ゾーンF.SelectionChangeCommitted
        Dim dtrRtn As DataRow


        ' The row is picked by SelectedIndex, so the combo items must be in the same order as the
        ' rows of gdtbZone.
        dtrRtn = gdtbZone.Rows(cbo売上ゾーンF.SelectedIndex)

        'テキストに値セット
        'ゾーン
        txt売上ゾーンF.Text = Format(CInt(dtrRtn("CD")), "####0")

        'キャプションをセット
        lbl売上ゾーンF.Text = fncZone_Nm_Get(CInt(dtrRtn("CD")))

        ' Unlike the text path, the combo copies straight away whenever mintCopyFlag is 1, with no
        ' Enter needed.
        If gudt項目Data(37).mintCopyFlag = 1 Then

            txt売上ゾーンT.Text = txt売上ゾーンF.Text
            lbl売上ゾーンT.Text = lbl売上ゾーンF.Text

        End If


    End Sub

    Private Sub cbo売上ゾーンT_SelectionChangeCommitted(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo売上ゾーンT.SelectionChangeCommitted
        Dim dtrRtn As DataRow


        ' Same row lookup as the "from" combo. Nothing is copied back to the "from" box.
        dtrRtn = gdtbZone.Rows(cbo売上ゾーンT.SelectedIndex)

        'テキストに値セット
        'ゾーン
        txt売上ゾーンT.Text = Format(CInt(dtrRtn("CD")), "####0")

        'キャプションをセット
        lbl売上ゾーンT.Text = fncZone_Nm_Get(CInt(dtrRtn("CD")))

    End Sub

    '==========================================
    'メーカー名称の取得
    '------------------------------------------
    Public Function fncMaker_Nm_Get(ByVal intCd As Integer) As String

        ' Same lookup as fncZone_Nm_Get, but against gdtbMaker, gated by gudt項目Data(34).mintFlag,
        ' and returning Nothing when there is no match.
        Dim dtr As DataRow
        Dim Key(0) As Object

        fncMaker_Nm_Get = Nothing

        If gudt項目Data(34).mintFlag = 1 Then
            Key(0) = intCd
            dtr = gdtbMaker.Rows.Find(Key)
            If dtr Is Nothing Then
            Else
                fncMaker_Nm_Get = dtr.Item("NM").ToString
            End If
        End If

    End Function


    ''' <summary>
    ''' Double-clicking the box hands control to subタグ処理.
    ''' </summary>
    Private Sub txt売上メーカーF_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt売上メーカーF.DoubleClick

        Call subタグ処理()

    End Sub

    ''' <summary>
    ''' Same flow as the zone "from" handler, using gudt項目Data(34) defaults and maker names.
    ''' </summary>
    Private Sub txt売上メーカーF_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt売上メーカーF.LostFocus
        Dim intMaker As Integer

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl
        'ツールチップ表示後（フォーカスが変わったときには次のコントロールは無視
        If gblnChk_Cancel Or txt売上メーカーF.NnsErrValue Then
            GoTo Cancel_txt売上メーカーF_Validating
        End If

        'テキストチェック　必須チェック
        If txt売上メーカーF.Text = vbNullString Then
            txt売上メーカーF.Text = gudt項目Data(34).mlngInitFrom
            gblnERR_On = True
        End If

        '====================================
        'キャプションを表示
        'メーカー
        intMaker = CInt(txt売上メーカーF.Text)
        lbl売上メーカーF.Text = fncMaker_Nm_Get(intMaker)

        If gblnFromTo Then
            txt売上メーカーT.Text = txt売上メーカーF.Text
            lbl売上メーカーT.Text = lbl売上メーカーF.Text
        End If

Cancel_txt売上メーカーF_Validating:
        'ファンクションキーの設定
        gblnFromTo = False
        'ESC処理後の状態初期化
        gblnChk_Cancel = txt売上メーカーF.NnsErrValue

    End Sub

    Private Sub txt売上メーカーT_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt売上メーカーT.DoubleClick

        Call subタグ処理()

    End Sub

    ''' <summary>
    ''' Same flow as the zone "to" handler: a numeric from ≤ to check with message 16,16 on failure.
    ''' </summary>
    Private Sub txt売上メーカーT_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt売上メーカーT.LostFocus
        Dim intMaker As Integer

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl


        'ツールチップ表示後（フォーカスが変わったときには次のコントロールは無視
        If gblnChk_Cancel Or txt売上メーカーT.NnsErrValue Then
            GoTo Cancel_txt売上メーカーT_Validating
        End If

        'テキストチェック　必須チェック
        If txt売上メーカーT.Text = vbNullString Then
            txt売上メーカーT.Text = gudt項目Data(34).mlngInitTo
            txt売上メーカーT.Focus()
            gblnERR_On = True
        End If

        ' With F=300 and T=100 the error path runs and the "to" label is left as it was.
        If CInt(txt売上メーカーF.Text) > CInt(txt売上メーカーT.Text) Then
            With gobjCommDB
                If .FncGET_MSG(16, 16) Then
                    cntFP.mcntFPstrMsg = .mstrMsg_1  '制御する時の、メッセージの右側部分
                End If
                Call cntFP.cntsubFP_Disp(5)
                txt売上メーカーT.Focus()
                gblnERR_On = True
            End With
        Else

            '====================================
            'キャプションを表示
            'メーカー
            intMaker = CInt(txt売上メーカーT.Text)
            lbl売上メーカーT.Text = fncMaker_Nm_Get(intMaker)
            cntFP.mcntFPstrMsg = ""
            Call cntFP.cntsubFP_Disp(5)

            gblnERR_On = False

        End If


Cancel_txt売上メーカーT_Validating:
        'ESC処理後の状態初期化
        gblnChk_Cancel = txt売上メーカーT.NnsErrValue


    End Sub

    ''' <summary>
    ''' Sets gblnFromTo on Enter when copying is enabled for item 34 and the text is non-empty with
    ''' a non-zero Val.
    ''' </summary>
    Private Sub txt売上メーカーF_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txt売上メーカーF.KeyDown

        Dim KeyCode As Integer = eventArgs.KeyCode

        '-------------------------------------------------------------
        If gudt項目Data(34).mintCopyFlag = 1 Then
            If KeyCode = System.Windows.Forms.Keys.Enter Then
                If txt売上メーカーF.Text = vbNullString Then
                Else
                    If Val(txt売上メーカーF.Text) = 0 Then
                    Else
                        gblnFromTo = True
                    End If
                End If
            End If
        End If
        '-------------------------------------------------------------

    End Sub

    ''' <summary>
    ''' Calls subタグ処理 only when item 34's mintToTxtFlag is not 1.
    ''' </summary>
    Private Sub lbl売上メーカー_MouseClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lbl売上メーカー.MouseClick

        If gudt項目Data(34).mintToTxtFlag = 1 Then
        Else
            Call subタグ処理()
        End If
    End Sub


    Private Sub cbo売上メーカーF_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo売上メーカーF.DropDown

        ' Uses the same widen-and-shrink offsets as the zone combos, based on item 34's position.
        cbo売上メーカーF.SetBounds(gudt項目Data(34).mintPosX + 152, gudt項目Data(34).mintPosY, 146, 20)
        cbo売上メーカーF.MaxDropDownItems = 10
    End Sub

    Private Sub cbo売上メーカーF_DropDownClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo売上メーカーF.DropDownClosed

        cbo売上メーカーF.SetBounds(gudt項目Data(34).mintPosX + 277, gudt項目Data(34).mintPosY, 20, 20)
        cbo売上メーカーF.Refresh()
        txt売上メーカーT.Focus()

    End Sub

    Private Sub cbo売上メーカーT_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo売上メーカーT.DropDown

        cbo売上メーカーT.SetBounds(gudt項目Data(34).mintPosX + 320, gudt項目Data(34).mintPosY, 146, 20)
        cbo売上メーカーT.MaxDropDownItems = 10

    End Sub

    Private Sub cbo売上メーカーT_DropDownClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo売上メーカーT.DropDownClosed

        ' Shrinks the combo back, then moves focus past the "to" box to the next control in tab
        ' order.
        cbo売上メーカーT.SetBounds(gudt項目Data(34).mintPosX + 445, gudt項目Data(34).mintPosY, 20, 20)
        cbo売上メーカーT.Refresh()
        txt売上メーカーT.Focus()

        SelectNextControl(ActiveControl, True, True, True, True)

    End Sub


    Private Sub cbo売上メーカーF_SelectionChangeCommitted(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo売上メーカーF.SelectionChangeCommitted
        Dim dtrRtn As DataRow


        ' The combo items must be in the same order as the rows of gdtbMaker.
        dtrRtn = gdtbMaker.Rows(cbo売上メーカーF.SelectedIndex)

        'テキストに値セット
        'メーカー
        txt売上メーカーF.Text = Format(CInt(dtrRtn("CD")), "####0")

        'キャプションをセット
        lbl売上メーカーF.Text = fncMaker_Nm_Get(CInt(dtrRtn("CD")))

        ' Copies into the "to" pair straight away when item 34's mintCopyFlag is 1.
        If gudt項目Data(34).mintCopyFlag = 1 Then

            txt売上メーカーT.Text = txt売上メーカーF.Text
            lbl売上メーカーT.Text = lbl売上メーカーF.Text

        End If


    End Sub

    Private Sub cbo売上メーカーT_SelectionChangeCommitted(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbo売上メーカーT.SelectionChangeCommitted
        Dim dtrRtn As DataRow


        dtrRtn = gdtbMaker.Rows(cbo売上メーカーT.SelectedIndex)

        'テキストに値セット
        'メーカー
        txt売上メーカーT.Text = Format(CInt(dtrRtn("CD")), "####0")

        'キャプションをセット
        lbl売上メーカーT.Text = fncMaker_Nm_Get(CInt(dtrRtn("CD")))

    End Sub

    '==========================================
    '品番名称の取得
    '------------------------------------------
    Public Function fncHINBAN_Nm_Get(ByVal strCd As String) As String


        ' Loads the company and 品番 into the shared gobjHINBAN and runs Fnc品番_Check_2. It returns
        ' mstrHINBAN_NM only when that call returns True, and Nothing otherwise. The object's
        ' fields stay set after the call.
        fncHINBAN_Nm_Get = Nothing
        With gobjHINBAN
            .mintKAISYA = gintIni会社
            .mstrHINBAN = strCd
            If .Fnc品番_Check_2 Then
                fncHINBAN_Nm_Get = .mstrHINBAN_NM
            End If
        End With

    End Function


    ''' <summary>
    ''' Validates the 品番 "from" box. Defaults here are strings taken from mstrInitFrom, and the name
    ''' comes from fncHINBAN_Nm_Get.
    ''' </summary>
    Private Sub txt売上品番F_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt売上品番F.LostFocus
        Dim strHinban As String

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl
        'ツールチップ表示後（フォーカスが変わったときには次のコントロールは無視
        If gblnChk_Cancel Or txt売上品番F.NnsErrValue Then
            GoTo Cancel_txt売上品番F_Validating
        End If

        'テキストチェック　必須チェック
        If txt売上品番F.Text = vbNullString Then
            txt売上品番F.Text = gudt項目Data(32).mstrInitFrom
            gblnERR_On = True
        End If

        '====================================
        '品番名称を表示
        strHinban = txt売上品番F.Text
        lbl売上品番F.Text = fncHINBAN_Nm_Get(strHinban)

        '====================================
        If gudt項目Data(32).mintCopyFlag = 1 Then
            ' This copy depends only on mintCopyFlag, so it happens on every LostFocus that passes
            ' the checks, not just after Enter.
            txt売上品番T.Text = txt売上品番F.Text
            lbl売上品番T.Text = lbl売上品番F.Text
        End If

Cancel_txt売上品番F_Validating:
        'ファンクションキーの設定
        gblnFromTo = False
        'ESC処理後の状態初期化
        gblnChk_Cancel = txt売上品番F.NnsErrValue

    End Sub

    ''' <summary>
    ''' Validates the 品番 "to" box with the same message flow as the numeric "to" boxes.
    ''' </summary>
    Private Sub txt売上品番T_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt売上品番T.LostFocus
        Dim strHinban As String

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl
        'ツールチップ表示後（フォーカスが変わったときには次のコントロールは無視
        If gblnChk_Cancel Or txt売上品番T.NnsErrValue Then
            GoTo Cancel_txt売上品番T_Validating
        End If

        'テキストチェック　必須チェック
        If txt売上品番T.Text = vbNullString Then
            txt売上品番T.Text = gudt項目Data(32).mstrInitTo
            txt売上品番T.Focus()
            gblnERR_On = True
        End If

        ' This is a string comparison, so order goes character by character: "9" > "10", and the
        ' range is reported as reversed.
        If txt売上品番F.Text > txt売上品番T.Text Then

            With gobjCommDB
                If .FncGET_MSG(16, 16) Then
                    cntFP.mcntFPstrMsg = .mstrMsg_1  '制御する時の、メッセージの右側部分
                End If

                cntFP.cntsubFP_Disp(5)

                txt売上品番T.Focus()
                gblnERR_On = True

            End With

        Else

            'キャプションを表示
            '品番名称を表示
            strHinban = txt売上品番T.Text
            lbl売上品番T.Text = fncHINBAN_Nm_Get(strHinban)

            cntFP.mcntFPstrMsg = ""
            cntFP.cntsubFP_Disp(5)

            gblnERR_On = False


        End If

Cancel_txt売上品番T_Validating:
        'ESC処理後の状態初期化
        gblnChk_Cancel = txt売上品番T.NnsErrValue

    End Sub

    ''' <summary>
    ''' Sets gblnFromTo on Enter when item 32 allows copying. A 品番 that starts with a letter has a
    ''' Val of 0 and does not set the flag.
    ''' </summary>
    Private Sub txt売上品番F_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txt売上品番F.KeyDown

        Dim KeyCode As Integer = eventArgs.KeyCode

        '-------------------------------------------------------------
        If gudt項目Data(32).mintCopyFlag = 1 Then
            If KeyCode = System.Windows.Forms.Keys.Enter Then
                If txt売上品番F.Text = vbNullString Then
                Else
                    If Val(txt売上品番F.Text) = 0 Then
                    Else
                        gblnFromTo = True
                    End If
                End If
            End If
        End If
        '-------------------------------------------------------------

    End Sub

    '==========================================
    '商品名称の取得
    '------------------------------------------
    Private Function fncSYOHN_Nm_Get(ByVal lngSyohn As Long) As String

        ' Clears gobjSyohn, loads slot 0 with the company, store 0 and the code, and runs
        ' fnc商品_get. It returns the name on success and an empty string otherwise, rather than
        ' Nothing.
        fncSYOHN_Nm_Get = ""

        With gobjSyohn
            .sub商品_Clear_All()

            .mudtSYOHN(0).mintKAISYA = gintIni会社
            .mudtSYOHN(0).mintTENPO = 0
            .mudtSYOHN(0).mlngCD = lngSyohn

            If .fnc商品_get Then
                fncSYOHN_Nm_Get = (.mudtSYOHN(0).mstrNM)
            End If

        End With
    End Function

    ''' <summary>
    ''' Validates the 商品 "from" box: it fills the default from gudt項目Data(26) and shows the product
    ''' name. Nothing is copied to a "to" box.
    ''' </summary>
    Private Sub txt売上商品F_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt売上商品F.LostFocus
        Dim lngSyohn As Long

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl
        'ツールチップ表示後（フォーカスが変わったときには次のコントロールは無視
        If gblnChk_Cancel Or txt売上商品F.NnsErrValue Then
            GoTo Cancel_txt売上商品F_Validating
        End If

        'テキストチェック　必須チェック
        If txt売上商品F.Text = vbNullString Then
            txt売上商品F.Text = gudt項目Data(26).mlngInitFrom
            gblnERR_On = True
        End If

        '====================================
        'キャプションを表示
        '商品名称を表示
        lngSyohn = CLng(txt売上商品F.Text)
        lbl売上商品F.Text = fncSYOHN_Nm_Get(lngSyohn)

Cancel_txt売上商品F_Validating:
        'ファンクションキーの設定
        gblnFromTo = False
        'ESC処理後の状態初期化
        gblnChk_Cancel = txt売上商品F.NnsErrValue

    End Sub

    ''' <summary>
    ''' Normalizes the 売上回数 "from" box into "#,##0" form, filling the default from gudt項目Data(30)
    ''' when it is empty.
    ''' </summary>
    Private Sub txt売上回数F_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt売上回数F.LostFocus

        Dim intWork_売上回数F As Integer

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl
        'ツールチップ表示後（フォーカスが変わったときには次のコントロールは無視
        If gblnChk_Cancel Or txt売上回数F.NnsErrValue Then
            GoTo Cancel_txt売上回数F_Validating
        End If

        'テキストチェック　必須チェック
        If txt売上回数F.Text = vbNullString Then
            txt売上回数F.Text = Format(gudt項目Data(30).mlngInitFrom, "#,##0")
            gblnERR_On = True
        End If

        ' The text is parsed and written back with separators, for example 1234 becomes "1,234".
        ' This is why Fnc売上_Having removes commas before its own CInt.
        intWork_売上回数F = CInt(txt売上回数F.Text)
        txt売上回数F.Text = Format(intWork_売上回数F, "#,##0")

Cancel_txt売上回数F_Validating:
        'ファンクションキーの設定
        gblnFromTo = False
        'ESC処理後の状態初期化
        gblnChk_Cancel = txt売上回数F.NnsErrValue


    End Sub

    ''' <summary>
    ''' Normalizes the 売上回数 "to" box and checks it against the from value.
    ''' </summary>
    Private Sub txt売上回数T_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt売上回数T.LostFocus
        Dim intWork_売上回数T As Integer

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl
        'ツールチップ表示後（フォーカスが変わったときには次のコントロールは無視
        If gblnChk_Cancel Or txt売上回数T.NnsErrValue Then
            GoTo Cancel_txt売上回数T_Validating
        End If

        'テキストチェック　必須チェック
        If txt売上回数T.Text = vbNullString Then
            txt売上回数T.Text = Format(gudt項目Data(30).mlngInitTo, "#,##0")
            txt売上回数T.Focus()
            gblnERR_On = True
        End If

        intWork_売上回数T = CInt(txt売上回数T.Text)
        txt売上回数T.Text = Format(intWork_売上回数T, "#,##0")

        ' Both boxes hold formatted text here, for example "1,500" against "200". Only the failing
        ' case writes to the message panel; there is no branch that clears it.
        If CInt(txt売上回数F.Text) > CInt(txt売上回数T.Text) Then
            With gobjCommDB
                If .FncGET_MSG(16, 16) Then
                    cntFP.mcntFPstrMsg = .mstrMsg_1  '制御する時の、メッセージの右側部分
                End If
                Call cntFP.cntsubFP_Disp(5)
                txt売上回数T.Focus()
                gblnERR_On = True
            End With

        End If

Cancel_txt売上回数T_Validating:
        'ESC処理後の状態初期化
        gblnChk_Cancel = txt売上回数T.NnsErrValue

    End Sub


End Class
