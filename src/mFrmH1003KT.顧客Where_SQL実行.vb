' Builds and runs Oracle SQL for a customer extraction screen, and handles its From/To customer
' number boxes and its CSV export. Fnc顧客売上_MakeSQL assembles a query that pairs each customer's
' latest KMF row with that customer's summed sales. It then appends the range filters that
' Fnc顧客_Where derives from the shared mudt抽出条件 conditions. fncSQL_EXEC runs any SQL text on the
' shared gcmdMate and gcnnMate and reloads the shared gDBTable with the rows. The CSV routine lets
' gobjCommDB pick the file, then writes a heading line, column titles and items in that order,
' stopping at the first failure.
Imports Oracle.DataAccess.Client

Partial Public Class mFrmH1003KT
    Inherits System.Windows.Forms.Form
#Region "定数設定"


#End Region
#Region "Windows フォーム デザイナで必要です。"

#Region "SQL文作成 顧客マスター"
    ''' <summary>
    ''' Turns each range condition in mudt抽出条件 into a filter on alias A, and returns an empty string
    ''' when no condition narrows anything. A condition is skipped only when From is 0 and To is at
    ''' or above that field's ceiling, meaning the full range. An equal pair becomes "=" and any
    ''' other pair becomes BETWEEN From AND To. For example, 加入店舗 From 3, To 3 gives " AND A.TENPO =
    ''' 3", while From 0, To 50 still gives " AND A.TENPO BETWEEN 0 AND 50". Every fragment starts
    ''' with " AND " because it is appended after a WHERE the caller already wrote.
    ''' </summary>
    Private Function Fnc顧客_Where() As String
        Fnc顧客_Where = ""
        '郵便番号
        If mudt抽出条件.郵便番号.FromData = 0 And mudt抽出条件.郵便番号.ToData >= 9999999 Then
        Else
            ' Postal codes are held as numbers but compared as quoted text in 000-0000 form. So
            ' 1000001 becomes '100-0001', and the range 1500000 to 1599999 becomes BETWEEN
            ' '150-0000' AND '159-9999', a text comparison against A.ZIPCD.
            If mudt抽出条件.郵便番号.FromData = mudt抽出条件.郵便番号.ToData Then
                Fnc顧客_Where = Fnc顧客_Where & " AND A.ZIPCD = '" &
                               Format(mudt抽出条件.郵便番号.FromData, "000-0000") & "'"
            Else
                Fnc顧客_Where = Fnc顧客_Where & " AND A.ZIPCD BETWEEN '" &
                               Format(mudt抽出条件.郵便番号.FromData, "000-0000") & "' AND '" &
                               Format(mudt抽出条件.郵便番号.ToData, "000-0000") & "'"
            End If
            ' The line break only separates fragments in the SQL text, and Oracle reads it as
            ' whitespace.
            Fnc顧客_Where = Fnc顧客_Where & vbNewLine
        End If
        '加入店舗
        If mudt抽出条件.加入店舗.FromData = 0 And mudt抽出条件.加入店舗.ToData >= 99999 Then
        Else
            If mudt抽出条件.加入店舗.FromData = mudt抽出条件.加入店舗.ToData Then
                Fnc顧客_Where = Fnc顧客_Where & " AND A.TENPO = " & mudt抽出条件.加入店舗.FromData
            Else
                Fnc顧客_Where = Fnc顧客_Where & " AND A.TENPO BETWEEN " &
                                mudt抽出条件.加入店舗.FromData & " AND " &
                                mudt抽出条件.加入店舗.ToData
            End If
            Fnc顧客_Where = Fnc顧客_Where & vbNewLine
        End If
        '担当者
        If mudt抽出条件.担当者.FromData = 0 And mudt抽出条件.担当者.ToData >= 999999999999 Then
        Else
            If mudt抽出条件.担当者.FromData = mudt抽出条件.担当者.ToData Then
                Fnc顧客_Where = Fnc顧客_Where & " AND A.TANTO = " & mudt抽出条件.担当者.FromData
            Else
                Fnc顧客_Where = Fnc顧客_Where & " AND A.TANTO BETWEEN " &
                                mudt抽出条件.担当者.FromData & " AND " &
                                mudt抽出条件.担当者.ToData
            End If
            Fnc顧客_Where = Fnc顧客_Where & vbNewLine
        End If
        '地区
        If mudt抽出条件.地区.FromData = 0 And mudt抽出条件.地区.ToData >= 99999 Then
        Else
            If mudt抽出条件.地区.FromData = mudt抽出条件.地区.ToData Then
                Fnc顧客_Where = Fnc顧客_Where & " AND A.CHIKU = " & mudt抽出条件.地区.FromData
            Else
                Fnc顧客_Where = Fnc顧客_Where & " AND A.CHIKU BETWEEN " &
                                mudt抽出条件.地区.FromData & " AND " &
                                mudt抽出条件.地区.ToData
            End If
            Fnc顧客_Where = Fnc顧客_Where & vbNewLine
        End If
        'ランク
        If mudt抽出条件.ランク.FromData = 0 And mudt抽出条件.ランク.ToData >= 99 Then
        Else
            If mudt抽出条件.ランク.FromData = mudt抽出条件.ランク.ToData Then
                Fnc顧客_Where = Fnc顧客_Where & " AND A.RANK = " & mudt抽出条件.ランク.FromData
            Else
                Fnc顧客_Where = Fnc顧客_Where & " AND A.RANK BETWEEN " &
                                mudt抽出条件.ランク.FromData & " AND " &
                                mudt抽出条件.ランク.ToData
            End If
            Fnc顧客_Where = Fnc顧客_Where & vbNewLine
        End If
        '誕生月
        If mudt抽出条件.誕生月.FromData = 0 And mudt抽出条件.誕生月.ToData >= 12 Then
        Else
            If mudt抽出条件.誕生月.FromData = mudt抽出条件.誕生月.ToData Then
                ' Compares characters 5 and 6 of A.TYMD with an unquoted number, so From 3, To 3
                ' yields "SUBSTR(A.TYMD,5,2) = 3" and Oracle converts the two characters to a
                ' number for the comparison.
                Fnc顧客_Where = Fnc顧客_Where & " AND SUBSTR(A.TYMD,5,2) = " & mudt抽出条件.誕生月.FromData
            Else
                Fnc顧客_Where = Fnc顧客_Where & " AND SUBSTR(A.TYMD,5,2) BETWEEN " &
                                mudt抽出条件.誕生月.FromData & " AND " &
                                mudt抽出条件.誕生月.ToData
            End If
            Fnc顧客_Where = Fnc顧客_Where & vbNewLine
        End If
        '性別
        If mudt抽出条件.性別.FromData = 0 And mudt抽出条件.性別.ToData >= 9 Then
        Else
            If mudt抽出条件.性別.FromData = mudt抽出条件.性別.ToData Then
                Fnc顧客_Where = Fnc顧客_Where & " AND A.SEX = " & mudt抽出条件.性別.FromData
            Else
                Fnc顧客_Where = Fnc顧客_Where & " AND A.SEX BETWEEN " &
                                mudt抽出条件.性別.FromData & " AND " &
                                mudt抽出条件.性別.ToData
            End If
            Fnc顧客_Where = Fnc顧客_Where & vbNewLine
        End If
        '結婚
        If mudt抽出条件.結婚.FromData = 0 And mudt抽出条件.結婚.ToData >= 9 Then
        Else
            If mudt抽出条件.結婚.FromData = mudt抽出条件.結婚.ToData Then
                Fnc顧客_Where = Fnc顧客_Where & " AND A.MARR = " & mudt抽出条件.結婚.FromData
            Else
                Fnc顧客_Where = Fnc顧客_Where & " AND A.MARR BETWEEN " &
                                mudt抽出条件.結婚.FromData & " AND " &
                                mudt抽出条件.結婚.ToData
            End If
            Fnc顧客_Where = Fnc顧客_Where & vbNewLine
        End If
        '職業
        If mudt抽出条件.職業.FromData = 0 And mudt抽出条件.職業.ToData >= 9999 Then
        Else
            If mudt抽出条件.職業.FromData = mudt抽出条件.職業.ToData Then
                Fnc顧客_Where = Fnc顧客_Where & " AND A.SYKGYO = " & mudt抽出条件.職業.FromData
            Else
                Fnc顧客_Where = Fnc顧客_Where & " AND A.SYKGYO BETWEEN " &
                                mudt抽出条件.職業.FromData & " AND " &
                                mudt抽出条件.職業.ToData
            End If
            Fnc顧客_Where = Fnc顧客_Where & vbNewLine
        End If
        'DM発行
        If mudt抽出条件.DM発行.FromData = 0 And mudt抽出条件.DM発行.ToData >= 9 Then
        Else
            If mudt抽出条件.DM発行.FromData = mudt抽出条件.DM発行.ToData Then
                Fnc顧客_Where = Fnc顧客_Where & " AND A.DMFLG = " & mudt抽出条件.DM発行.FromData
            Else
                Fnc顧客_Where = Fnc顧客_Where & " AND A.DMFLG BETWEEN " &
                                mudt抽出条件.DM発行.FromData & " AND " &
                                mudt抽出条件.DM発行.ToData
            End If
            Fnc顧客_Where = Fnc顧客_Where & vbNewLine
        End If
        '入会日付
        If mudt抽出条件.入会日付.FromData = 0 And mudt抽出条件.入会日付.ToData >= 99999999 Then
        Else
            If mudt抽出条件.入会日付.FromData = mudt抽出条件.入会日付.ToData Then
                ' 入会日付, 有効日付 and 最終来店日 are all compared as unquoted numbers, with 99999999 as the
                ' ceiling that marks an unrestricted eight-digit range.
                Fnc顧客_Where = Fnc顧客_Where & " AND A.NYUKAI = " & mudt抽出条件.入会日付.FromData
            Else
                Fnc顧客_Where = Fnc顧客_Where & " AND A.NYUKAI BETWEEN " &
                                mudt抽出条件.入会日付.FromData & " AND " &
                                mudt抽出条件.入会日付.ToData
            End If
            Fnc顧客_Where = Fnc顧客_Where & vbNewLine
        End If
        '有効期限
        If mudt抽出条件.有効日付.FromData = 0 And mudt抽出条件.有効日付.ToData >= 99999999 Then
        Else
            If mudt抽出条件.有効日付.FromData = mudt抽出条件.有効日付.ToData Then
                Fnc顧客_Where = Fnc顧客_Where & " AND A.YUKODATE = " & mudt抽出条件.有効日付.FromData
            Else
                Fnc顧客_Where = Fnc顧客_Where & " AND A.YUKODATE BETWEEN " &
                                mudt抽出条件.有効日付.FromData & " AND " &
                                mudt抽出条件.有効日付.ToData
            End If
            Fnc顧客_Where = Fnc顧客_Where & vbNewLine
        End If
        '最終来店日
        If mudt抽出条件.最終来店日.FromData = 0 And mudt抽出条件.最終来店日.ToData >= 99999999 Then
        Else
            If mudt抽出条件.最終来店日.FromData = mudt抽出条件.最終来店日.ToData Then
                Fnc顧客_Where = Fnc顧客_Where & " AND A.UDATE = " & mudt抽出条件.最終来店日.FromData
            Else
                Fnc顧客_Where = Fnc顧客_Where & " AND A.UDATE BETWEEN " &
                                mudt抽出条件.最終来店日.FromData & " AND " &
                                mudt抽出条件.最終来店日.ToData
            End If
            Fnc顧客_Where = Fnc顧客_Where & vbNewLine
        End If
        '自由区分01
        If mudt抽出条件.自由区分1.FromData = 0 And mudt抽出条件.自由区分1.ToData >= 9999 Then
        Else
            If mudt抽出条件.自由区分1.FromData = mudt抽出条件.自由区分1.ToData Then
                ' 自由区分1 to 自由区分6 share the ceiling 9999, and each maps to its own column, SKUBN1
                ' to SKUBN6.
                Fnc顧客_Where = Fnc顧客_Where & " AND A.SKUBN1 = " & mudt抽出条件.自由区分1.FromData
            Else
                Fnc顧客_Where = Fnc顧客_Where & " AND A.SKUBN1 BETWEEN " &
                                mudt抽出条件.自由区分1.FromData & " AND " &
                                mudt抽出条件.自由区分1.ToData
            End If
            Fnc顧客_Where = Fnc顧客_Where & vbNewLine
        End If
        '自由区分02
        If mudt抽出条件.自由区分2.FromData = 0 And mudt抽出条件.自由区分2.ToData >= 9999 Then
        Else
            If mudt抽出条件.自由区分2.FromData = mudt抽出条件.自由区分2.ToData Then
                Fnc顧客_Where = Fnc顧客_Where & " AND A.SKUBN2 = " & mudt抽出条件.自由区分2.FromData
            Else
                Fnc顧客_Where = Fnc顧客_Where & " AND A.SKUBN2 BETWEEN " &
                                mudt抽出条件.自由区分2.FromData & " AND " &
                                mudt抽出条件.自由区分2.ToData
            End If
            Fnc顧客_Where = Fnc顧客_Where & vbNewLine
        End If
        '自由区分03
        If mudt抽出条件.自由区分3.FromData = 0 And mudt抽出条件.自由区分3.ToData >= 9999 Then
        Else
            If mudt抽出条件.自由区分3.FromData = mudt抽出条件.自由区分3.ToData Then
                Fnc顧客_Where = Fnc顧客_Where & " AND A.SKUBN3 = " & mudt抽出条件.自由区分3.FromData
            Else
                Fnc顧客_Where = Fnc顧客_Where & " AND A.SKUBN3 BETWEEN " &
                                mudt抽出条件.自由区分3.FromData & " AND " &
                                mudt抽出条件.自由区分3.ToData
            End If
            Fnc顧客_Where = Fnc顧客_Where & vbNewLine
        End If
        '自由区分04
        If mudt抽出条件.自由区分4.FromData = 0 And mudt抽出条件.自由区分4.ToData >= 9999 Then
        Else
            If mudt抽出条件.自由区分4.FromData = mudt抽出条件.自由区分4.ToData Then
                Fnc顧客_Where = Fnc顧客_Where & " AND A.SKUBN4 = " & mudt抽出条件.自由区分4.FromData
            Else
                Fnc顧客_Where = Fnc顧客_Where & " AND A.SKUBN4 BETWEEN " &
                                mudt抽出条件.自由区分4.FromData & " AND " &
                                mudt抽出条件.自由区分4.ToData
            End If
            Fnc顧客_Where = Fnc顧客_Where & vbNewLine
        End If
        '自由区分05
        If mudt抽出条件.自由区分5.FromData = 0 And mudt抽出条件.自由区分5.ToData >= 9999 Then
        Else
            If mudt抽出条件.自由区分5.FromData = mudt抽出条件.自由区分5.ToData Then
                Fnc顧客_Where = Fnc顧客_Where & " AND A.SKUBN5 = " & mudt抽出条件.自由区分5.FromData
            Else
                Fnc顧客_Where = Fnc顧客_Where & " AND A.SKUBN5 BETWEEN " &
                                mudt抽出条件.自由区分5.FromData & " AND " &
                                mudt抽出条件.自由区分5.ToData
            End If
            Fnc顧客_Where = Fnc顧客_Where & vbNewLine
        End If
        '自由区分06
        If mudt抽出条件.自由区分6.FromData = 0 And mudt抽出条件.自由区分6.ToData >= 9999 Then
        Else
            If mudt抽出条件.自由区分6.FromData = mudt抽出条件.自由区分6.ToData Then
                Fnc顧客_Where = Fnc顧客_Where & " AND A.SKUBN6 = " & mudt抽出条件.自由区分6.FromData
            Else
                Fnc顧客_Where = Fnc顧客_Where & " AND A.SKUBN6 BETWEEN " &
                                mudt抽出条件.自由区分6.FromData & " AND " &
                                mudt抽出条件.自由区分6.ToData
            End If
            Fnc顧客_Where = Fnc顧客_Where & vbNewLine
        End If
        'ポイント
        If mudt抽出条件.ポイント.FromData = 0 And mudt抽出条件.ポイント.ToData >= 99999999 Then
        Else
            If mudt抽出条件.ポイント.FromData = mudt抽出条件.ポイント.ToData Then
                Fnc顧客_Where = Fnc顧客_Where & " AND A.POINT = " & mudt抽出条件.ポイント.FromData
            Else
                Fnc顧客_Where = Fnc顧客_Where & " AND A.POINT BETWEEN " &
                                mudt抽出条件.ポイント.FromData & " AND " &
                                mudt抽出条件.ポイント.ToData
            End If
            Fnc顧客_Where = Fnc顧客_Where & vbNewLine
        End If
        '顧客番号
        If mudt抽出条件.顧客番号.FromData = 0 And mudt抽出条件.顧客番号.ToData >= 9999999999999 Then
        Else
            If mudt抽出条件.顧客番号.FromData = mudt抽出条件.顧客番号.ToData Then
                ' 顧客番号 has the widest ceiling, 9999999999999, so From 0 with any smaller To still
                ' adds a BETWEEN filter on A.CD.
                Fnc顧客_Where = Fnc顧客_Where & " AND A.CD = " & mudt抽出条件.顧客番号.FromData
            Else
                Fnc顧客_Where = Fnc顧客_Where & " AND A.CD BETWEEN " &
                                mudt抽出条件.顧客番号.FromData & " AND " &
                                mudt抽出条件.顧客番号.ToData
            End If
            Fnc顧客_Where = Fnc顧客_Where & vbNewLine
        End If
    End Function
    '-------------------------------------------------------------------------------
    '   機能：レコードセットの取得
    '  引数：strProgID  プログラムＩＤ
    '      ：strSQL     ＳＱＬ文
    '  戻値：実行結果（True：正常）
    '-------------------------------------------------------------------------------
    Public Function fncSQL_EXEC(ByVal strPROGID As String, _
                                ByVal strSQL As String) As Boolean

        ' Returns True only when the reader opened and gDBTable was loaded. The shared command is
        ' repointed at the given SQL and gcnnMate on every call, so whatever CommandText another
        ' caller left there is replaced.
        fncSQL_EXEC = False
        Dim dbReader As OracleDataReader = Nothing
        Try
            With gcmdMate
                .CommandText = strSQL
                .Connection = gcnnMate
            End With
            'SQL文実行

            dbReader = gcmdMate.ExecuteReader
            ' Clearing first keeps rows of the previous query out of the result. If ExecuteReader
            ' throws, Clear has not run yet, so the table still holds the previous rows when False
            ' is returned.
            gDBTable.Clear()
            ' With OverwriteChanges each loaded value is written as both the current and the
            ' original version, so the rows carry no pending changes after loading.
            gDBTable.Load(dbReader, LoadOption.OverwriteChanges)
            fncSQL_EXEC = True

            Exit Function
        Catch ex As Exception
            ' Any failure is logged with the SQL text and a reader left open is closed. No exception
            ' reaches the caller, which sees False.
            If dbReader IsNot Nothing Then dbReader.Close()
            gobjCommDB.psbログ出力ERR(strPROGID, strSQL, Nothing)
        End Try

    End Function
