' Loads definition records that have been split into string fields into the shared definition
' arrays, checks the point and PS From/To text boxes when they lose focus, and builds a sales
' query that returns KMF codes for customers found in URTZM sales rows. Fnc売上_MakeSQL builds a
' derived table grouped by KYAKU with NVL-guarded sums and joins it back to KMF. It takes its
' extra filter text from Fnc売上_Where and its HAVING text from Fnc売上_Having. Fnc売上_Where reads the
' screen's From/To boxes and the usage and To flags that sub各項目定義変換処理 stored in gudt項目Data, so
' those definitions must be loaded before a query is built. The LostFocus handlers share the
' global flags gblnERR_On, gblnChk_Cancel and gblnFromTo and the control reference gconCONTROL.
Partial Public Class mFrmH1003KT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies fields 1 through 30 of strData into gudtチェックボックス項目Data(intI), and field 0 is never
    ''' read. strData needs at least 31 elements or an IndexOutOfRangeException is raised, and CInt
    ''' throws on any non-numeric coordinate, size or flag text. The display-flag fields are
    ''' assigned from the raw string with no explicit conversion.
    ''' </summary>
    Private Sub subチェックボックス定義変換処理(ByVal strData() As String, ByVal intI As Integer)

        'ユーザー定義型へ代入

        '画面オブジェクト制御定義情報の設定
        With gudtチェックボックス項目Data(intI)
            .mintFlag = CInt(strData(1))                              '利用フラグ()
            .mstrGbxNm = strData(2)                                   'グループボックスコントロール名称

            .mintLocationX = CInt(strData(3))                         'オブジェクト座標
            .mintLocationY = CInt(strData(4))                         'オブジェクト座標

            .mintSizeWidth = CInt(strData(5))                         'オブジェクトサイズ
            .mintSizeHeight = CInt(strData(6))                        'オブジェクトサイズ

            '*** チェックボックス関連項目 ***
            .mblnchkNm1Flag = strData(7)                              'チェックボックス表示フラグ
            ' The six check items use four consecutive fields each (flag, X, Y, caption), starting
            ' at 7 + 4 × (n − 1); item 3, for example, reads fields 15 through 18.
            .mintchkNm1_X = CInt(strData(8))                          'チェックボックス座標
            .mintchkNm1_Y = CInt(strData(9))                          'チェックボックス座標
            .mstrchkNm1 = strData(10)                                  'チェックボックス表示文言

            .mblnchkNm2Flag = strData(11)                             'チェックボックス表示フラグ
            .mintchkNm2_X = CInt(strData(12))                         'チェックボックス座標
            .mintchkNm2_Y = CInt(strData(13))                         'チェックボックス座標
            .mstrchkNm2 = strData(14)                                  'チェックボックス表示文言

            .mblnchkNm3Flag = strData(15)                             'チェックボックス表示フラグ
            .mintchkNm3_X = CInt(strData(16))                         'チェックボックス座標
            .mintchkNm3_Y = CInt(strData(17))                         'チェックボックス座標
            .mstrchkNm3 = strData(18)                                  'チェックボックス表示文言

            .mblnchkNm4Flag = strData(19)                             'チェックボックス表示フラグ
            .mintchkNm4_X = CInt(strData(20))                         'チェックボックス座標
            .mintchkNm4_Y = CInt(strData(21))                         'チェックボックス座標
            .mstrchkNm4 = strData(22)                                  'チェックボックス表示文言

            .mblnchkNm5Flag = strData(23)                             'チェックボックス表示フラグ
            .mintchkNm5_X = CInt(strData(24))                         'チェックボックス座標
            .mintchkNm5_Y = CInt(strData(25))                         'チェックボックス座標
            .mstrchkNm5 = strData(26)                                  'チェックボックス表示文言

            .mblnchkNm6Flag = strData(27)                             'チェックボックス表示フラグ
            .mintchkNm6_X = CInt(strData(28))                         'チェックボックス座標
            .mintchkNm6_Y = CInt(strData(29))                         'チェックボックス座標
            .mstrchkNm6 = strData(30)                                  'チェックボックス表示文言

        End With

    End Sub
    ''' <summary>
    ''' Uses the same 31-field layout and conversion rules as the check-box loader, but writes into
    ''' gudtラジオボックス項目Data(intI), so a record is valid for either array.
    ''' </summary>
    Private Sub subラジオボックス定義変換処理(ByVal strData() As String, ByVal intI As Integer)
        'ユーザー定義型へ代入

        '画面オブジェクト制御定義情報の設定
        With gudtラジオボックス項目Data(intI)
            .mintFlag = CInt(strData(1))                              '利用フラグ()
            .mstrGbxNm = strData(2)                                   'グループボックスコントロール名称

            .mintLocationX = CInt(strData(3))                         'オブジェクト座標
            .mintLocationY = CInt(strData(4))                         'オブジェクト座標

            .mintSizeWidth = CInt(strData(5))                         'オブジェクトサイズ
            .mintSizeHeight = CInt(strData(6))                        'オブジェクトサイズ

            '*** チェックボックス関連項目 ***
            .mblnchkNm1Flag = strData(7)                              'チェックボックス表示フラグ
            .mintchkNm1_X = CInt(strData(8))                          'チェックボックス座標
            .mintchkNm1_Y = CInt(strData(9))                          'チェックボックス座標
            .mstrchkNm1 = strData(10)                                  'チェックボックス表示文言

            .mblnchkNm2Flag = strData(11)                             'チェックボックス表示フラグ
            .mintchkNm2_X = CInt(strData(12))                         'チェックボックス座標
            .mintchkNm2_Y = CInt(strData(13))                         'チェックボックス座標
            .mstrchkNm2 = strData(14)                                  'チェックボックス表示文言

            .mblnchkNm3Flag = strData(15)                             'チェックボックス表示フラグ
            .mintchkNm3_X = CInt(strData(16))                         'チェックボックス座標
            .mintchkNm3_Y = CInt(strData(17))                         'チェックボックス座標
            .mstrchkNm3 = strData(18)                                  'チェックボックス表示文言

            .mblnchkNm4Flag = strData(19)                             'チェックボックス表示フラグ
            .mintchkNm4_X = CInt(strData(20))                         'チェックボックス座標
            .mintchkNm4_Y = CInt(strData(21))                         'チェックボックス座標
            .mstrchkNm4 = strData(22)                                  'チェックボックス表示文言

            .mblnchkNm5Flag = strData(23)                             'チェックボックス表示フラグ
            .mintchkNm5_X = CInt(strData(24))                         'チェックボックス座標
            .mintchkNm5_Y = CInt(strData(25))                         'チェックボックス座標
            .mstrchkNm5 = strData(26)                                  'チェックボックス表示文言

            .mblnchkNm6Flag = strData(27)                             'チェックボックス表示フラグ
            .mintchkNm6_X = CInt(strData(28))                         'チェックボックス座標
            .mintchkNm6_Y = CInt(strData(29))                         'チェックボックス座標
            .mstrchkNm6 = strData(30)                                  'チェックボックス表示文言

        End With
    End Sub

    ''' <summary>
    ''' Fills gudt項目Data(intI) from fields 1 through 18. The numeric fields go through CInt or CLng,
    ''' so blank or non-numeric text throws during loading.
    ''' </summary>
    Private Sub sub各項目定義変換処理(ByVal strData() As String, ByVal intI As Integer)
        'ユーザー定義型へ代入


        With gudt項目Data(intI)

            .mstrName = strData(1)              '項目名
            .mintFlag = CInt(strData(2))               '利用フラグ
            .mintKey = CInt(strData(3))
            .mintPosX = CInt(strData(4))
            .mintPosY = CInt(strData(5))
            .mintIndex = CInt(strData(6))               'TabIndex
            .mintTabStop = CInt(strData(7))            'TabStop
            .mintHome = CInt(strData(8))               'ホームポジションフラグ
            .mintOrder = CInt(strData(9))               'テキストコントロール
            .mintNoteFlag = CInt(strData(10))        '注意事項フラグ
            .mstrNoteContents = strData(11)               '注意事項内容
            .mintToTxtFlag = CInt(strData(12))         'TOテキスト使用フラグ
            ' Entry 32 keeps its initial From/To values as strings because Fnc売上_Where uses it for
            ' the text 品番 range. Every other entry needs numeric initial values for CLng.
            If intI = 32 Then
                .mstrInitFrom = strData(13)           'NNS注意
                .mstrInitTo = strData(14)
            Else
                .mlngInitFrom = CLng(strData(13))        '初期表示（From）
                .mlngInitTo = CLng(strData(14))        '初期表示（To）
            End If
            .mintNnsMaxByte = CInt(strData(15))        'NNS入力可能Byte
            .mintCopyFlag = CInt(strData(16))
            .mstrMemo1 = strData(17)            'ﾒﾓ1
            .mstrMemo2 = strData(18)            'ﾒﾓ2
        End With

    End Sub
    ''' <summary>
    ''' Runs when the point From box loses focus. The check is skipped while a cancel is pending or
    ''' the control itself reports an input error.
    ''' </summary>
    Private Sub txtポイントF_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtポイントF.LostFocus
        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        'キャンセルがTrue時は処理しない
        If gblnChk_Cancel Or txtポイントF.NnsErrValue Then
        Else
            '未入力チェック
            If txtポイントF.Text = vbNullString Then
                ' A blank box gets entry 28's initial From value and raises gblnERR_On. Processing
                ' then continues, so the default is normalised as well.
                txtポイントF.Text = Format(gudt項目Data(28).mlngInitFrom, "#0")
                gblnERR_On = True
            End If

            Dim vntチェック値 As Integer

            ' The text is round-tripped through Integer to normalise it: "007" becomes 7 and then
            ' "7". Text that CInt cannot convert throws here.
            vntチェック値 = CInt(txtポイントF.Text)
            txtポイントF.Text = Format(vntチェック値, "#0")
        End If

        ' gblnFromTo is cleared on every exit, including when the checks above were skipped.
        gblnFromTo = False 'From<To

        ' The control's own error state becomes the cancel flag for the next LostFocus handler, so
        ' a box left in error suppresses the following box's checks.
        gblnChk_Cancel = txtポイントF.NnsErrValue
    End Sub
    ''' <summary>
    ''' Works like the From handler, and also compares the pair once To has been normalised.
    ''' </summary>
    Private Sub txtポイントT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtポイントT.LostFocus
        gblnERR_On = False
        gconCONTROL = Me.ActiveControl
        'キャンセルがTrue時は処理しない
        If gblnChk_Cancel Or txtポイントT.NnsErrValue Then
        Else
            '未入力チェック
            If txtポイントT.Text = vbNullString Then
                txtポイントT.Text = Format(gudt項目Data(28).mlngInitTo, "#0")
                ' Unlike the From box, a blank To box also takes focus back after the default is
                ' filled in.
                txtポイントT.Focus()
                gblnERR_On = True
            End If

            Dim vntチェック値 As Integer
            vntチェック値 = CInt(txtポイントT.Text)
            txtポイントT.Text = Format(vntチェック値, "#0")
            ' The order is checked numerically on both boxes. For example, From 50 and To 20 gives
            ' 50 > 20, so message (16, 16) is fetched, shown through CntFP with mode 5, and focus
            ' returns to To.
            If CInt(txtポイントF.Text) > CInt(txtポイントT.Text) Then
                With gobjCommDB

                    'エラーメッセージの取得
                    If .FncGET_MSG(16, 16) = True Then
                        'エラーメッセージの設定
                        CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                End With

                'エラーメッセージの表示設定
                CntFP.cntsubFP_Disp(5)

                'エラーポジションへフォーカスを戻す
                txtポイントT.Focus()

                gblnERR_On = True

            End If
        End If


        ' Only the To box's error state is carried forward, so an order error raised above does
        ' not by itself set the cancel flag.
        gblnChk_Cancel = txtポイントT.NnsErrValue
    End Sub

    ''' <summary>
    ''' Same pattern as the point From handler, using entry 35's initial From value and the format
    ''' "0".
    ''' </summary>
    Private Sub txt売上PSF_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt売上PSF.LostFocus

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        'キャンセルがTrue時は処理しない
        If gblnChk_Cancel Or txt売上PSF.NnsErrValue Then
        Else
            '未入力チェック
            If txt売上PSF.Text = vbNullString Then
                txt売上PSF.Text = Format(gudt項目Data(35).mlngInitFrom, "0")
                gblnERR_On = True
            End If

            Dim vntチェック値 As Integer

            vntチェック値 = CInt(txt売上PSF.Text)
            txt売上PSF.Text = Format(vntチェック値, "0")
        End If

        gblnFromTo = False 'From<To

        gblnChk_Cancel = txt売上PSF.NnsErrValue
    End Sub

    ''' <summary>
    ''' Same pattern as the point To handler, for the PS pair. Fnc売上_Where later reads both boxes
    ''' with CInt, so the normalisation here keeps them numeric.
    ''' </summary>
    Private Sub txt売上PST_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt売上PST.LostFocus

        gblnERR_On = False
        gconCONTROL = Me.ActiveControl

        'キャンセルがTrue時は処理しない
        If gblnChk_Cancel Or txt売上PST.NnsErrValue Then
        Else
            '未入力チェック
            If txt売上PST.Text = vbNullString Then
                txt売上PST.Text = Format(gudt項目Data(35).mlngInitTo, "0")
                txt売上PST.Focus()
                gblnERR_On = True
            End If

            Dim vntチェック値 As Integer

            vntチェック値 = CInt(txt売上PST.Text)
            txt売上PST.Text = Format(vntチェック値, "0")
            ' For example, From 3 and To 1 fails the order check, shows message (16, 16) and keeps
            ' focus on the To box.
            If CInt(txt売上PSF.Text) > CInt(txt売上PST.Text) Then

                With gobjCommDB

                    'エラーメッセージの取得
                    If .FncGET_MSG(16, 16) = True Then

                        'エラーメッセージの設定
                        CntFP.mcntFPstrMsg = .mstrMsg_1

                    End If

                End With

                'エラーメッセージの表示設定
                CntFP.cntsubFP_Disp(5)

                'エラーポジションへフォーカスを戻す
                txt売上PST.Focus()
                gblnERR_On = True

            End If
        End If


        gblnChk_Cancel = txt売上PST.NnsErrValue
    End Sub

    ''' <summary>
    ''' The query text is built in this order: outer SELECT and FROM KMF, the opening of the derived
    ''' table and its base WHERE, the filters from Fnc売上_Where, GROUP BY, the HAVING text, then the
    ''' alias and the outer join conditions.
    ''' </summary>
    Public Function Fnc売上_MakeSQL() As String


        Fnc売上_MakeSQL = ""


        Dim strSQL As String
        Dim strSQL_GCNT As String
        Dim strSQL_WHERE As String
        Dim strSQL_HAVING As String
        Dim strSQL_GROUP As String
        Dim strSQL_Z As String

        strSQL = " SELECT NVL(A.CD , 0 ) CD FROM KMF A ,"
        strSQL_Z = ""
        strSQL_GCNT = ""
        strSQL_WHERE = ""

        strSQL_GROUP = " GROUP BY KYAKU "
        strSQL_HAVING = ""

        strSQL_GCNT = ""
        ' The derived table opened here is closed by the " ) Z " at the start of strSQL_Z. It
        ' exposes ZCD (the customer) and ZURKEIS (the summed URKEI, with nulls counted as 0).
        strSQL_GCNT = strSQL_GCNT & "( SELECT "
        strSQL_GCNT = strSQL_GCNT & "  NVL(Y.KYAKU , 0 )  AS ZCD "
        strSQL_GCNT = strSQL_GCNT & " ,SUM(NVL(Y.URKEI , 0 )) AS ZURKEIS "

        strSQL_GCNT = strSQL_GCNT & "FROM URTZM Y "
        ' BUMON is joined so that the zone filter in Fnc売上_Where can reference B.ZONE. A LEFT JOIN
        ' keeps sales rows that have no matching department.
        strSQL_GCNT = strSQL_GCNT & "     LEFT JOIN BUMON B ON (B.KAISYA=Y.KAISYA AND B.CD=Y.BUMON) "

        ' The company code is concatenated as a bare number, and the same value restricts KMF in
        ' the outer WHERE.
        strSQL_GCNT = strSQL_GCNT & "WHERE Y.KAISYA=" & gintIni会社
        strSQL_GCNT = strSQL_GCNT & "  AND Y.DELDATE =  0 "

        strSQL_GCNT = strSQL_GCNT & "  AND Y.KYAKU > 0 "
        ' Every fragment returned starts with AND, so it must follow the base WHERE written above.
        strSQL_WHERE = Fnc売上_Where()
        strSQL_HAVING = Fnc売上_Having()
        strSQL_Z = strSQL_Z & " ) Z "

        strSQL_Z = strSQL_Z & " WHERE A.KAISYA = " & gintIni会社
        strSQL_Z = strSQL_Z & "   AND A.DELDATE = 0 "
        strSQL_Z = strSQL_Z & "   AND A.CD  = Z.ZCD "
        ' The concatenation order is what makes the SQL valid: filters before GROUP BY, HAVING
        ' after it, and the derived-table alias and outer conditions last.
        Fnc売上_MakeSQL = strSQL & strSQL_GCNT & strSQL_WHERE & strSQL_GROUP & strSQL_HAVING & strSQL_Z

    End Function

    ''' <summary>
    ''' Returns a string of "AND … " conditions, or "" when no filter applies. For each item,
    ''' mintFlag 1 means the From/To boxes are used, and for 店舗, 部門 and メーカー the values 10 and 11
    ''' mean a text fragment from a selection function is used. mintToTxtFlag 1 gives BETWEEN; any
    ''' other value gives equality on From alone.
    ''' </summary>
    Private Function Fnc売上_Where() As String

        Dim vntFROM_日付 As Integer
        Dim vntTO___日付 As Integer
        Dim vntFROM_部門 As Integer
        Dim vntTO___部門 As Integer
        Dim vntFROM_ﾒｰｶｰ As Integer
        Dim vntTO___ﾒｰｶｰ As Integer
        Dim vntFROM_店舗 As Integer
        Dim vntTO___店舗 As Integer
        Dim lngFROM_商品 As Long
        Dim strFROM_品番 As String
        Dim strTO___品番 As String
        Dim lngFROM_PS As Long
        Dim lngTO___PS As Long
        Dim lngFROM_属性 As Long
        Dim lngTO___属性 As Long
        Dim vntFROM_ｿﾞｰﾝ As Integer
        Dim vntTO___ｿﾞｰﾝ As Integer


        Dim strSQL As String


        strSQL = ""

        '-- 日付をセット
        vntFROM_日付 = Replace(txt売上日付F.Text, "/", "")
        ' Slashes are removed and the digits are converted implicitly to Integer, so a blank date
        ' box throws.
        vntTO___日付 = Replace(txt売上日付T.Text, "/", "")


        '-- 店舗をセット ------------------------
        Dim strWk店舗 As String = ""

        ' The From/To values are read only under flag 1 and otherwise stay 0. The selection
        ' fragment is built only under flag 10 or 11.
        With gudt項目Data(24)

            If .mintFlag = 1 Then
                vntFROM_店舗 = txt売上店舗F.Text
                vntTO___店舗 = txt売上店舗T.Text

            End If

            If .mintFlag = 10 Or _
             .mintFlag = 11 Then
                strWk店舗 = Fnc売上店舗選択_Set()


            End If

        End With

        '-- 商品をセット
        lngFROM_商品 = Me.txt売上商品F.Text

        '-- 品番をセット
        strFROM_品番 = Trim(Me.txt売上品番F.Text)
        ' Trimmed so that padding does not affect the empty checks and the equality test later on.
        strTO___品番 = Trim(Me.txt売上品番T.Text)


        '-- 部門をセット ------------------------
        Dim strWk部門 As String = ""

        With gudt項目Data(25)

            If .mintFlag = 1 Then

                vntFROM_部門 = Me.txt売上部門F.Text
                vntTO___部門 = Me.txt売上部門T.Text

            End If

            If .mintFlag = 10 Or _
             .mintFlag = 11 Then

                strWk部門 = Fnc部門選択_Set()



            End If

        End With

        '-- ﾒｰｶｰをセット ------------------------
        Dim strWkMkr As String = ""

        With gudt項目Data(34)

            If .mintFlag = 1 Then

                vntFROM_ﾒｰｶｰ = Me.txt売上メーカーF.Text
                vntTO___ﾒｰｶｰ = Me.txt売上メーカーT.Text

            End If

            If .mintFlag = 10 Or _
             .mintFlag = 11 Then

                strWkMkr = Fncメーカー選択_Set()


            End If

        End With


        '-- PSコードをセット
        lngFROM_PS = CInt(Me.txt売上PSF.Text)

        ' PS and attribute boxes are converted whether or not their filters are enabled, so blank
        ' text throws even when the filter is off.
        lngTO___PS = CInt(Me.txt売上PST.Text)


        '-- 属性[1]をセット
        lngFROM_属性 = CInt(Me.txt売上属性F.Text)
        lngTO___属性 = CInt(Me.txt売上属性T.Text)


        ' A date range of exactly 0 to 99999999 is treated as the full range and adds no
        ' condition.
        If gudt項目Data(23).mintFlag = 1 Then
            '-- 対象期間
            If vntFROM_日付 = 0 And vntTO___日付 = 99999999 Then
            Else
                If gudt項目Data(23).mintToTxtFlag = 1 Then

                    strSQL = strSQL & "AND Y.S_DATE  BETWEEN " & CStr(vntFROM_日付) & " AND " & CStr(vntTO___日付) & " "

                Else
                    strSQL = strSQL & "AND Y.S_DATE  = " & CStr(vntFROM_日付) & " "
                End If
            End If

        End If

        ' A store range of exactly 0 to 99999 adds no condition.
        If gudt項目Data(24).mintFlag = 1 Then

            '-- 店舗
            If vntFROM_店舗 = 0 And vntTO___店舗 = 99999 Then

            Else
                If gudt項目Data(24).mintToTxtFlag = 1 Then

                    strSQL = strSQL & "AND Y.TENPO  BETWEEN " & CStr(vntFROM_店舗) & " AND " & CStr(vntTO___店舗) & " "

                Else
                    strSQL = strSQL & "AND Y.TENPO  = " & CStr(vntFROM_店舗) & " "
                End If
            End If

        End If

        ' The selection fragment is appended exactly as Fnc売上店舗選択_Set returned it.
        If gudt項目Data(24).mintFlag = 10 Or gudt項目Data(24).mintFlag = 11 Then
            strSQL = strSQL & strWk店舗
        End If

        '-- 商品コード
        If gudt項目Data(26).mintFlag = 1 And lngFROM_商品 > 0 Then

            ' An entered item code (greater than 0, under flag 1) becomes a JAN equality and
            ' replaces the maker filter entirely.
            strSQL = strSQL & "AND Y.JAN  =  " & CStr(lngFROM_商品) & " "

        Else

            '-- メーカー
            If gudt項目Data(34).mintFlag = 1 Then

                ' A maker range of exactly 0 to 999999999 adds no condition.
                If vntFROM_ﾒｰｶｰ = 0 And vntTO___ﾒｰｶｰ = 999999999 Then

                Else
                    If gudt項目Data(34).mintToTxtFlag = 1 Then

                        strSQL = strSQL & "AND Y.MAKER  BETWEEN " & CStr(vntFROM_ﾒｰｶｰ) & " AND " & CStr(vntTO___ﾒｰｶｰ) & " "

                    Else
                        strSQL = strSQL & "AND Y.MAKER  = " & CStr(vntFROM_ﾒｰｶｰ) & " "
                    End If
                End If
            End If

            '-- メーカー
            If gudt項目Data(34).mintFlag = 10 Or gudt項目Data(34).mintFlag = 11 Then
                strSQL = strSQL & strWkMkr
            End If

        End If

        '-- 商品コード
        If gudt項目Data(26).mintFlag = 1 And lngFROM_商品 > 0 Then

            ' This is the same item-code test again, and here it decides whether the department
            ' filter is replaced.
            strSQL = strSQL & "AND Y.JAN  =  " & CStr(lngFROM_商品) & " "

        Else

            '-- 部門
            If gudt項目Data(25).mintFlag = 1 Then

                ' A department range of exactly 0 to 9999 adds no condition.
                If vntFROM_部門 = 0 And vntTO___部門 = 9999 Then

                Else
                    If gudt項目Data(25).mintToTxtFlag = 1 Then

                        strSQL = strSQL & "AND Y.BUMON  BETWEEN " & CStr(vntFROM_部門) & " AND " & CStr(vntTO___部門) & " "

                    Else
                        strSQL = strSQL & "AND Y.BUMON  = " & CStr(vntFROM_部門) & " "
                    End If
                End If
            End If

            '-- 部門
            If gudt項目Data(25).mintFlag = 10 Or gudt項目Data(25).mintFlag = 11 Then
                strSQL = strSQL & strWk部門
            End If

        End If

        '-- 品番コード
        If gudt項目Data(32).mintFlag = 1 Then

            ' The 品番 filter is skipped when From is empty and To is either empty or fifteen
            ' lowercase z's.
            If (strFROM_品番 = "" And strTO___品番 = "zzzzzzzzzzzzzzz") Or (strFROM_品番 = "" And strTO___品番 = "") Then

            Else
                If gudt項目Data(32).mintToTxtFlag = 1 Then

                    ' Equal bounds collapse to an equality test: "A1" to "A1" gives HINBAN = 'A1'.
                    If strFROM_品番 = strTO___品番 Then

                        ' Embedded single quotes are doubled to stay inside the SQL literal, so
                        ' O'K becomes 'O''K'.
                        strSQL = strSQL & "AND Y.HINBAN  = '" & Replace(strFROM_品番, "'", "''") & "' "

                    Else

                        strSQL = strSQL & "AND Y.HINBAN  BETWEEN '" & Replace(strFROM_品番, "'", "''") & "' AND '" & Replace(strTO___品番, "'", "''") & "' "

                    End If

                Else
                    strSQL = strSQL & "AND Y.HINBAN  = '" & Replace(strFROM_品番, "'", "''") & "' "
                End If

            End If

        End If

        '-- PS
        If gudt項目Data(35).mintFlag = 1 Then

            ' A From value of 1 rewrites both bounds to 4, whatever To was. For example, 1 to 9
            ' becomes BETWEEN 4 AND 4, or = 4 when the To flag is off.
            If lngFROM_PS = 1 Then

                lngFROM_PS = 4

                lngTO___PS = 4

            End If


            ' Only the exact pair 0 to 9, checked after the rewrite, adds no condition.
            If (lngFROM_PS = 0 And lngTO___PS = 9) Then

            Else
                If gudt項目Data(35).mintToTxtFlag = 1 Then

                    strSQL = strSQL & "AND Y.NKUBN  BETWEEN " & CStr(lngFROM_PS) & " AND " & CStr(lngTO___PS) & " "

                Else
                    strSQL = strSQL & "AND Y.NKUBN  = " & CStr(lngFROM_PS) & " "
                End If

            End If

        End If

        '-- 属性
        If gudt項目Data(36).mintFlag = 1 Then

            ' A range of 0 to 9 adds no condition. Otherwise each bound below 9 is raised by one
            ' before comparison, and 9 stays 9, so 0 to 5 becomes 1 to 6, and 3 to 9 becomes 4 to
            ' 9.
            If (lngFROM_属性 = 0 And lngTO___属性 = 9) Then

            Else

                'KEY七コードを取得する為のSQLに変更（０含む，コード９のみのものが存在する）
                '現行ロジック　０＝　'１',1=>'２' ..... 9=>'A'の
                '+1ロジックでの変換しか行われていないので
                '-1していません。(2006/02/20)

                If lngFROM_属性 < 9 Then
                    lngFROM_属性 = lngFROM_属性 + 1
                End If
                If lngTO___属性 < 9 Then
                    lngTO___属性 = lngTO___属性 + 1
                End If

                If gudt項目Data(36).mintToTxtFlag = 1 Then
                    ' NVL makes a null KIKAKCD1 compare as 8.
                    strSQL = strSQL & "AND NVL(Y.KIKAKCD1,8)  BETWEEN " & CStr(lngFROM_属性) & " AND " & CStr(lngTO___属性) & " "

                Else
                    strSQL = strSQL & "AND NVL(Y.KIKAKCD1,8)  = " & CStr(lngFROM_属性) & " "
                End If

            End If

        End If

        '-- ｿﾞｰﾝをセット
        vntFROM_ｿﾞｰﾝ = Me.txt売上ゾーンF.Text
        ' The zone boxes are converted even when the zone filter is off, so blank text throws
        ' here.
        vntTO___ｿﾞｰﾝ = Me.txt売上ゾーンT.Text
        If gudt項目Data(37).mintFlag = 1 Then

            ' A zone range of exactly 0 to 999 adds no condition.
            If vntFROM_ｿﾞｰﾝ = 0 And vntTO___ｿﾞｰﾝ = 999 Then

            Else

                If gudt項目Data(37).mintToTxtFlag = 1 Then
                    ' B comes from the LEFT JOIN in Fnc売上_MakeSQL. Rows with no department have a
                    ' null ZONE and fail this test, so they drop out once a zone filter applies.
                    strSQL = strSQL & "AND B.ZONE  BETWEEN " & CStr(vntFROM_ｿﾞｰﾝ) & " AND " & CStr(vntTO___ｿﾞｰﾝ) & " "

                Else
                    strSQL = strSQL & "AND B.ZONE  = " & CStr(vntFROM_ｿﾞｰﾝ) & " "
                End If

            End If

        End If

        Return strSQL

    End Function


End Class