#End Region
#End Region
#Region "処理"
#Region "顧客売上"
    ''' <summary>
    ''' Builds the customer-sales query: A is KMF, V gives each customer's highest CCD, and Z sums
    ''' URKEI per customer from URTZM. The pieces are joined in a fixed order: strSQL, strSQL1,
    ''' Where1, GroupBy1, Having1, strSQL2, then Fnc顧客_Where. Where1 must extend Z's inner WHERE
    ''' before its GROUP BY and HAVING, strSQL2 closes Z and opens the outer WHERE, and the
    ''' AND-prefixed customer filters come last. Only customer numbers are selected, with a null CD
    ''' shown as 0.
    ''' </summary>
    Public Function Fnc顧客売上_MakeSQL() As String
        Dim sqlSTR As String = ""
        '00020)変更(S) 
        Dim GroupBy1 As String
        Dim Having1 As String
        Dim strSQL1 As String
        '
        Dim strSQL As String = " SELECT NVL(A.CD , 0 ) CD FROM KMF A ,"
        ' V holds the highest CCD for each customer number among live rows of this company. The
        ' later V.WCD = A.CD AND V.WCCD = A.CCD keeps only each customer's own latest row.
        strSQL = strSQL & "  ( SELECT W.CD AS WCD, MAX(NVL(W.CCD, 0)) AS WCCD FROM KMF W " & _
                    " WHERE W.KAISYA= " & gintIni会社 & _
                    "   AND W.DELDATE =  0 " & _
                    "   GROUP BY W.CD ) V , "
        '00020)変更(E)
        '(1)売上部から（売上累計より）
        Dim strSQL2 As String = ""
        strSQL1 = ""
        Dim Where1 As String = ""
        '
        '00020)変更(S)追加
        GroupBy1 = " GROUP BY KYAKU "
        Having1 = ""
        '00020)変更(E)
        strSQL1 = ""
        ' Z yields one row per KYAKU with its summed URKEI, and rows whose KYAKU is 0 or below are
        ' left out. BUMON is left-joined on KAISYA and CD = Y.BUMON, so sales rows without a
        ' matching BUMON row are kept, and B's columns are available to the conditions appended
        ' after this WHERE.
        strSQL1 = strSQL1 & "( SELECT " & _
                    "　　　  NVL(Y.KYAKU , 0 )  AS ZCD " & _
                    " 　　　,SUM(NVL(Y.URKEI , 0 )) AS ZURKEIS " & _
                "　　FROM URTZM Y " & _
                "         LEFT JOIN BUMON B ON (B.KAISYA=Y.KAISYA AND B.CD=Y.BUMON) "
        '
        strSQL1 = strSQL1 & "   WHERE Y.KAISYA=" & gintIni会社 & _
                            "     AND Y.DELDATE =  0 " & _
                            "     AND Y.KYAKU > 0 "
        ' Where1 continues Z's inner WHERE and Having1 follows GROUP BY KYAKU, so whatever these
        ' return has to fit those positions. An empty string from either leaves the subquery
        ' complete.
        Where1 = Fnc売上_Where()
        Having1 = Fnc売上_Having()
        '
        strSQL2 = strSQL2 & " ) Z "
        '
        strSQL2 = strSQL2 & " WHERE A.KAISYA = " & gintIni会社 & _
                            "   AND A.DELDATE = 0 " & _
                            "   AND A.CD  = Z.ZCD "
        '00020)変更(S)
        strSQL2 = strSQL2 & " AND V.WCD = A.CD AND V.WCCD = A.CCD "
        '00020)変更(E)
        '
        sqlSTR = strSQL & strSQL1 & Where1 & GroupBy1 & Having1 & strSQL2
        '00013)変更
        sqlSTR = sqlSTR & Fnc顧客_Where()
        ' Nothing is executed here; the caller receives the finished text.
        Return sqlSTR
    End Function
#End Region
#Region "イベント時処理"

    ''' <summary>
    ''' When focus leaves the From customer box, an empty entry is replaced by the item's initial
    ''' From value from gudt項目Data(31), and gblnERR_On is set. The text is then parsed to Long and
    ''' rewritten with "#0", so "0042" becomes "42". Editing is skipped when input was cancelled or
    ''' the box reports an error, and gblnChk_Cancel is afterwards refreshed from that box's error
    ''' state.
    ''' </summary>
    Private Sub txt顧客F_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt顧客F.LostFocus
        gblnERR_On = False
        gconCONTROL = Me.ActiveControl
        '入力中断・項目エラーなら編集しない
        If gblnChk_Cancel Or txt顧客F.NnsErrValue Then
        Else
            If txt顧客F.Text = vbNullString Then
                txt顧客F.Text = Format(gudt項目Data(31).mlngInitFrom, "#0")
                gblnERR_On = True
            End If
            Dim Value As Long = CLng(txt顧客F.Text)
            txt顧客F.Text = Format(Value, "#0")
        End If
        ' gblnFromTo is reset on every exit from the box, whether or not the entry was edited.
        gblnFromTo = False
        gblnChk_Cancel = txt顧客F.NnsErrValue
    End Sub

    ''' <summary>
    ''' Applies the same normalisation to the To box, using the initial To value and returning focus
    ''' when the box was empty. The pair is then compared as Long values, not as text. So From 9, To
    ''' 10 passes, even though "9" would sort after "10" as text, while From 500, To 20 shows
    ''' message 16.
    ''' </summary>
    Private Sub txt顧客T_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt顧客T.LostFocus
        gblnERR_On = False
        gconCONTROL = Me.ActiveControl
        '入力中断・項目エラーなら編集しない
        If gblnChk_Cancel Or txt顧客T.NnsErrValue Then
        Else
            If txt顧客T.Text = vbNullString Then
                txt顧客T.Text = Format(gudt項目Data(31).mlngInitTo, "#0")
                txt顧客T.Focus()
                gblnERR_On = True
            End If
            Dim Value As Long = CLng(txt顧客T.Text)
            txt顧客T.Text = Format(Value, "#0")
            'ToValue < FromValue（fncFromToCheck（））
            If CLng(txt顧客F.Text) > CLng(txt顧客T.Text) Then
                With gobjCommDB
                    ' The message text is set only when message 16 is found. The panel is still
                    ' displayed with argument 5, and focus still goes back to the To box, either
                    ' way.
                    If .FncGET_MSG(16, 16) Then
                        Me.CntFP.mcntFPstrMsg = .mstrMsg_1
                    End If
                    CntFP.cntsubFP_Disp(5)
                    txt顧客T.Focus()
                    gblnERR_On = True
                End With
            End If
        End If
        gblnChk_Cancel = txt顧客T.NnsErrValue
    End Sub
#End Region

#End Region

#Region "処理含む共通関数（CSV書き出し）"
    'CSV書き出し処理
    Private Sub subＣＳＶ書出処理()
        ' Shows message 26 first, then has gobjCommDB choose the output file from the title,
        ' folder, default name and filter prepared here. Status 0 writes the heading, titles and
        ' items; status 1 shows message 21, status 2 shows message 22, and any other status shows
        ' message 20. Both full-width and half-width spaces are stripped from gHeaderTitle, so a
        ' header "顧客 一覧" gives the title "顧客一覧ＣＳＶ書出し" and a default name of "顧客一覧_", then
        ' gstrPGMID, then ".csv".
        Dim strFileName As String
        Dim intFileNext As Integer

        With gobjCommDB
            If .FncGET_MSG(26, 26) Then
                Me.CntFP.mcntFPstrMsg = .mstrMsg_1
            End If
        End With
        CntFP.cntsubFP_Disp(5)
        'CSV ファイル
        gobjCommDB.mstrCSV_Write_Title = Replace(Replace(gHeaderTitle, "　", ""), " ", "") & "ＣＳＶ書出し"
        ' When gintIniCSV_WRITE_Last is 1, the choice starts from the folder saved after the last
        ' successful export; any other value uses the configured folder.
        If gintIniCSV_WRITE_Last = 1 Then
            gobjCommDB.mstrCSV_Write_Path = gstrIniCSV_WRITE_PATHLast
        Else
            gobjCommDB.mstrCSV_Write_Path = gstrIniCSV_WRITE_PATH
        End If
        gobjCommDB.mstrCSV_Write_Name = Replace(Replace(gHeaderTitle, "　", ""), " ", "") & "_" & gstrPGMID & ".csv"
        gobjCommDB.mstrCSV_Write_Filter = "CSVファイル(*.csv)|*.CSV"
        gobjCommDB.mstrCSV_Write_Filter_Chk = ".CSV"
        gobjCommDB.pfcCSV_Write_Main()
        strFileName = gobjCommDB.mstrCSV_Write_File_Name
        intFileNext = gobjCommDB.mintCSV_Write_Status

        If intFileNext = 0 Then
            If fncCSV_Write_Head() = True Then
                'CSV書出し
                If fncCSV_Write_Item() = True Then
                    With gobjCommDB
                        If .FncGET_MSG(27, 27) Then
                            Me.CntFP.mcntFPstrMsg = .mstrMsg_1
                        End If
                    End With
                    CntFP.cntsubFP_Disp(5)
                    ' The folder is remembered only after the heading and items were both written,
                    ' so a failed export leaves the previously saved folder unchanged.
                    gstrIniCSV_WRITE_PATHLast = gobjCommDB.mstrCSV_Write_Path
                End If
            End If
        ElseIf intFileNext = 1 Then
            'メッセージ（Ｗ）：【Ｗ0021】
            With gobjCommDB
                If .FncGET_MSG(21, 21) Then
                    Me.CntFP.mcntFPstrMsg = .mstrMsg_1
                End If
                CntFP.cntsubFP_Disp(5)
            End With
        ElseIf intFileNext = 2 Then
            'メッセージ（Ｗ）：【Ｗ0022】
            With gobjCommDB
                If .FncGET_MSG(22, 22) Then
                    Me.CntFP.mcntFPstrMsg = .mstrMsg_1
                End If
                CntFP.cntsubFP_Disp(5)
            End With
        Else
            'メッセージ（Ｗ）：【Ｗ0020】
            With gobjCommDB
                If .FncGET_MSG(20, 20) Then
                    Me.CntFP.mcntFPstrMsg = .mstrMsg_1
                End If
                CntFP.cntsubFP_Disp(5)
            End With
        End If
    End Sub

    'CSV書き出し（ヘッダー）
    Private Function fncCSV_Write_Head() As Boolean
        ' Writes the line "title(PGMID)" with a line break, then the column titles, and returns
        ' True only if both succeed. If the heading line fails, this method shows message 20 in a
        ' MsgBox. If the titles fail, fncCSV_Write_Title shows the message itself.
        Dim strSTR1 As String
        '見出し
        strSTR1 = Replace(Replace(gHeaderTitle, "　", ""), " ", "") & "(" & gstrPGMID & ")" & vbNewLine
        If gobjCommDB.pfcCSV_Write_Item(gstrPGMID, False, strSTR1) Then
            '項目見出し
            If fncCSV_Write_Title() = True Then
                fncCSV_Write_Head = True
            Else
                fncCSV_Write_Head = False
            End If
        Else
            With gobjCommDB
                If .FncGET_MSG(20, 20) Then
                    MsgBox(.mstrMsg_1)
                End If
            End With
            fncCSV_Write_Head = False
        End If

    End Function

    'CSV書き出し（タイトル）
    Private Function fncCSV_Write_Title() As Boolean
        ' Unlike the heading line, this calls pfcCSV_Write_Item with True and Nothing instead of a
        ' prepared line. A False result shows message 20 in a MsgBox and also makes
        ' fncCSV_Write_Head return False, so no items are written.
        Dim strSTR1 As String
        strSTR1 = Nothing
        If gobjCommDB.pfcCSV_Write_Item(gstrPGMID, True, strSTR1) Then
            fncCSV_Write_Title = True
        Else
            With gobjCommDB
                If .FncGET_MSG(20, 20) Then
                    MsgBox(.mstrMsg_1)
                End If
            End With
            fncCSV_Write_Title = False
        End If

    End Function
#End Region
End Class
